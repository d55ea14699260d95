''' <summary>
''' The program's data access over System.Data.SqlClient. It is always made without arguments and
''' takes its connection string from My.Settings.ConnectionString. It does six jobs: set a command
''' (text and kind), add a parameter to it and run it; run a SQL text that returns no rows; return
''' a scalar; fill a DataSet (from the database, or through an OLE DB connection string). The
''' screens call these jobs under many names; each name below the jobs forwards to one of them. A
''' failing command never reaches the caller, since the screens do not catch but test for empty
''' results: a fill leaves an empty table, a scalar returns Nothing, and the error is written to
''' the error output. ExcuteNonQueryMaster alone hands its error on, as its caller catches it.
''' </summary>
Public Class DataAccess3

    ''' <summary>
    ''' Holds the command that SetCommand replaces and that AddParameter, ExecuteCommand,
    ''' FillFromCommand and GetParameterValue then work on; the SQL-text methods build their own
    ''' commands and leave it alone. As instance state, one sequence of set, add, run and read must
    ''' not interleave with another on the same DataAccess3, or the later SetCommand drops the
    ''' earlier parameters. Before any SetCommand it is a command with no text, so running it fails
    ''' inside Run and is only written to the error output.
    ''' </summary>
    Private _command As New SqlClient.SqlCommand

    ''' <summary>Sets the command that the next parameters belong to and that ExecuteCommand runs.</summary>
    Public Sub SetCommand(commandText As String, kind As CommandKind)
        ' A new command, not a reset of the old one, so every parameter added before this call is
        ' dropped; AddParameter must come after SetCommand, never before it. The command gets a
        ' connection only when Run opens one.
        _command = New SqlClient.SqlCommand(commandText)
        ' CommandKind's members carry CommandType's values, so the CType keeps the kind as it is;
        ' CommandKind.StoredProcedure becomes CommandType.StoredProcedure, and commandText is then
        ' taken as a procedure name rather than as SQL.
        _command.CommandType = CType(kind, CommandType)
    End Sub

    ''' <summary>Adds a parameter to the command set last; Nothing is sent as NULL.</summary>
    Public Sub AddParameter(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        ' SqlParameterCollection.Add returns the new parameter, which the next lines fill in.
        ' SqlDataType values equal SqlDbType values, so SqlDataType.Doubl arrives as
        ' SqlDbType.Float. No size is set here.
        Dim parameter As SqlClient.SqlParameter = _command.Parameters.Add(name, CType(type, SqlDbType))
        ' The two-argument If returns value unless it is Nothing, so Nothing becomes DBNull.Value
        ' and is sent as NULL; an empty string or a zero is not Nothing and is sent as it is. An
        ' Output parameter given Nothing starts as DBNull and keeps that value if the run fails.
        parameter.Value = If(value, DBNull.Value)
        ' ParamDirection names only Input and Output, with ParameterDirection's values, so this
        ' cast keeps the direction. Output values are read back after the run through
        ' GetParameterValue.
        parameter.Direction = CType(direction, ParameterDirection)
        ' Only recorded on the parameter; the NULL sent for Nothing comes from the assignment
        ' above, whatever isNullable says.
        parameter.IsNullable = isNullable
    End Sub

    ''' <summary>Runs the command set last, with its parameters.</summary>
    Public Sub ExecuteCommand()
        ' Runs the shared command, so its parameters, Output ones included, stay on _command after
        ' the call for GetParameterValue to read. Any failure, opening the connection included, is
        ' written to the error output and the caller gets no sign of it.
        Run(_command, Sub(c) c.ExecuteNonQuery())
    End Sub

    ''' <summary>Runs a SQL text that returns no rows.</summary>
    Public Sub ExecuteNonQuery(sql As String)
        ' A fresh command of type Text, separate from _command, so running SQL here neither uses
        ' nor clears the parameters prepared for ExecuteCommand.
        Run(New SqlClient.SqlCommand(sql), Sub(c) c.ExecuteNonQuery())
    End Sub

    ''' <summary>Returns the first column of the first row of a SQL text: DBNull for NULL, Nothing for no row or an error.</summary>
    Public Function ExecuteScalar(sql As String) As Object
        ' Starts at Nothing so that a failing command, caught in Run before the lambda can assign,
        ' returns Nothing.
        Dim result As Object = Nothing
        ' The lambda writes to the local through its closure, and Run calls it synchronously, so
        ' result is set before the Return. Example: "SELECT COUNT(*) FROM T" on an empty T returns
        ' a boxed 0, "SELECT Name FROM T WHERE 1=0" returns Nothing, and a row whose Name is NULL
        ' returns DBNull.Value.
        Run(New SqlClient.SqlCommand(sql), Sub(c) result = c.ExecuteScalar())
        Return result
    End Function

    ''' <summary>Fills ds with the rows of a SQL text; on an error ds holds at least one empty table.</summary>
    Public Sub FillDataSet(sql As String, ds As DataSet)
        ' Fill with no table name puts the first result set in a table named "Table" and later
        ' result sets in "Table1", "Table2" and so on; filling the same ds twice adds the second
        ' rows to the same "Table". The adapter type is written qualified, as
        ' SqlClient.SqlDataAdapter, because VB names ignore case and this class has a method named
        ' sqlDataAdapter.
        Run(New SqlClient.SqlCommand(sql), Sub(c) Call New SqlClient.SqlDataAdapter(c).Fill(ds))
        ' Ensures ds.Tables(0) exists after the call, so callers can test Tables(0).Rows.Count
        ' instead of catching; a failed query and a statement that returns no result set both end
        ' here with one empty table. A ds that already held a table is left as it was.
        If ds.Tables.Count = 0 Then ds.Tables.Add()
    End Sub

    ''' <summary>Fills ds through an OLE DB connection string (an Excel file chosen by the user).</summary>
    Public Sub FillFromConnection(sql As String, ds As DataSet, connectionString As String)
        Try
            ' The adapter builds its own OleDbConnection from connectionString, apart from
            ' My.Settings.ConnectionString, and Fill opens and closes it; the rows land in a table
            ' named "Table", as in FillDataSet.
            Call New OleDb.OleDbDataAdapter(sql, connectionString).Fill(ds)
        Catch ex As Exception
            ' Handled as in Run: the message goes to the error output and nothing reaches the
            ' caller, so a wrong file path or sheet name shows only as an empty table.
            Console.Error.WriteLine("DataAccess3: " & ex.Message)
        End Try
        ' Applies after success and failure alike, giving the same at-least-one-table result as
        ' FillDataSet.
        If ds.Tables.Count = 0 Then ds.Tables.Add()
    End Sub

    ''' <summary>Returns the value of a parameter of the command run last, or Nothing.</summary>
    Public Function GetParameterValue(name As String) As Object
        ' Checking first keeps a name that was never added from making the indexer throw; such a
        ' name returns Nothing.
        If Not _command.Parameters.Contains(name) Then Return Nothing
        ' Reads _command, which only SetCommand replaces, so the value belongs to the command set
        ' last even if SQL-text methods ran after it. Example: after SetCommand("usp_Add",
        ' StoredProcedure), AddParameter("@NewId", int, Nothing, Output, True) and ExecuteCommand,
        ' this returns the id the procedure wrote, or DBNull.Value if the run failed; before the
        ' run it returns the value passed in, with DBNull for Nothing.
        Return _command.Parameters(name).Value
    End Function

    ''' <summary>Tells whether a SQL text returns a row.</summary>
    Public Function HasRows(sql As String) As Boolean
        ' True whenever ExecuteScalar yields anything but Nothing: a row whose first column is
        ' NULL gives DBNull.Value and so True, while no row and a failed query both give Nothing
        ' and so False. "SELECT 1 FROM T WHERE Id = 5" is True exactly when such a row exists.
        Return ExecuteScalar(sql) IsNot Nothing
    End Function

    ''' <summary>
    ''' Every database call goes through here: one new connection per call, handed to the command,
    ''' used by job and closed by the Using even when job throws. Being Shared, it touches only the
    ''' command it is given. handsOn True lets the exception leave Run; only ExcuteNonQueryMaster
    ''' passes True.
    ''' </summary>
    Private Shared Sub Run(command As SqlClient.SqlCommand, job As Action(Of SqlClient.SqlCommand), Optional handsOn As Boolean = False)
        Try
            ' The setting is read on every call, so a changed connection string takes effect at
            ' the next call.
            Using connection As New SqlClient.SqlConnection(My.Settings.ConnectionString)
                ' A failing Open, such as an unreachable server, is caught by the same handler as
                ' a failing command.
                connection.Open()
                ' Assigning the connection on each run is what lets _command run more than once;
                ' its previous connection was already closed by the earlier Using.
                command.Connection = connection
                ' job runs while the connection is open; for the fill jobs the adapter finds it
                ' open and leaves the closing to this Using.
                job(command)
            End Using
        Catch ex As Exception When Not handsOn
            ' Only the message is kept; neither the stack nor the SQL text is written.
            Console.Error.WriteLine("DataAccess3: " & ex.Message)
        End Try
    End Sub

    ''' <summary>The call of a procedure written as its name and values joined by separator; the values go as parameters.</summary>
    Private Shared Function ProcedureCall(text As String, separator As Char) As SqlClient.SqlCommand
        ' Example: "usp_Save;12;abc" with separator ";" gives parts "usp_Save", "12" and "abc". A
        ' value holding the separator is split into two values, and an empty value, as in
        ' "usp_Save;;abc", becomes an empty string, not NULL.
        Dim parts As String() = text.Split(separator)
        ' Select's index starts at 0 with the first value, so the example becomes "EXEC usp_Save
        ' @p0, @p1"; with no values it is just "EXEC usp_Save". The command stays of type Text,
        ' and the procedure receives the values by position.
        Dim command As New SqlClient.SqlCommand("EXEC " & parts(0) & String.Join(",", parts.Skip(1).Select(Function(p, i) " @p" & i)))
        For i As Integer = 1 To parts.Length - 1
            ' parts(i) goes to "@p" & (i - 1) so that the names match those in the text;
            ' AddWithValue on a String sends each value as text, which the server converts to the
            ' procedure's parameter types.
            command.Parameters.AddWithValue("@p" & (i - 1), parts(i))
        Next
        ' The command has no connection yet; Run supplies one.
        Return command
    End Function

    ' The same jobs under the other names the screens call them by.
    Public Sub ExecuteNonQuery()
        ' Unlike ExecuteNonQuery(sql), this overload takes no SQL and runs the command set by
        ' SetCommand, with its parameters.
        ExecuteCommand()
    End Sub
    Public Sub ExecuteCommand(sql As String)
        ' The reverse of ExecuteCommand(): given a SQL text it runs that text and leaves _command
        ' untouched.
        ExecuteNonQuery(sql)
    End Sub

    ' Set the command (SetCommand).
    Public Sub BeginCommand(commandText As String, kind As CommandKind)
        ' Each name in this group calls SetCommand with its arguments unchanged, so each also
        ' drops the parameters of the previous command.
        SetCommand(commandText, kind)
    End Sub
    Public Sub BeginStoreProcedure(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub BW_Cmd(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub Command(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub CommandProcedure(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub CommandSQL(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub Create_Procedures(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub CreateCommand(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub CreateStoredProcedure(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    ''' <summary>Sets a SQL text as the command, as its name says, whatever kind it is given.</summary>
    Public Sub CreateTextSqlProcedure(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
        ' Set after SetCommand because SetCommand makes a new command, and a type set before it
        ' would be lost with the old one. Example: CreateTextSqlProcedure("UPDATE T SET A = 1",
        ' StoredProcedure) still runs the text as SQL.
        _command.CommandType = CommandType.Text
    End Sub
    Public Sub DBCommandSet(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub DinhNghiaSP(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub fnSetCommand(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub funcSetCommand(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub init(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub InitCommand(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub initialize_stored_procedure(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub NewCommand(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub PrepareCommand(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub Proc(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub ProcedureCall(commandText As String, kind As CommandKind)
        ' A public overload of the private builder of the same name, told apart by the second
        ' argument: a Char selects the builder that returns a command, a CommandKind selects this
        ' setter.
        SetCommand(commandText, kind)
    End Sub
    Public Sub ProduceCmd(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub RunFromAF(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub runProc(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub SetCommandType(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub setPerintah(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub SetProcedure(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub SetSP(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub setSqlCommand(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub sqlStoreProcedure(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub Store(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub Storedprocedure(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub TruyenPhuongThuc(commandText As String, kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub

    ' Add a parameter (AddParameter).
    Public Sub Add(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        ' Each name in this group passes its five arguments on unchanged, so all share
        ' AddParameter's rules for Nothing and for coming after SetCommand.
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub add_parameters(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub Add_Procedures_Param(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub addPara(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub AddParam(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub AddParameterToSqlCommand(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub AddParameterWithTypeValue(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub AddProcedureParameters(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub AddSqlParam(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub BW_Para(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub DBParamAdd(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub Equip(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub fnAddParameter(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub funcAddParameter(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub Nhap(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub Parameters(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub Proc_Add_Param(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub RunFromAFParam(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub SetPar(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub SetParameter(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub tambahParameter(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub TruyenThamSo(name As String, type As SqlDataType, value As Object, direction As ParamDirection, isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub

    ' Run the command set last (ExecuteCommand()).
    Public Sub BW_Exec()
        ' Each name in this group runs _command; none takes SQL, and none returns a sign of
        ' failure.
        ExecuteCommand()
    End Sub
    Public Sub Chay()
        ' Chay with no argument runs the set command; Chay(sql) further down runs a SQL text
        ' instead.
        ExecuteCommand()
    End Sub
    Public Sub CommandExecuteNonQuery()
        ExecuteCommand()
    End Sub
    Public Sub DBProcCommExec()
        ExecuteCommand()
    End Sub
    Public Sub eksekusi()
        ExecuteCommand()
    End Sub
    Public Sub Excute()
        ExecuteCommand()
    End Sub
    Public Sub ExecCommand()
        ExecuteCommand()
    End Sub
    Public Sub ExecNonQuery()
        ExecuteCommand()
    End Sub
    Public Sub ExecProc()
        ExecuteCommand()
    End Sub
    Public Sub Execute()
        ' Execute() runs the set command and Execute(sql) runs a SQL text, so the job done depends
        ' on whether an argument is given.
        ExecuteCommand()
    End Sub
    Public Sub Execute_Procedures()
        ExecuteCommand()
    End Sub
    Public Sub ExecuteNonQueryWithOutputIDSQL()
        ' Runs the set command like the others; an id returned through an Output parameter is read
        ' afterwards with GetParameterValue.
        ExecuteCommand()
    End Sub
    Public Sub ExecuteOptions()
        ExecuteCommand()
    End Sub
    Public Sub ExecuteProcedure()
        ExecuteCommand()
    End Sub
    Public Sub ExecuteSP()
        ExecuteCommand()
    End Sub
    Public Sub ExecuteStoredProcedure()
        ExecuteCommand()
    End Sub
    Public Sub ExecuteTextSqlProcedureWithoutResult()
        ExecuteCommand()
    End Sub
    Public Sub ExeRTran()
        ExecuteCommand()
    End Sub
    Public Sub fnExecuteNonQuery()
        ExecuteCommand()
    End Sub
    Public Sub funcExecuteProcedure()
        ExecuteCommand()
    End Sub
    Public Sub Proc_Execute_NonQuery()
        ExecuteCommand()
    End Sub
    Public Sub ProcedureExec()
        ExecuteCommand()
    End Sub
    Public Sub RunCommand()
        ExecuteCommand()
    End Sub
    Public Sub RunFromAFmyexecuteQuery()
        ExecuteCommand()
    End Sub
    Public Sub RunParam()
        ExecuteCommand()
    End Sub
    Public Sub RunSP()
        ExecuteCommand()
    End Sub
    Public Sub ThucThiPhuongThuc()
        ExecuteCommand()
    End Sub
    Public Sub update()
        ' Runs the set command and nothing more; it takes no table or row.
        ExecuteCommand()
    End Sub

    ' Run a SQL text that returns no rows (ExecuteNonQuery(sql)).
    Public Sub AddUpdatePositioLevel(sql As String)
        ' Each name in this group hands its SQL text to ExecuteNonQuery(sql), which ignores any
        ' rows the text returns and reports nothing back.
        ExecuteNonQuery(sql)
    End Sub
    Public Sub bsubExecTrans(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub BW_ExecSql(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub ByOnguery(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub CallCommandSQL(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub Chay(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub DeleteRecords(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub doExec(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub DoExecute(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub ExcuteCommand(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub ExcuteNonQuery(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    ''' <summary>Runs "procedure;value;value…": the procedure with the values in order.</summary>
    Public Sub ExcuteNonQueryMaster(sql As String)
        ' The only call that passes handsOn True, so a failure here is not written to the error
        ' output but reaches the caller as the exception, while Run's Using still closes the
        ' connection. Example: "usp_Close;7" runs "EXEC usp_Close @p0" with @p0 = "7".
        Run(ProcedureCall(sql, ";"c), Sub(c) c.ExecuteNonQuery(), True)
    End Sub
    Public Sub ExecQuery(sql As String)
        ' ExecQuery with one argument only runs the statement; ExecQuery(sql, ds) fills a DataSet
        ' with the rows.
        ExecuteNonQuery(sql)
    End Sub
    Public Sub ExecSql(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub ExecSQL_NonQuery(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub Execute(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub execute_non_query(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub execute_query(sql As String)
        ' As with ExecQuery, execute_query without a DataSet only runs the text and discards any
        ' rows.
        ExecuteNonQuery(sql)
    End Sub
    Public Sub ExecuteNonQuerySQL(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub ExecuteQuery(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub ExecuteSql(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub ExeNonQuery(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub fdtmSQL(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub fnExecuteSQL(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub funcExecute(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub GetCapNhatHeThong(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub NoSelect(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub Query(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub runQuery(sql As String)
        ' runQuery(sql) runs the text; runQuery(sql, ds) fills ds.
        ExecuteNonQuery(sql)
    End Sub
    Public Sub runSql(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub sqlExecNonQuery(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub ThucThi_StoredProcedures(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub ThucThiSQL(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub updateData(sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Sub UpdateRow(sql As String)
        ExecuteNonQuery(sql)
    End Sub

    ' Return a scalar (ExecuteScalar).
    Public Function bfnGetValue(sql As String) As Object
        ' Each name in this group returns ExecuteScalar's result unchanged: the first column of
        ' the first row as Object, DBNull for NULL and Nothing for no row or a failure, so callers
        ' test both before converting.
        Return ExecuteScalar(sql)
    End Function
    Public Function BR_Text(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function byob(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function ByOscoler(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function CallSPBalikin(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function CountResult(sql As String) As Object
        ' A count comes back boxed, such as an Integer for COUNT(*), and is Nothing, not 0, when
        ' the query failed.
        Return ExecuteScalar(sql)
    End Function
    Public Function DLookUp(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function Excute_Store_Procedure(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function ExcuteScalar(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function execScalar(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function ExecSQL_Scalar(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function execute_scalar(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function ExecuteScaler(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function Exist(sql As String) As Object
        ' Returns the Object itself, not a Boolean; HasRows is the form that answers True or
        ' False.
        Return ExecuteScalar(sql)
    End Function
    Public Function FetchScalar(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function fnGetSingleValue(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function funcExecuteScalar(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function funExeScr(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function get_data(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function Get_Scalar(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function GetData(sql As String) As Object
        ' GetData with one argument returns a scalar; GetData(sql, ds) fills a DataSet.
        Return ExecuteScalar(sql)
    End Function
    Public Function getDatabyID(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function getDLookup(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function GetNewKeyValue(sql As String) As Object
        ' Any new key must come from the SQL text itself; this only returns its first column.
        Return ExecuteScalar(sql)
    End Function
    Public Function GetRecordCount(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function GetScalar(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function GetScale(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function GetSingleValue(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function gettotal(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function GetValue(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function GetValueString(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function LayGiaTri(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function Peek(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function QueryValue(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function ReadValue(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function RetrieveSpecificValue(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function ReturnValue(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function sbExecuteScalar(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function Scalar_Data(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function SQLExcuteScalar(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function sqlExecScalar(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function tampil_data(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Function ThucThiQuery(sql As String) As Object
        Return ExecuteScalar(sql)
    End Function

    ' Fill a DataSet (FillDataSet).
    Public Sub AutoFillds(sql As String, ds As DataSet)
        ' Each name in this group calls FillDataSet, so ds ends with at least one table even when
        ' the query fails.
        FillDataSet(sql, ds)
    End Sub
    Public Sub bsubDataLoad(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub BW_Qry(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub ByOadapter(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    ''' <summary>Fills ds with the rows of the command set last, in a table of the given name.</summary>
    Public Sub FillFromCommand(tableName As String, ds As DataSet)
        ' Runs _command through an adapter and names the table tableName; no empty table is added
        ' afterwards, so after a failure ds may have no table of that name.
        Run(_command, Sub(c) Call New SqlClient.SqlDataAdapter(c).Fill(ds, tableName))
    End Sub
    Public Sub CargarDataSet(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub DataBaseToDatasetWithQUERRY(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub ExecQuery(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub ExecSQL_Data(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub execute_query(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub execute_query_ds(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    ''' <summary>Fills ds with the rows of a SQL text, or, given a bare table name after a command was set, with that command's rows (FillFromCommand).</summary>
    Public Sub ExecuteDataSet(sql As String, ds As DataSet)
        ' A space marks SQL text: "SELECT * FROM T" goes to FillDataSet, while "Customers" fills a
        ' table named Customers from the command set last. A one-word text, such as a procedure
        ' name with no arguments, counts as a table name.
        If sql.Contains(" ") Then FillDataSet(sql, ds) Else FillFromCommand(sql, ds)
    End Sub
    Public Sub ExecuteDs(tableName As String, ds As DataSet)
        ' The first argument is a table name for the rows of the set command, not SQL.
        FillFromCommand(tableName, ds)
    End Sub
    Public Sub FetchDs(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub Fill(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub fill_dataset(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub Fill_Ds(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub FillData(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub FillDatasetWithDataUseCommand(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub FillDataTable(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub fillds(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub fnFillDataSet(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub Get_Grid(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub GetData(sql As String, ds As DataSet)
        ' GetData with a DataSet fills it; the one-argument GetData returns a scalar instead.
        FillDataSet(sql, ds)
    End Sub
    Public Sub GetDataSet(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub GetDS(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub HienThiBang(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub isiDataSet(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub LayDuLieu(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub Load(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub Load_Data(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub LoadDataSet(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub LoadDataSource(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    ''' <summary>Fills ds from "procedure,value,value…": the procedure run with the values in order.</summary>
    Public Sub LoadDs(sql As String, ds As DataSet)
        ' The same call format as ExcuteNonQueryMaster, with a comma as separator:
        ' "usp_List,5,abc" runs "EXEC usp_List @p0, @p1" with "5" and "abc". Unlike
        ' ExcuteNonQueryMaster, failures are only written to the error output. A value that itself
        ' contains a comma is split into two values.
        Run(ProcedureCall(sql, ","c), Sub(c) Call New SqlClient.SqlDataAdapter(c).Fill(ds))
        ' Gives the same at-least-one-table result as FillDataSet.
        If ds.Tables.Count = 0 Then ds.Tables.Add()
    End Sub
    Public Sub LoadHoSo(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub LoadList_From_DB(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub LoadPositionLevel(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub LoadToDataSet(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub Open_DataSet(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub RepD(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub ReturnDataSet(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub RP_SELECT(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub runQuery(sql As String, ds As DataSet)
        ' runQuery with a DataSet fills it; the one-argument runQuery only runs the text.
        FillDataSet(sql, ds)
    End Sub
    Public Sub sbLoadCustomerSearchData(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub showData(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub sqlDataAdapter(sql As String, ds As DataSet)
        ' This method's name equals the adapter type's name apart from case, which VB ignores; the
        ' qualified SqlClient.SqlDataAdapter used inside the class still reaches the type.
        FillDataSet(sql, ds)
    End Sub
    Public Sub subLoadDatatoReceiver(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub
    Public Sub XuatDLieu(sql As String, ds As DataSet)
        FillDataSet(sql, ds)
    End Sub

    ' Fill a DataSet through an OLE DB connection string (FillFromConnection).
    Public Sub FillDataSetFromFile(sql As String, ds As DataSet, connectionString As String)
        ' Each name in this group uses the OLE DB connection string it is given, not the program's
        ' database.
        FillFromConnection(sql, ds, connectionString)
    End Sub
    Public Sub FillDataSetFromSource(sql As String, ds As DataSet, connectionString As String)
        FillFromConnection(sql, ds, connectionString)
    End Sub
    Public Sub FillFromExcel(sql As String, ds As DataSet, connectionString As String)
        FillFromConnection(sql, ds, connectionString)
    End Sub
    Public Sub FillFromFile(sql As String, ds As DataSet, connectionString As String)
        FillFromConnection(sql, ds, connectionString)
    End Sub
    Public Sub ImportQuery(sql As String, ds As DataSet, connectionString As String)
        FillFromConnection(sql, ds, connectionString)
    End Sub

    ' Column names used by EntryForm.SearchGrid. Their text is hidden in the first commit, so each holds its
    ' own name as a placeholder.
    Public Const bqff As String = "bqff"
    ''' <summary>
    ''' A Const is shared, so each of these strings is reached as DataAccess3.bqfg and so on without
    ''' an instance.
    ''' </summary>
    Public Const bqfg As String = "bqfg"
    Public Const bqfh As String = "bqfh"
    Public Const bqfk As String = "bqfk"
    Public Const bqfl As String = "bqfl"
    Public Const bqfm As String = "bqfm"
    Public Const bqfn As String = "bqfn"
    Public Const bqfo As String = "bqfo"
    Public Const bqfq As String = "bqfq"
    Public Const bqfu As String = "bqfu"
    Public Const bqfz As String = "bqfz"
    Public Const bqge As String = "bqge"
    Public Const bqgq As String = "bqgq"
    Public Const bqgr As String = "bqgr"
    Public Const bqgs As String = "bqgs"
    Public Const bqgu As String = "bqgu"
    Public Const bqgv As String = "bqgv"
    Public Const bqgw As String = "bqgw"
    Public Const bqgx As String = "bqgx"
    Public Const bqgy As String = "bqgy"
    Public Const bqgz As String = "bqgz"
    Public Const bqha As String = "bqha"
    Public Const bqhb As String = "bqhb"
    Public Const bqhh As String = "bqhh"
    Public Const bqhj As String = "bqhj"
    Public Const bqhk As String = "bqhk"
    Public Const bqhm As String = "bqhm"
    Public Const bqhn As String = "bqhn"
    Public Const bqhq As String = "bqhq"
    Public Const bqhw As String = "bqhw"
    Public Const bqhx As String = "bqhx"
    Public Const bqia As String = "bqia"
    Public Const bqib As String = "bqib"
    Public Const bqic As String = "bqic"
    Public Const bqid As String = "bqid"
    Public Const bqif As String = "bqif"
    Public Const bqig As String = "bqig"
    Public Const bqih As String = "bqih"
    Public Const bqii As String = "bqii"
    Public Const bqij As String = "bqij"
    Public Const bqik As String = "bqik"
    Public Const bqil As String = "bqil"
    Public Const bqim As String = "bqim"
    Public Const bqin As String = "bqin"
    Public Const bqio As String = "bqio"
    Public Const bqip As String = "bqip"
    Public Const bqiq As String = "bqiq"
    Public Const bqir As String = "bqir"
    Public Const bqis As String = "bqis"
    Public Const bqit As String = "bqit"
    Public Const bqiu As String = "bqiu"
    Public Const bqiv As String = "bqiv"
    Public Const bqiw As String = "bqiw"
    Public Const bqix As String = "bqix"
    Public Const bqiy As String = "bqiy"
    Public Const bqiz As String = "bqiz"
    Public Const bqja As String = "bqja"
    Public Const bqjb As String = "bqjb"
    Public Const bqjc As String = "bqjc"
    Public Const bqjd As String = "bqjd"
    Public Const bqje As String = "bqje"
    Public Const bqjf As String = "bqjf"
    Public Const bqjg As String = "bqjg"
    Public Const bqjh As String = "bqjh"
    Public Const bqji As String = "bqji"
    Public Const bqjj As String = "bqjj"
    Public Const bqjk As String = "bqjk"
    Public Const bqjl As String = "bqjl"
    Public Const bqjm As String = "bqjm"
    Public Const bqjn As String = "bqjn"
    Public Const bqjo As String = "bqjo"
    Public Const bqjp As String = "bqjp"
    Public Const bqjq As String = "bqjq"
    Public Const bqjr As String = "bqjr"
    Public Const bqjs As String = "bqjs"
    Public Const bqjt As String = "bqjt"
    Public Const bqju As String = "bqju"
    Public Const bqjv As String = "bqjv"
    Public Const bqjw As String = "bqjw"
    Public Const bqjx As String = "bqjx"
    Public Const bqjy As String = "bqjy"
    Public Const bqjz As String = "bqjz"
    Public Const bqka As String = "bqka"
    ''' <summary>
    ''' VB names ignore case, so a new constant here must differ from every member of the class by
    ''' more than case.
    ''' </summary>
    Public Const bqkb As String = "bqkb"
    Public Const bqkc As String = "bqkc"
    Public Const bqkd As String = "bqkd"
    Public Const bqke As String = "bqke"
    Public Const bqkf As String = "bqkf"
    Public Const bqkg As String = "bqkg"
    Public Const bqkh As String = "bqkh"
    Public Const bqki As String = "bqki"
    Public Const bqkj As String = "bqkj"
    Public Const bqkk As String = "bqkk"
    Public Const bqkl As String = "bqkl"
    Public Const bqkm As String = "bqkm"
    Public Const bqkn As String = "bqkn"
    Public Const bqko As String = "bqko"
    Public Const bqkp As String = "bqkp"
    Public Const bqkq As String = "bqkq"
    Public Const bqks As String = "bqks"
    Public Const bqkt As String = "bqkt"
    Public Const bqku As String = "bqku"
    Public Const bqkv As String = "bqkv"
    Public Const bqkw As String = "bqkw"
    Public Const bqkx As String = "bqkx"
    Public Const bqky As String = "bqky"
    Public Const bqkz As String = "bqkz"
    Public Const bqla As String = "bqla"
    Public Const bqlb As String = "bqlb"
    Public Const bqlc As String = "bqlc"
    Public Const bqld As String = "bqld"
    Public Const bqle As String = "bqle"
    Public Const bqlf As String = "bqlf"
    Public Const bqlg As String = "bqlg"
    Public Const bqlh As String = "bqlh"
    Public Const bqli As String = "bqli"
    Public Const bqlj As String = "bqlj"
    Public Const bqlk As String = "bqlk"
    Public Const bqll As String = "bqll"
    Public Const bqlm As String = "bqlm"
    Public Const bqln As String = "bqln"
    Public Const bqlo As String = "bqlo"
    Public Const bqlp As String = "bqlp"
    Public Const bqlq As String = "bqlq"
    Public Const bqlr As String = "bqlr"
    Public Const bqls As String = "bqls"
    Public Const bqlt As String = "bqlt"
    Public Const bqlu As String = "bqlu"
    Public Const bqlv As String = "bqlv"
    Public Const bqlw As String = "bqlw"
    Public Const bqlx As String = "bqlx"
    Public Const bqly As String = "bqly"
    Public Const bqlz As String = "bqlz"
    Public Const bqma As String = "bqma"
    Public Const bqmb As String = "bqmb"
    Public Const bqmc As String = "bqmc"
    Public Const bqmd As String = "bqmd"
    Public Const bqme As String = "bqme"
    Public Const bqmf As String = "bqmf"
    Public Const bqmg As String = "bqmg"
    Public Const bqmh As String = "bqmh"

End Class

''' <summary>The kind of a command set with SetCommand, as a CommandType.</summary>
Public Enum CommandKind
    ''' <summary>
    ''' The only member; its value is CommandType.StoredProcedure, so SetCommand's CType turns it
    ''' back into that type.
    ''' </summary>
    StoredProcedure = CommandType.StoredProcedure
End Enum

''' <summary>
''' The type of a parameter, as a SqlDbType. Bool, Doubl and img are the screens' own names;
''' SqlColumnType is this enum under another name (an Import alias in App.vbproj).
''' </summary>
Public Enum SqlDataType
    ''' <summary>
    ''' Each member's value is the SqlDbType it maps to, which is what lets AddParameter cast it
    ''' straight across.
    ''' </summary>
    Bit = SqlDbType.Bit
    ''' <summary>
    ''' Shares its value with Bit, so the value alone cannot tell which name a caller used.
    ''' </summary>
    Bool = SqlDbType.Bit
    ''' <summary>
    ''' Bracketed because Date is a VB keyword.
    ''' </summary>
    [date] = SqlDbType.Date
    DateTime = SqlDbType.DateTime
    ''' <summary>
    ''' Same value as float; both send SQL Server float, which .NET holds as Double.
    ''' </summary>
    Doubl = SqlDbType.Float
    float = SqlDbType.Float
    ''' <summary>
    ''' img maps to SqlDbType.Image.
    ''' </summary>
    img = SqlDbType.Image
    int = SqlDbType.Int
    nvarchar = SqlDbType.NVarChar
    smalldatetime = SqlDbType.SmallDateTime
    varbinary = SqlDbType.VarBinary
    varchar = SqlDbType.VarChar
End Enum

''' <summary>The direction of a parameter, as a ParameterDirection.</summary>
Public Enum ParamDirection
    ''' <summary>
    ''' Only Input and Output are named; a parameter for a procedure's return value is not offered.
    ''' </summary>
    Input = ParameterDirection.Input
    ''' <summary>
    ''' An Output parameter's value after the run is read through GetParameterValue.
    ''' </summary>
    Output = ParameterDirection.Output
End Enum
