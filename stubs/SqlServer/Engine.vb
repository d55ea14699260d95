' Stand-in for SQL Server: runs T-SQL on SQLite. Statements are read with ScriptDom; each query or DML statement is
' translated (Translator.vb) and run on SQLite, while variables, IF/WHILE, procedures and functions are interpreted here.
Imports System.Globalization
Imports System.Text.RegularExpressions

Friend Class Engine
    Public Shared Current As Engine
    Public ReadOnly Db As SqliteConnection
    Public ReadOnly Gate As New Object
    Public CurrentSession As Session
    ' Procedures and functions by name, identity columns by table, column types by table.
    Public ReadOnly Modules As New Dictionary(Of String, TSqlStatement)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Identities As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _types As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _executeSql As New Dictionary(Of String, ProcedureStatementBody)
    Private ReadOnly _definitions As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
    Private _frames As Integer
    Private _inTran As Boolean
    Public Pending As SqlError

    Public Sub New(path As String)
        SqliteFunction.RegisterFunction(GetType(TsqlFunction))
        Db = New SqliteConnection("Data Source=" & path)
        Db.Open()
        Run("PRAGMA legacy_alter_table = ON")
        Current = Me
        CurrentSession = New Session With {.Id = 1}
    End Sub

    ' ---- entry points (one request at a time) ----

    Public Sub RunBatch(text As String, s As Session, sink As Sink)
        SyncLock Gate
            CurrentSession = s
            For Each b In Parse(text).Batches
                RunParsed(b, sink)
            Next
        End SyncLock
    End Sub

    Private Sub RunParsed(b As TSqlBatch, sink As Sink)
        Dim f As New Frame(Me, sink)
        Try
            ExecAll(b.Statements, f)
        Finally
            CurrentSession.Temps.AddRange(f.Temps)
        End Try
    End Sub

    ' The db/ scripts: split on GO lines, each batch runs on its own; errors are printed and the next batch goes on.
    Public Sub RunScript(text As String, name As String)
        Dim sink As New ConsoleSink With {.Name = name}
        Dim line = 1
        For Each batch In Regex.Split(text, "^[ \t]*GO[ \t]*\r?$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
            Try
                RunBatch(batch, CurrentSession, sink)
            Catch ex As SqlError
                ex.LineNumber += line - 1
                sink.Message(ex, False)
            End Try
            line += batch.Count(Function(c) c = vbLf)
        Next
    End Sub

    Public Function RunRpc(name As String, args As List(Of RpcParam), s As Session, sink As Sink) As Integer
        SyncLock Gate
            CurrentSession = s
            Return CallProc(name, args, sink)
        End SyncLock
    End Function

    Public Sub EndSession(s As Session)
        SyncLock Gate
            For Each t In s.Temps
                Run("DROP TABLE IF EXISTS temp." & Q(t))
            Next
            If s.TranCount > 0 Then s.TranCount = 1 : Transaction(s, "ROLLBACK")
        End SyncLock
    End Sub

    Public Sub Transaction(s As Session, kind As String)
        SyncLock Gate
            Select Case kind
                Case "BEGIN"
                    ' All sessions share one SQLite transaction, unlike SQL Server, where each
                    ' session has its own. A second session's BEGIN only raises its own count, and
                    ' the first session to reach zero on COMMIT, or any ROLLBACK, ends the work of
                    ' every session.
                    If Not _inTran Then Run("BEGIN") : _inTran = True
                    s.TranCount += 1
                Case "COMMIT"
                    If s.TranCount = 0 Then Throw New SqlError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
                    s.TranCount -= 1
                    If s.TranCount = 0 AndAlso _inTran Then Run("COMMIT") : _inTran = False
                Case Else
                    If s.TranCount = 0 Then Throw New SqlError(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.")
                    ' A savepoint name is never passed in, so ROLLBACK TRANSACTION with a name
                    ' undoes the whole transaction here. SQL Server would go back to that
                    ' savepoint and keep the transaction open.
                    s.TranCount = 0
                    If _inTran Then Run("ROLLBACK") : _inTran = False
            End Select
        End SyncLock
    End Sub

    Public Function Parse(text As String) As TSqlScript
        Dim errors As IList(Of ParseError) = Nothing
        Dim script = DirectCast(New TSql160Parser(True).Parse(New StringReader(text), errors), TSqlScript)
        If errors.Count > 0 Then Throw New SqlError(102, errors(0).Message) With {.LineNumber = errors(0).Line}
        Return script
    End Function

    ' ---- statements ----

    Public Function ExecAll(list As IList(Of TSqlStatement), f As Frame) As Flow
        For Each st In list
            Dim fl = Exec(st, f)
            If fl <> Flow.Normal Then Return fl
        Next
        Return Flow.Normal
    End Function

    Private Function Exec(st As TSqlStatement, f As Frame) As Flow
        Try
            Dim fl = Exec1(st, f)
            CurrentSession.ErrorNumber = 0
            Return fl
        Catch ex As SqlError
            If ex.LineNumber = 0 Then ex.LineNumber = st.StartLine
            If ex.Procedure Is Nothing Then ex.Procedure = f.ProcName
            CurrentSession.ErrorNumber = ex.Number
            Throw
        End Try
    End Function

    Private Function Exec1(st As TSqlStatement, f As Frame) As Flow
        Dim o As Object = st
        Dim s = CurrentSession
        Select Case st.GetType().Name
            Case "SelectStatement" : ExecSelect(DirectCast(st, SelectStatement), f)
            Case "InsertStatement", "UpdateStatement", "DeleteStatement" : ExecDml(DirectCast(st, DataModificationStatement), f)
            Case "DeclareVariableStatement"
                For Each d In DirectCast(st, DeclareVariableStatement).Declarations
                    Dim t = Canon(d.DataType)
                    f.Vars(d.VariableName.Value) = New Variable With {.Type = t, .Value = If(d.Value Is Nothing, DBNull.Value, ToType(Eval(d.Value, f), t))}
                Next
            Case "DeclareTableVariableStatement"
                Dim b = DirectCast(st, DeclareTableVariableStatement).Body
                f.Vars(b.VariableName.Value) = New Variable With {.Table = CreateTable(b.VariableName.Value & "~" & f.Id, b.Definition, True, f)}
            Case "SetVariableStatement"
                Dim sv = DirectCast(st, SetVariableStatement)
                Dim e = sv.Expression
                If sv.AssignmentKind <> AssignmentKind.Equals Then
                    Dim k = sv.AssignmentKind.ToString().Replace("Equals", "").Replace("Mod", "Modulo")
                    e = New BinaryExpression With {.FirstExpression = sv.Variable, .SecondExpression = sv.Expression, .BinaryExpressionType = CType([Enum].Parse(GetType(BinaryExpressionType), k), BinaryExpressionType)}
                End If
                Assign(sv.Variable.Name, Eval(e, f), f)
            Case "PredicateSetStatement"
                Dim ps = DirectCast(st, PredicateSetStatement)
                ' Of the ON/OFF options only NOCOUNT takes effect. Options such as XACT_ABORT or
                ' ANSI_NULLS are accepted and change nothing, whereas SQL Server would, for
                ' example, roll back the whole transaction on an error under XACT_ABORT ON.
                If (ps.Options And SetOptions.NoCount) <> 0 Then s.NoCount = ps.IsOn
            Case "SetCommandStatement"
                For Each c In DirectCast(st, SetCommandStatement).Commands.OfType(Of GeneralSetCommand)()
                    ' Only SET DATEFORMAT is read, and only for whether it starts with d. Other
                    ' general SET commands, such as SET DATEFIRST or SET LANGUAGE, pass silently
                    ' here, while SQL Server applies them to the session.
                    If c.CommandType = GeneralSetCommandType.DateFormat Then s.Dmy = CStr(Eval(c.Parameter, f)).StartsWith("d", StringComparison.OrdinalIgnoreCase)
                Next
            ' These statements are accepted and do nothing. In SQL Server they take effect: SET
            ' ROWCOUNT limits the rows affected, SET IDENTITY_INSERT allows explicit identity
            ' values, and GRANT, DENY and REVOKE change permissions.
            Case "SetTransactionIsolationLevelStatement", "SetIdentityInsertStatement", "AlterTableConstraintModificationStatement", "SetRowCountStatement", "UseStatement", "GrantStatement", "SetStatisticsStatement", "SetErrorLevelStatement", "DenyStatement", "RevokeStatement"
            Case "IfStatement"
                If Truth(o.Predicate, f) Then Return Exec(o.ThenStatement, f)
                If o.ElseStatement IsNot Nothing Then Return Exec(o.ElseStatement, f)
            Case "WhileStatement"
                While Truth(o.Predicate, f)
                    Dim fl = Exec(o.Statement, f)
                    If fl = Flow.Break Then Exit While
                    If fl = Flow.Return Then Return fl
                End While
            Case "BeginEndBlockStatement" : Return ExecAll(o.StatementList.Statements, f)
            Case "BreakStatement" : Return Flow.Break
            Case "ContinueStatement" : Return Flow.Continue
            Case "ReturnStatement"
                f.ReturnValue = If(o.Expression Is Nothing, Nothing, Eval(o.Expression, f))
                Return Flow.Return
            Case "TryCatchStatement"
                Try
                    Return ExecAll(o.TryStatements.Statements, f)
                Catch ex As SqlError
                    Dim saved = f.ErrorInfo
                    f.ErrorInfo = ex
                    Try
                        Return ExecAll(o.CatchStatements.Statements, f)
                    Finally
                        f.ErrorInfo = saved
                    End Try
                End Try
            Case "RaiseErrorStatement"
                Dim r = DirectCast(st, RaiseErrorStatement)
                Dim args = r.OptionalParameters.Select(Function(x) Eval(x, f)).ToList()
                Dim e As New SqlError(50000, Printf(Text(Eval(r.FirstParameter, f)), args)) With {.Severity = CInt(Eval(r.SecondParameter, f)), .State = CInt(Eval(r.ThirdParameter, f))}
                ' The first parameter is always turned into message text, whereas SQL Server looks
                ' up a numeric message id in sys.messages. Any severity above 10 is thrown like an
                ' ordinary error, without SQL Server's rules for severity 19 and up (WITH LOG, or
                ' the connection ending at 20 and up).
                If e.Severity <= 10 Then f.Sink.Message(e, True) Else Throw e
            Case "ThrowStatement"
                Dim t = DirectCast(st, ThrowStatement)
                If t.ErrorNumber Is Nothing Then
                    If f.ErrorInfo Is Nothing Then Throw New SqlError(10704, "To rethrow an error, a THROW statement must be used inside a CATCH block.")
                    Throw f.ErrorInfo
                End If
                Throw New SqlError(CInt(Eval(t.ErrorNumber, f)), Text(Eval(t.Message, f))) With {.State = CInt(Eval(t.State, f))}
            Case "PrintStatement" : f.Sink.Message(New SqlError(0, Text(Eval(o.Expression, f))), True)
            Case "ExecuteStatement" : ExecExecute(DirectCast(st, ExecuteStatement).ExecuteSpecification, f)
            Case "BeginTransactionStatement" : Transaction(s, "BEGIN")
            Case "CommitTransactionStatement" : Transaction(s, "COMMIT")
            Case "RollbackTransactionStatement" : Transaction(s, "ROLLBACK")
            ' SAVE TRANSACTION does nothing here, while SQL Server records a savepoint that a
            ' named ROLLBACK can return to.
            Case "SaveTransactionStatement"
            Case "CreateTableStatement"
                Dim c = DirectCast(st, CreateTableStatement)
                Dim name = TableName(c.SchemaObjectName, f)
                CreateTable(name, c.Definition, name.StartsWith("#"), f)
                If name.StartsWith("#") Then s.Temps.Add(name)
            Case "AlterTableAddTableElementStatement"
                Dim a = DirectCast(st, AlterTableAddTableElementStatement)
                Dim name = TableName(a.SchemaObjectName, f)
                Dim tr As New Translator(Me, f)
                Dim parts = Definition(name)
                parts.AddRange(a.Definition.ColumnDefinitions.Select(Function(c) tr.ColumnDef(c, Nothing, True)))
                For Each c In a.Definition.TableConstraints
                    If TypeOf c Is UniqueConstraintDefinition Then parts.Add("UNIQUE (" & String.Join(", ", DirectCast(c, UniqueConstraintDefinition).Columns.Select(Function(x) Q(x.Column.MultiPartIdentifier.Identifiers.Last().Value))) & ")")
                    If TypeOf c Is DefaultConstraintDefinition Then
                        Dim d = DirectCast(c, DefaultConstraintDefinition)
                        Dim i = parts.FindIndex(Function(p) p.StartsWith(Q(d.Column.Value) & " ", StringComparison.OrdinalIgnoreCase))
                        If i < 0 Then Throw New SqlError(1752, "Column '" & d.Column.Value & "' in table '" & name & "' is invalid for creating a default constraint.")
                        parts(i) = parts(i).Split({" DEFAULT ("}, StringSplitOptions.None)(0) & " DEFAULT (" & tr.Expr(d.Expression) & ")"
                    End If
                Next
                Rebuild(name, parts)
            Case "AlterTableAlterColumnStatement"
                Dim a = DirectCast(st, AlterTableAlterColumnStatement)
                Dim name = TableName(a.SchemaObjectName, f)
                Dim parts = Definition(name)
                Dim i = parts.FindIndex(Function(p) p.StartsWith(Q(a.ColumnIdentifier.Value) & " ", StringComparison.OrdinalIgnoreCase))
                If i < 0 OrElse a.DataType Is Nothing Then Throw New SqlError(4924, "ALTER TABLE ALTER COLUMN failed because column '" & a.ColumnIdentifier.Value & "' does not exist in table '" & name & "'.")
                Dim t = Canon(a.DataType)
                Dim parts2 = parts(i).Split({" DEFAULT ("}, StringSplitOptions.None)
                parts(i) = Q(a.ColumnIdentifier.Value) & " " & Decl(t) & If(t = "nvarchar", " COLLATE NOCASE", "") & If(a.AlterTableAlterColumnOption = AlterTableAlterColumnOption.NotNull, " NOT NULL", "") & If(parts2.Length > 1, " DEFAULT (" & parts2(1), "")
                Rebuild(name, parts)
            Case "AlterTableDropTableElementStatement"
                Dim a = DirectCast(st, AlterTableDropTableElementStatement)
                Dim name = TableName(a.SchemaObjectName, f)
                Dim parts = Definition(name)
                For Each el In a.AlterTableDropTableElements.Where(Function(x) x.TableElementType = TableElementType.Column)
                    parts.RemoveAll(Function(p) p.StartsWith(Q(el.Name.Value) & " ", StringComparison.OrdinalIgnoreCase))
                Next
                Rebuild(name, parts)
            Case "DropTableStatement", "DropViewStatement"
                Dim d = DirectCast(st, DropObjectsStatement)
                For Each n In d.Objects
                    Run("DROP " & If(TypeOf st Is DropTableStatement, "TABLE", "VIEW") & If(d.IsIfExists, " IF EXISTS ", " ") & Q(TableName(n, f)))
                    Identities.Remove(TableName(n, f))
                Next
            ' TRUNCATE runs as a plain DELETE, so whatever SQL Server does beyond removing the
            ' rows, such as reseeding an identity column to its seed, is not done here.
            Case "TruncateTableStatement" : Run("DELETE FROM " & Q(TableName(o.TableName, f)))
            Case "CreateViewStatement", "AlterViewStatement", "CreateOrAlterViewStatement"
                Dim v = DirectCast(st, ViewStatementBody)
                Dim name = v.SchemaObjectName.BaseIdentifier.Value
                ' ALTER on a view that does not exist simply creates it, like CREATE OR ALTER. SQL
                ' Server's ALTER VIEW fails when there is no such view.
                If Not TypeOf st Is CreateViewStatement Then Run("DROP VIEW IF EXISTS " & Q(name))
                Dim tr As New Translator(Me, f)
                Run("CREATE VIEW " & Q(name) & If(v.Columns.Count > 0, "(" & String.Join(", ", v.Columns.Select(Function(c) Q(c.Value))) & ")", "") & " AS " & tr.SelectSql(v.SelectStatement))
            Case "CreateProcedureStatement", "AlterProcedureStatement", "CreateOrAlterProcedureStatement"
                Define(DirectCast(st, ProcedureStatementBody).ProcedureReference.Name.BaseIdentifier.Value, st)
            Case "CreateFunctionStatement", "AlterFunctionStatement", "CreateOrAlterFunctionStatement"
                Define(DirectCast(st, FunctionStatementBody).Name.BaseIdentifier.Value, st)
            Case "DropProcedureStatement", "DropFunctionStatement"
                Dim d = DirectCast(st, DropObjectsStatement)
                For Each n In d.Objects
                    If Not Modules.Remove(n.BaseIdentifier.Value) AndAlso Not d.IsIfExists Then Throw New SqlError(3701, "Cannot drop the object '" & n.BaseIdentifier.Value & "', because it does not exist or you do not have permission.")
                Next
            Case "CreateSchemaStatement" ' objects are kept by their base name, so a schema holds nothing to create
            Case "CreateIndexStatement"
                Dim c = DirectCast(st, CreateIndexStatement)
                Dim name = TableName(c.OnName, f)
                Run("CREATE " & If(c.Unique, "UNIQUE ", "") & "INDEX " & Q(name & "~" & c.Name.Value) & " ON " & Q(name) & " (" & String.Join(", ", c.Columns.Select(Function(x) Q(x.Column.MultiPartIdentifier.Identifiers.Last().Value) & If(x.SortOrder = SortOrder.Descending, " DESC", ""))) & ")")
            Case "DeclareCursorStatement", "OpenCursorStatement", "FetchCursorStatement", "CloseCursorStatement", "DeallocateCursorStatement"
                ExecCursor(st, f)
            Case Else
                Throw Unsupported(st.GetType().Name.Replace("Statement", "") & " statement")
        End Select
        Return Flow.Normal
    End Function

    Private Sub Define(name As String, st As TSqlStatement)
        ' Only a plain CREATE checks for an existing name. ALTER PROCEDURE or ALTER FUNCTION on a
        ' name that is not yet defined just stores the body, whereas SQL Server raises an invalid
        ' object error.
        If st.GetType().Name.StartsWith("Create") AndAlso Not st.GetType().Name.StartsWith("CreateOrAlter") AndAlso Modules.ContainsKey(name) Then Throw New SqlError(2714, "There is already an object named '" & name & "' in the database.")
        Modules(name) = st
    End Sub

    Public Shared Function Unsupported(what As String) As SqlError
        Return New SqlError(40000, "The SQL Server stand-in cannot run " & what & ".")
    End Function

    Public Function TableName(n As SchemaObjectName, f As Frame) As String
        Dim b = n.BaseIdentifier.Value
        Return If(b.StartsWith("#") AndAlso Not b.StartsWith("##"), b & "~" & CurrentSession.Id, b)
    End Function

    ' CREATE TABLE (also temp tables and table variables); returns the SQLite name.
    Public Function CreateTable(name As String, def As TableDefinition, temp As Boolean, f As Frame) As String
        Dim tr As New Translator(Me, f)
        Dim ident = def.ColumnDefinitions.FirstOrDefault(Function(c) c.IdentityOptions IsNot Nothing)
        Dim parts = def.ColumnDefinitions.Select(Function(c) tr.ColumnDef(c, ident, False)).ToList()
        For Each c In def.TableConstraints.OfType(Of UniqueConstraintDefinition)()
            parts.Add(If(c.IsPrimaryKey AndAlso ident Is Nothing, "PRIMARY KEY (", "UNIQUE (") & String.Join(", ", c.Columns.Select(Function(x) Q(x.Column.MultiPartIdentifier.Identifiers.Last().Value))) & ")")
        Next
        Run("CREATE " & If(temp, "TEMP ", "") & "TABLE " & Q(name) & " (" & String.Join(", ", parts) & ")")
        _definitions(name) = parts
        If ident IsNot Nothing Then
            Identities(name) = ident.ColumnIdentifier.Value
            Dim seed = ident.IdentityOptions.IdentitySeed
            ' Only the seed is used; an IDENTITY increment is never read, so a column declared
            ' IDENTITY(1, 5) does not step by 5 as it would in SQL Server.
            If seed IsNot Nothing AndAlso CLng(Eval(seed, f)) <> 1 Then Run("INSERT INTO " & If(temp, "temp.", "") & "sqlite_sequence (name, seq) VALUES ('" & name.Replace("'", "''") & "', " & (CLng(Eval(seed, f)) - 1) & ")")
        End If
        If temp Then f.Temps.Add(name)
        Normalize(name)
        Return name
    End Function

    Private Function Definition(name As String) As List(Of String)
        Dim parts As List(Of String) = Nothing
        If Not _definitions.TryGetValue(name, parts) Then Throw New SqlError(4902, "Cannot find the object """ & name & """ because it does not exist or you do not have permissions.")
        Return parts.ToList()
    End Function

    ' ALTER TABLE: the table is made again with its new columns and constraints, and its rows and indexes are copied over.
    Private Sub Rebuild(name As String, parts As List(Of String))
        Dim keep = ColumnTypes(name).Keys.Where(Function(c) parts.Any(Function(p) p.StartsWith(Q(c) & " ", StringComparison.OrdinalIgnoreCase))).Select(AddressOf Q).ToList()
        Dim temp = CLng(Scalar("SELECT count(*) FROM sqlite_temp_master WHERE name = '" & name.Replace("'", "''") & "'")) > 0
        Dim indexes As New List(Of String)
        Using cmd As New SqliteCommand("SELECT sql FROM " & If(temp, "sqlite_temp_master", "sqlite_master") & " WHERE type = 'index' AND sql IS NOT NULL AND tbl_name = '" & name.Replace("'", "''") & "'", Db), r = cmd.ExecuteReader()
            While r.Read() : indexes.Add(r.GetString(0)) : End While
        End Using
        Run("SAVEPOINT rebuild")
        Try
            Run("CREATE " & If(temp, "TEMP ", "") & "TABLE " & Q(name & "~new") & " (" & String.Join(", ", parts) & ")")
            Run("INSERT INTO " & Q(name & "~new") & " (" & String.Join(", ", keep) & ") SELECT " & String.Join(", ", keep) & " FROM " & Q(name))
            Run("DROP TABLE " & Q(name))
            Run("ALTER TABLE " & Q(name & "~new") & " RENAME TO " & Q(name))
            indexes.ForEach(Sub(x) Run(x))
            Run("RELEASE rebuild")
        Catch ex As SqlError
            Run("ROLLBACK TO rebuild") : Run("RELEASE rebuild")
            Throw
        End Try
        _definitions(name) = parts
        Normalize(name)
    End Sub

    ' Triggers that store each value in its column's type (datetime as ISO text, bit as 0/1, numbers as numbers),
    ' whatever form it came in, or fail as SQL Server's conversion would.
    Private Sub Normalize(name As String)
        _types.Remove(name)
        Dim ident As String = Nothing
        Identities.TryGetValue(name, ident)
        Dim cols = ColumnTypes(name).Where(Function(c) c.Value <> "nvarchar" AndAlso c.Value <> "varbinary" AndAlso c.Value IsNot Nothing AndAlso Not c.Key.Equals(ident, StringComparison.OrdinalIgnoreCase)).ToList()
        Dim temp = Scalar("SELECT count(*) FROM sqlite_temp_master WHERE name = '" & name.Replace("'", "''") & "'")
        Run("DROP TRIGGER IF EXISTS " & Q(name & "~i")) : Run("DROP TRIGGER IF EXISTS " & Q(name & "~u"))
        If cols.Count = 0 Then Return
        Dim body = " ON " & Q(name) & " BEGIN UPDATE " & Q(name) & " SET " & String.Join(", ", cols.Select(Function(c) Q(c.Key) & " = tsql('TYPE', NEW." & Q(c.Key) & ", '" & c.Value & "')")) & " WHERE rowid = NEW.rowid; END"
        Dim kind = If(CLng(temp) > 0, "CREATE TEMP TRIGGER ", "CREATE TRIGGER ")
        Run(kind & Q(name & "~i") & " AFTER INSERT" & body)
        Run(kind & Q(name & "~u") & " AFTER UPDATE OF " & String.Join(", ", cols.Select(Function(c) Q(c.Key))) & body)
    End Sub

    ' Column name → T-SQL type of a table or view, from its declared types.
    Public Function ColumnTypes(table As String) As Dictionary(Of String, String)
        Dim r As Dictionary(Of String, String) = Nothing
        If _types.TryGetValue(table, r) Then Return r
        r = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Using cmd As New SqliteCommand("PRAGMA table_info(" & Q(table) & ")", Db), rd = cmd.ExecuteReader()
            While rd.Read()
                r(rd.GetString(1)) = FromDecl(rd.GetValue(2).ToString())
            End While
        End Using
        If r.Count > 0 Then _types(table) = r
        Return r
    End Function

    Private Sub ExecSelect(st As SelectStatement, f As Frame)
        Dim tr As New Translator(Me, f)
        Dim sql = tr.SelectSql(st)
        Dim rs = Query(sql, tr)
        CurrentSession.RowCount = rs.Rows.Count
        If tr.SetVars.Count > 0 Then
            If rs.Rows.Count > 0 Then
                For i = 0 To tr.SetVars.Count - 1
                    Assign(tr.SetVars(i), ToType(rs.Rows.Last()(i), rs.Columns(i).Type), f)
                Next
            End If
        ElseIf st.Into IsNot Nothing Then
            Dim name = TableName(st.Into, f)
            ' The new table gets only each column's name and type. SQL Server's SELECT INTO also
            ' carries nullability and, where it can, the IDENTITY property over from the source
            ' column.
            Dim parts = rs.Columns.Select(Function(c) Q(c.Name) & " " & Decl(c.Type) & If(c.Type = "nvarchar", " COLLATE NOCASE", "")).ToList()
            Run("CREATE " & If(name.StartsWith("#"), "TEMP ", "") & "TABLE " & Q(name) & " (" & String.Join(", ", parts) & ")")
            _definitions(name) = parts
            If name.StartsWith("#") Then CurrentSession.Temps.Add(name)
            Normalize(name)
            InsertRows(name, rs)
            f.Sink.Count(rs.Rows.Count)
        Else
            f.Sink.Result(rs)
        End If
    End Sub

    Private Sub InsertRows(table As String, rs As ResultSet, Optional columns As IEnumerable(Of String) = Nothing)
        Dim cols = If(columns, rs.Columns.Select(Function(c) c.Name)).ToList()
        For Each row In rs.Rows
            Using cmd As New SqliteCommand("INSERT INTO " & Q(table) & " (" & String.Join(", ", cols.Select(AddressOf Q)) & ") VALUES (" & String.Join(", ", cols.Select(Function(c, i) "@v" & i)) & ")", Db)
                For i = 0 To cols.Count - 1
                    cmd.Parameters.Add(New SqliteParameter("@v" & i, ToDb(ToType(row(i), rs.Columns(i).Type))))
                Next
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As SqliteException
                    Throw MapError(ex)
                End Try
            End Using
        Next
    End Sub

    Private Sub ExecDml(st As DataModificationStatement, f As Frame)
        Dim tr As New Translator(Me, f)
        Dim ins = TryCast(st, InsertStatement)
        If ins IsNot Nothing AndAlso TypeOf ins.InsertSpecification.InsertSource Is ExecuteInsertSource Then
            Dim capture As New Sink()
            Dim outer = f.Sink
            f.Sink = capture
            Try
                ExecExecute(DirectCast(ins.InsertSpecification.InsertSource, ExecuteInsertSource).Execute, f)
            Finally
                f.Sink = outer
            End Try
            Dim target = tr.Target(ins.InsertSpecification.Target)
            Dim cols = If(ins.InsertSpecification.Columns.Count > 0, ins.InsertSpecification.Columns.Select(Function(c) c.MultiPartIdentifier.Identifiers.Last().Value), ColumnTypes(target).Keys.Where(Function(k) Not Identities.ContainsKey(target) OrElse Not String.Equals(Identities(target), k, StringComparison.OrdinalIgnoreCase))).ToList()
            Dim n = 0
            For Each rs In capture.Results
                InsertRows(target, rs, cols) : n += rs.Rows.Count
            Next
            CurrentSession.RowCount = n
            f.Sink.Count(n)
            Return
        End If
        Dim sql = tr.DmlSql(st)
        Dim count As Long
        Try
            If tr.Output Then
                Dim rs = Query(sql, tr)
                count = rs.Rows.Count
                If tr.OutputInto IsNot Nothing Then InsertRows(tr.OutputInto, rs, tr.OutputIntoColumns) Else f.Sink.Result(rs)
            Else
                count = Run(sql, tr)
            End If
        Finally
            tr.DropTemps()
        End Try
        CurrentSession.RowCount = count
        If ins IsNot Nothing AndAlso Identities.ContainsKey(tr.TargetTable) AndAlso count > 0 Then CurrentSession.Identity = CDec(Scalar("SELECT last_insert_rowid()"))
        f.Sink.Count(count)
    End Sub

    Private Sub ExecExecute(spec As ExecuteSpecification, f As Frame)
        Dim ent = spec.ExecutableEntity
        If TypeOf ent Is ExecutableStringList Then
            Dim sqlText = String.Concat(DirectCast(ent, ExecutableStringList).Strings.Select(Function(x) Text(Eval(x, f))))
            For Each b In Parse(sqlText).Batches
                Dim inner As New Frame(Me, f.Sink)
                Try
                    ExecAll(b.Statements, inner)
                Finally
                    CurrentSession.Temps.AddRange(inner.Temps)
                End Try
            Next
            Return
        End If
        Dim pr = DirectCast(ent, ExecutableProcedureReference)
        ' EXEC @name, which SQL Server allows for a procedure named by a variable, is refused
        ' here.
        If pr.ProcedureReference.ProcedureReference Is Nothing Then Throw Unsupported("EXEC of a procedure named by a variable")
        Dim args = pr.Parameters.Select(Function(p) New RpcParam With {.Name = p.Variable?.Name, .IsOutput = p.IsOutput, .Value = If(TypeOf p.ParameterValue Is DefaultLiteral, Nothing, Eval(p.ParameterValue, f))}).ToList()
        Dim status = CallProc(pr.ProcedureReference.ProcedureReference.Name.BaseIdentifier.Value, args, f.Sink)
        For i = 0 To args.Count - 1
            If args(i).IsOutput AndAlso TypeOf pr.Parameters(i).ParameterValue Is VariableReference Then Assign(DirectCast(pr.Parameters(i).ParameterValue, VariableReference).Name, args(i).Value, f)
        Next
        If spec.Variable IsNot Nothing Then Assign(spec.Variable.Name, status, f)
    End Sub

    ' A procedure (or sp_executesql) with its arguments by name or position; output arguments get their values back.
    Public Function CallProc(name As String, args As List(Of RpcParam), sink As Sink) As Integer
        Dim body As ProcedureStatementBody
        If name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) OrElse name.EndsWith(".sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            Dim sqlText = "CREATE PROCEDURE sp_executesql " & If(args.Count > 1, Text(args(1).Value), "") & vbLf & "AS" & vbLf & Text(args(0).Value)
            If Not _executeSql.TryGetValue(sqlText, body) Then
                body = DirectCast(Parse(sqlText).Batches(0).Statements(0), ProcedureStatementBody)
                _executeSql(sqlText) = body
            End If
            args = args.Skip(2).ToList()
        Else
            Dim m As TSqlStatement = Nothing
            Modules.TryGetValue(name.Split("."c).Last().Trim("["c, "]"c), m)
            body = TryCast(m, ProcedureStatementBody)
            If body Is Nothing Then Throw New SqlError(2812, "Could not find stored procedure '" & name & "'.")
        End If
        Dim f As New Frame(Me, sink) With {.ProcName = name}
        Dim noCount = CurrentSession.NoCount
        Dim ps = body.Parameters
        For Each a In args.Where(Function(x) Not String.IsNullOrEmpty(x.Name))
            If Not ps.Any(Function(p) p.VariableName.Value.Equals(a.Name, StringComparison.OrdinalIgnoreCase)) Then Throw New SqlError(8145, a.Name & " is not a parameter for procedure " & name & ".")
        Next
        If args.Count > ps.Count Then Throw New SqlError(8144, "Procedure or function " & name & " has too many arguments specified.")
        Dim bound As New Dictionary(Of RpcParam, String)
        For i = 0 To ps.Count - 1
            Dim pn = ps(i).VariableName.Value
            Dim a = args.FirstOrDefault(Function(x) pn.Equals(x.Name, StringComparison.OrdinalIgnoreCase))
            If a Is Nothing AndAlso i < args.Count AndAlso String.IsNullOrEmpty(args(i).Name) Then a = args(i)
            Dim t = Canon(ps(i).DataType)
            Dim v As Object
            If a IsNot Nothing AndAlso a.Value IsNot Nothing Then
                v = a.Value : bound(a) = pn
            ElseIf ps(i).Value IsNot Nothing Then
                v = Eval(ps(i).Value, f)
                If a IsNot Nothing Then bound(a) = pn
            ElseIf a IsNot Nothing AndAlso a.IsOutput OrElse ps(i).Modifier = ParameterModifier.Output AndAlso a IsNot Nothing Then
                v = DBNull.Value : bound(a) = pn
            Else
                Throw New SqlError(201, "Procedure or function '" & name & "' expects parameter '" & pn & "', which was not supplied.")
            End If
            f.Vars(pn) = New Variable With {.Type = t, .Value = ToType(v, t)}
        Next
        Try
            ExecAll(body.StatementList.Statements, f)
        Finally
            DropTemps(f)
            CurrentSession.NoCount = noCount
        End Try
        For Each kv In bound
            If kv.Key.IsOutput Then kv.Key.Value = f.Vars(kv.Value).Value
        Next
        Return If(f.ReturnValue Is Nothing OrElse f.ReturnValue Is DBNull.Value, 0, CInt(f.ReturnValue))
    End Function

    Private Function FunctionFrame(name As String, args As IList(Of Object), ByRef body As FunctionStatementBody) As Frame
        Dim m As TSqlStatement = Nothing
        Modules.TryGetValue(name, m)
        body = TryCast(m, FunctionStatementBody)
        ' Missing arguments become NULL and extra ones are ignored. SQL Server requires every
        ' function parameter to be given, writing DEFAULT for those that have a default.
        If body Is Nothing Then Throw New SqlError(4121, "Cannot find either column ""dbo"" or the user-defined function or aggregate ""dbo." & name & """, or the name is ambiguous.")
        Dim f As New Frame(Me, New Sink()) With {.ProcName = name}
        For i = 0 To body.Parameters.Count - 1
            Dim t = Canon(body.Parameters(i).DataType)
            f.Vars(body.Parameters(i).VariableName.Value) = New Variable With {.Type = t, .Value = ToType(If(i < args.Count, args(i), DBNull.Value), t)}
        Next
        Return f
    End Function

    ' A scalar function, called from SQLite through tsql('UDF', name, args...).
    Public Function CallFunction(name As String, args As IList(Of Object)) As Object
        Dim body As FunctionStatementBody = Nothing
        Dim f = FunctionFrame(name, args, body)
        Try
            ExecAll(body.StatementList.Statements, f)
        Finally
            DropTemps(f)
        End Try
        Return ToDb(ToType(f.ReturnValue, Canon(DirectCast(body.ReturnType, ScalarFunctionReturnType).DataType)))
    End Function

    ' A multi-statement table-valued function: runs it and returns the table that holds its rows.
    Public Function CallTableFunction(name As String, args As IList(Of Object), body As FunctionStatementBody) As String
        Dim f = FunctionFrame(name, args, body)
        Dim rt = DirectCast(body.ReturnType, TableValuedFunctionReturnType).DeclareTableVariableBody
        Dim table = CreateTable(rt.VariableName.Value & "~" & f.Id, rt.Definition, True, f)
        f.Temps.Remove(table)
        f.Vars(rt.VariableName.Value) = New Variable With {.Table = table}
        Try
            ExecAll(body.StatementList.Statements, f)
        Finally
            DropTemps(f)
        End Try
        Return table
    End Function

    Private Sub DropTemps(f As Frame)
        For Each t In f.Temps
            Run("DROP TABLE IF EXISTS temp." & Q(t))
            CurrentSession.Temps.Remove(t)
        Next
    End Sub

    ' Cursors: the query runs at OPEN and FETCH NEXT walks its rows.
    Private Sub ExecCursor(st As TSqlStatement, f As Frame)
        Dim o As Object = st
        Dim s = CurrentSession
        Select Case st.GetType().Name
            Case "DeclareCursorStatement" : s.Cursors(o.Name.Value) = New Cursor With {.Definition = o.CursorDefinition.Select}
            Case "OpenCursorStatement"
                Dim c = s.Cursors(o.Cursor.Name.Value)
                Dim tr As New Translator(Me, f)
                ' Rows are read once at OPEN, so later changes to the tables are never seen and
                ' FETCH never reports -2. This behaves like a STATIC cursor, whatever type the
                ' DECLARE asked for.
                c.Rows = Query(tr.SelectSql(c.Definition), tr)
                c.Position = -1
            Case "FetchCursorStatement"
                Dim c = s.Cursors(o.Cursor.Name.Value)
                ' Only FETCH NEXT is supported. SQL Server also allows PRIOR, FIRST, LAST,
                ' ABSOLUTE and RELATIVE on scrollable cursors.
                If o.FetchType IsNot Nothing AndAlso o.FetchType.Orientation <> FetchOrientation.Next AndAlso o.FetchType.Orientation <> FetchOrientation.None Then Throw Unsupported("FETCH " & o.FetchType.Orientation.ToString().ToUpper())
                c.Position += 1
                s.FetchStatus = If(c.Position < c.Rows.Rows.Count, 0, -1)
                If s.FetchStatus = 0 Then
                    For i = 0 To o.IntoVariables.Count - 1
                        Assign(o.IntoVariables(i).Name, ToType(c.Rows.Rows(c.Position)(i), c.Rows.Columns(i).Type), f)
                    Next
                End If
            ' CLOSE keeps the rows and the position, so a later FETCH still walks on. SQL Server
            ' raises "Cursor is not open" for a FETCH on a closed cursor.
            Case "CloseCursorStatement"
            Case Else : s.Cursors.Remove(o.Cursor.Name.Value)
        End Select
    End Sub

    ' ---- expressions and SQLite ----

    Public Sub Assign(name As String, v As Object, f As Frame)
        Dim var As Variable = Nothing
        If Not f.Vars.TryGetValue(name, var) Then Throw New SqlError(137, "Must declare the scalar variable """ & name & """.")
        var.Value = ToType(v, var.Type)
    End Sub

    Public Function Eval(e As ScalarExpression, f As Frame) As Object
        If TypeOf e Is VariableReference AndAlso f.Vars.ContainsKey(DirectCast(e, VariableReference).Name) Then Return f.Vars(DirectCast(e, VariableReference).Name).Value
        If TypeOf e Is IntegerLiteral Then Return CLng(DirectCast(e, Literal).Value)
        If TypeOf e Is StringLiteral Then Return DirectCast(e, Literal).Value
        Dim tr As New Translator(Me, f)
        Dim sql = "SELECT " & tr.Expr(e)
        Dim t = tr.TypeOf(e)
        Try
            Dim rs = Query(sql, tr)
            Return If(t Is Nothing, rs.Rows(0)(0), ToType(rs.Rows(0)(0), t))
        Finally
            tr.DropTemps()
        End Try
    End Function

    Public Function Truth(b As BooleanExpression, f As Frame) As Boolean
        Dim tr As New Translator(Me, f)
        Dim sql = "SELECT CASE WHEN " & tr.Cond(b) & " THEN 1 ELSE 0 END"
        Try
            Return CLng(Query(sql, tr).Rows(0)(0)) = 1
        Finally
            tr.DropTemps()
        End Try
    End Function

    Public Function GlobalVar(name As String, f As Frame) As Object
        Dim s = CurrentSession
        Select Case name.ToUpperInvariant()
            Case "@@ROWCOUNT" : Return s.RowCount
            Case "@@IDENTITY" : Return s.Identity
            Case "@@ERROR" : Return s.ErrorNumber
            Case "@@TRANCOUNT" : Return s.TranCount
            Case "@@FETCH_STATUS" : Return s.FetchStatus
            Case "@@SPID" : Return s.Id
            Case "@@VERSION" : Return "SQL Server stand-in on SQLite"
            Case "@@SERVERNAME" : Return "SqlServer"
            ' This is fixed at 7, because SET DATEFIRST is ignored above. In SQL Server it follows
            ' the session's SET DATEFIRST.
            Case "@@DATEFIRST" : Return 7
            Case Else : Throw Unsupported(name)
        End Select
    End Function

    Public Function Run(sql As String, Optional tr As Translator = Nothing) As Integer
        Using cmd = Command(sql, tr)
            Try
                Return cmd.ExecuteNonQuery()
            Catch ex As SqliteException
                Throw MapError(ex)
            End Try
        End Using
    End Function

    Public Function Scalar(sql As String) As Object
        Using cmd = Command(sql, Nothing)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Function Command(sql As String, tr As Translator) As SqliteCommand
        Dim cmd As New SqliteCommand(sql, Db)
        If tr IsNot Nothing Then
            For Each kv In tr.Binds
                cmd.Parameters.Add(New SqliteParameter(kv.Key, kv.Value))
            Next
        End If
        Return cmd
    End Function

    ' Runs a query; each column's type comes from the translation, else the declared type, else the values.
    Public Function Query(sql As String, tr As Translator) As ResultSet
        Dim rs As New ResultSet()
        Using cmd = Command(sql, tr)
            Try
                Using r = cmd.ExecuteReader()
                    Dim decl As New List(Of String)
                    For i = 0 To r.FieldCount - 1
                        rs.Columns.Add(New Column With {.Name = r.GetName(i)})
                        decl.Add(FromDecl(r.GetDataTypeName(i)))
                    Next
                    While r.Read()
                        Dim row(r.FieldCount - 1) As Object
                        r.GetValues(row)
                        rs.Rows.Add(row)
                    End While
                    Dim named = tr IsNot Nothing AndAlso Not tr.Star AndAlso tr.Columns.Count = rs.Columns.Count
                    For i = 0 To rs.Columns.Count - 1
                        If named Then rs.Columns(i).Name = tr.Columns(i).Name : rs.Columns(i).Type = tr.Columns(i).Type
                        If rs.Columns(i).Type Is Nothing Then rs.Columns(i).Type = If(decl(i), Infer(rs.Rows, i))
                    Next
                End Using
            Catch ex As SqliteException
                Throw MapError(ex)
            End Try
        End Using
        Return rs
    End Function

    ' SQLite's messages in SQL Server's words, where there is one.
    Public Function MapError(ex As SqliteException) As SqlError
        If Pending IsNot Nothing Then
            Dim p = Pending : Pending = Nothing : Return p
        End If
        Dim m = ex.Message.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Last().Trim()
        m = Regex.Replace(m, "~\d+", "")
        Dim arg = m.Substring(m.IndexOf(":"c) + 1).Trim()
        If m.StartsWith("no such table") Then Return New SqlError(208, "Invalid object name '" & arg & "'.")
        If m.StartsWith("no such column") Then Return New SqlError(207, "Invalid column name '" & arg & "'.")
        If m.StartsWith("UNIQUE constraint failed") Then Return New SqlError(2627, "Violation of PRIMARY KEY or UNIQUE KEY constraint. Cannot insert duplicate key in object 'dbo." & arg.Split("."c)(0) & "'.")
        If m.StartsWith("NOT NULL constraint failed") Then Return New SqlError(515, "Cannot insert the value NULL into column '" & arg.Split("."c).Last() & "', table 'App.dbo." & arg.Split("."c)(0) & "'; column does not allow nulls. INSERT fails.")
        If m.Contains("already exists") Then Return New SqlError(2714, "There is already an object named '" & m.Split(" "c)(1) & "' in the database.")
        Return New SqlError(50000, m)
    End Function

    Public Shared Function Q(name As String) As String
        Return "`" & name.Replace("`", "``") & "`"
    End Function

    ' RAISERROR's message with %s, %d and %i filled in.
    Private Shared Function Printf(msg As String, args As List(Of Object)) As String
        Dim i = 0
        Return Regex.Replace(msg, "%[-+ 0#]*\d*(\.\d+)?(l|h)?[sdiuxXo%]", Function(m)
                                                                                                  If m.Value = "%%" Then Return "%"
                                                                                                  i += 1
                                                                                                  ' Flags, width and precision are matched but not
                                                                                                  ' applied, and %x or %o print the value as Text
                                                                                                  ' gives it. SQL Server would pad the value and show
                                                                                                  ' it in hexadecimal or octal.
                                                                                                  Return If(i <= args.Count, Text(args(i - 1)), "(null)")
                                                                                              End Function)
    End Function

    Public Function NewFrameId() As Integer
        _frames += 1
        Return _frames
    End Function
End Class

Friend Enum Flow
    Normal
    Break
    [Continue]
    [Return]
End Enum

' What one client connection keeps between requests.
Friend Class Session
    Public Id As Integer
    Public NoCount As Boolean
    Public Dmy As Boolean
    Public RowCount As Long
    Public Identity As Object = DBNull.Value
    Public TranCount As Integer
    Public ErrorNumber As Integer
    Public FetchStatus As Integer = -1
    Public Temps As New List(Of String)
    Public Cursors As New Dictionary(Of String, Cursor)(StringComparer.OrdinalIgnoreCase)

    ' A pooled connection taken again starts afresh.
    Public Sub Reset()
        NoCount = False : Dmy = False : Temps.Clear() : Cursors.Clear() : TranCount = 0
    End Sub
End Class

Friend Class Cursor
    Public Definition As SelectStatement
    Public Rows As ResultSet
    Public Position As Integer
End Class

' The variables of a batch, procedure or function call, and where its results go.
Friend Class Frame
    Public ReadOnly Vars As New Dictionary(Of String, Variable)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Temps As New List(Of String)
    Public ReadOnly Id As Integer
    Public Sink As Sink
    Public ProcName As String
    Public ReturnValue As Object
    Public ErrorInfo As SqlError

    Public Sub New(e As Engine, sink As Sink)
        Me.Sink = sink
        Id = e.NewFrameId()
    End Sub
End Class

Friend Class Variable
    Public Type As String
    Public Value As Object = DBNull.Value
    Public Table As String
End Class

Friend Class Column
    Public Name As String
    Public Type As String
    Friend Tds As Byte
    Friend Len As Integer
    Friend Plp As Boolean
End Class

Friend Class ResultSet
    Public ReadOnly Columns As New List(Of Column)
    Public ReadOnly Rows As New List(Of Object())
End Class

' Where results, row counts and messages go: the base keeps result sets (INSERT ... EXEC, functions).
Friend Class Sink
    Public ReadOnly Results As New List(Of ResultSet)
    Public Overridable Sub Result(rs As ResultSet)
        Results.Add(rs)
    End Sub
    Public Overridable Sub Count(n As Long)
    End Sub
    Public Overridable Sub Message(e As SqlError, info As Boolean)
    End Sub
End Class

Friend Class ConsoleSink
    Inherits Sink
    Public Name As String
    Public Overrides Sub Message(e As SqlError, info As Boolean)
        Console.WriteLine(Name & If(info, ": ", ", line " & e.LineNumber & ": error " & e.Number & ": ") & e.Message)
    End Sub
End Class

Friend Class SqlError
    Inherits Exception
    Public Number As Integer
    Public Severity As Integer = 16
    Public State As Integer = 1
    Public LineNumber As Integer
    Public Procedure As String

    Public Sub New(number As Integer, message As String)
        MyBase.New(message)
        Me.Number = number
    End Sub

    Public Sub New(message As String)
        Me.New(50000, message)
    End Sub
End Class
