' Stand-in for SQL Server: translates a T-SQL query or DML statement (its ScriptDom tree) into one SQLite statement.
' Variables become SQLite parameters; T-SQL functions that SQLite lacks go through tsql(...) (Functions.vb).

Friend Class Translator
    Private ReadOnly E As Engine
    Private ReadOnly F As Frame
    Public ReadOnly Binds As New Dictionary(Of String, Object)
    Private ReadOnly _vars As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    ' Tables in reach (al → SQLite table), innermost query last; CTE names; inline function parameters.
    Private ReadOnly _scopes As New List(Of Dictionary(Of String, String))
    Private ReadOnly _ctes As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Private _subst As Dictionary(Of String, String)
    ' Column types of derived tables and CTEs (by their key in the scopes), and of the select list translated last.
    Private ReadOnly _derived As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
    Private _lastTypes As Dictionary(Of String, String)
    Private _temps As New List(Of String)
    Private _output As String
    ' The top-level select list: names and types, unless it has a *; the variables of SELECT @v = ...
    Public ReadOnly Columns As New List(Of Column)
    Public Star As Boolean
    Public ReadOnly SetVars As New List(Of String)
    Public Output As Boolean
    Public OutputInto As String
    Public OutputIntoColumns As List(Of String)
    Public TargetTable As String

    Public Sub New(engine As Engine, frame As Frame)
        E = engine : F = frame
    End Sub

    Private Shared Function Q(s As String) As String
        Return Engine.Q(s)
    End Function

    Public Sub DropTemps()
        For Each t In _temps
            E.Run("DROP TABLE IF EXISTS temp." & Q(t))
        Next
        _temps.Clear()
    End Sub

    Private Function Bind(v As Object) As String
        Dim p = "@p" & (Binds.Count + 1)
        Binds(p) = ToDb(v)
        Return p
    End Function

    ' ---- queries ----

    Public Function SelectSql(s As SelectStatement, Optional top As Boolean = True) As String
        Dim w = ""
        If s.WithCtesAndXmlNamespaces IsNot Nothing Then
            w = "WITH RECURSIVE " & String.Join(", ", s.WithCtesAndXmlNamespaces.CommonTableExpressions.Select(Function(c)
                                                                                                                  _ctes.Add(c.ExpressionName.Value)
                                                                                                                  Dim sql = Q(c.ExpressionName.Value) & If(c.Columns.Count > 0, "(" & String.Join(", ", c.Columns.Select(Function(x) Q(x.Value))) & ")", "") & " AS (" & Query(c.QueryExpression, False) & ")"
                                                                                                                  If c.Columns.Count = 0 Then _derived("~" & c.ExpressionName.Value) = _lastTypes
                                                                                                                  Return sql
                                                                                                              End Function)) & " "
        End If
        If s.ComputeClauses.Count > 0 Then Throw Engine.Unsupported("COMPUTE")
        Return w & Query(s.QueryExpression, top)
    End Function

    Public Function Query(q As QueryExpression, top As Boolean) As String
        Dim sql As String
        If TypeOf q Is QuerySpecification Then Return Spec(DirectCast(q, QuerySpecification), top)
        If q.ForClause IsNot Nothing Then Throw Engine.Unsupported("FOR XML/JSON")
        If TypeOf q Is QueryParenthesisExpression Then
            sql = Member(DirectCast(q, QueryParenthesisExpression).QueryExpression, top)
        Else
            Dim b = DirectCast(q, BinaryQueryExpression)
            Dim op = Choose(b.BinaryQueryExpressionType + 1, " UNION ", " EXCEPT ", " INTERSECT ")
            sql = Member(b.FirstQueryExpression, top) & op & If(b.All, "ALL ", "") & Member(b.SecondQueryExpression, False)
        End If
        Return sql & OrderBy(q.OrderByClause) & Offset(q.OffsetClause)
    End Function

    ' A member of UNION: SQLite takes no parentheses, ORDER BY or LIMIT there, so such a member becomes a subquery.
    Private Function Member(q As QueryExpression, top As Boolean) As String
        Dim s = TryCast(q, QuerySpecification)
        If s IsNot Nothing AndAlso s.OrderByClause Is Nothing AndAlso s.TopRowFilter Is Nothing AndAlso s.OffsetClause Is Nothing Then Return Spec(s, top)
        If TypeOf q Is BinaryQueryExpression AndAlso q.OrderByClause Is Nothing Then Return Query(q, top)
        Return "SELECT * FROM (" & Query(q, top) & ")"
    End Function

    Private Function OrderBy(o As OrderByClause) As String
        If o Is Nothing Then Return ""
        Return " ORDER BY " & String.Join(", ", o.OrderByElements.Select(Function(x) Expr(x.Expression) & If(x.SortOrder = SortOrder.Descending, " DESC", "")))
    End Function

    Private Function Offset(o As OffsetClause) As String
        If o Is Nothing Then Return ""
        Return " LIMIT " & If(o.FetchExpression Is Nothing, "-1", Expr(o.FetchExpression)) & " OFFSET " & Expr(o.OffsetExpression)
    End Function

    Private Function Spec(q As QuerySpecification, top As Boolean) As String
        _scopes.Add(New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase))
        Try
            If q.ForClause IsNot Nothing Then Throw Engine.Unsupported("FOR XML/JSON")
            Dim from = If(q.FromClause Is Nothing, "", " FROM " & String.Join(", ", q.FromClause.TableReferences.Select(AddressOf TableRef)))
            Dim sb As New StringBuilder("SELECT ")
            If q.UniqueRowFilter = UniqueRowFilter.Distinct Then sb.Append("DISTINCT ")
            sb.Append(Elements(q.SelectElements, top))
            sb.Append(from)
            If q.WhereClause IsNot Nothing Then sb.Append(Where(q.WhereClause))
            If q.GroupByClause IsNot Nothing Then
                If q.GroupByClause.All OrElse q.GroupByClause.GroupByOption <> GroupByOption.None Then Throw Engine.Unsupported("GROUP BY ALL, ROLLUP and CUBE")
                sb.Append(" GROUP BY " & String.Join(", ", q.GroupByClause.GroupingSpecifications.Select(Function(g)
                                                                                                           If Not TypeOf g Is ExpressionGroupingSpecification Then Throw Engine.Unsupported("GROUPING SETS, ROLLUP and CUBE")
                                                                                                           Return Expr(DirectCast(g, ExpressionGroupingSpecification).Expression)
                                                                                                       End Function)))
            End If
            If q.HavingClause IsNot Nothing Then sb.Append(" HAVING " & Cond(q.HavingClause.SearchCondition))
            sb.Append(OrderBy(q.OrderByClause))
            If q.TopRowFilter IsNot Nothing Then
                Dim t = q.TopRowFilter
                If t.Percent Then
                    ' Only TOP 100 PERCENT is taken, and it then adds no limit; any other
                    ' percentage is rejected, though SQL Server would serve it.
                    If Not (TypeOf t.Expression Is IntegerLiteral OrElse TypeOf t.Expression Is ParenthesisExpression) OrElse CStr(E.Eval(t.Expression, F)) <> "100" Then Throw Engine.Unsupported("TOP ... PERCENT")
                Else
                    ' WITH TIES is not looked at, so TOP n WITH TIES returns exactly n rows here,
                    ' while SQL Server also returns the rows tied with the last one.
                    sb.Append(" LIMIT " & Expr(t.Expression))
                End If
            End If
            sb.Append(Offset(q.OffsetClause))
            Return sb.ToString()
        Finally
            _scopes.RemoveAt(_scopes.Count - 1)
        End Try
    End Function

    Private Function Where(w As WhereClause) As String
        If w.Cursor IsNot Nothing Then Throw Engine.Unsupported("WHERE CURRENT OF")
        Return " WHERE " & Cond(w.SearchCondition)
    End Function

    Private Function Elements(list As IList(Of SelectElement), top As Boolean) As String
        Dim parts As New List(Of String)
        Dim types As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        _lastTypes = types
        For Each el In list
            If TypeOf el Is SelectStarExpression Then
                Dim s = DirectCast(el, SelectStarExpression)
                If top Then Star = True
                parts.Add(If(s.Qualifier Is Nothing, "*", Q(s.Qualifier.Identifiers.Last().Value) & ".*"))
                For Each kv In _scopes.Last().Where(Function(x) s.Qualifier Is Nothing OrElse x.Key.Equals(s.Qualifier.Identifiers.Last().Value, StringComparison.OrdinalIgnoreCase))
                    Dim d As Dictionary(Of String, String) = Nothing
                    If Not _derived.TryGetValue(kv.Value, d) Then d = If(kv.Value.StartsWith("~"), Nothing, E.ColumnTypes(kv.Value))
                    If d IsNot Nothing Then
                        For Each c In d : types(c.Key) = c.Value : Next
                    End If
                Next
            ElseIf TypeOf el Is SelectSetVariable Then
                Dim s = DirectCast(el, SelectSetVariable)
                If s.AssignmentKind <> AssignmentKind.Equals Then Throw Engine.Unsupported("SELECT @variable " & s.AssignmentKind.ToString())
                If top Then SetVars.Add(s.Variable.Name) : Columns.Add(New Column With {.Name = s.Variable.Name, .Type = F.Vars(s.Variable.Name).Type})
                parts.Add(Expr(s.Expression))
            Else
                Dim s = DirectCast(el, SelectScalarExpression)
                Dim name = s.ColumnName?.Value
                If name Is Nothing AndAlso TypeOf s.Expression Is ColumnReferenceExpression Then
                    Dim c = DirectCast(s.Expression, ColumnReferenceExpression)
                    If c.MultiPartIdentifier IsNot Nothing Then name = c.MultiPartIdentifier.Identifiers.Last().Value
                End If
                If top Then Columns.Add(New Column With {.Name = If(name, ""), .Type = [TypeOf](s.Expression)})
                If name IsNot Nothing Then types(name) = [TypeOf](s.Expression)
                parts.Add(Expr(s.Expression) & If(name Is Nothing, "", " AS " & Q(name)))
            End If
        Next
        Return String.Join(", ", parts)
    End Function

    ' ---- FROM ----

    Private Sub Register(al As String, table As String)
        If _scopes.Count > 0 Then _scopes.Last()(al) = table
    End Sub

    Public Function TableRef(t As TableReference) As String
        Select Case True
            Case TypeOf t Is NamedTableReference
                Dim n = DirectCast(t, NamedTableReference)
                Dim b = n.SchemaObject.BaseIdentifier.Value
                Dim al = If(n.Alias?.Value, If(b.StartsWith("#"), b, Nothing))
                Dim name = If(_ctes.Contains(b), b, E.TableName(n.SchemaObject, F))
                If _ctes.Contains(b) Then
                    Register(If(al, b), "~" & b)
                    Return Q(name) & If(al Is Nothing, "", " AS " & Q(al))
                End If
                Register(If(al, b), name)
                Return Q(name) & If(al Is Nothing, "", " AS " & Q(al))
            Case TypeOf t Is QualifiedJoin
                Dim j = DirectCast(t, QualifiedJoin)
                Dim kind = Choose(j.QualifiedJoinType + 1, " INNER JOIN ", " LEFT JOIN ", " RIGHT JOIN ", " FULL JOIN ")
                Return TableRef(j.FirstTableReference) & kind & TableRef(j.SecondTableReference) & " ON " & Cond(j.SearchCondition)
            Case TypeOf t Is UnqualifiedJoin
                Dim j = DirectCast(t, UnqualifiedJoin)
                ' CROSS APPLY and OUTER APPLY are rejected, though SQL Server serves them.
                If j.UnqualifiedJoinType <> UnqualifiedJoinType.CrossJoin Then Throw Engine.Unsupported(If(j.UnqualifiedJoinType = UnqualifiedJoinType.CrossApply, "CROSS APPLY", "OUTER APPLY"))
                Return TableRef(j.FirstTableReference) & " CROSS JOIN " & TableRef(j.SecondTableReference)
            Case TypeOf t Is JoinParenthesisTableReference
                Return "(" & TableRef(DirectCast(t, JoinParenthesisTableReference).Join) & ")"
            Case TypeOf t Is QueryDerivedTable
                Dim d = DirectCast(t, QueryDerivedTable)
                If d.Columns.Count > 0 Then Throw Engine.Unsupported("column names after a derived table's al")
                Dim sql = "(" & Query(d.QueryExpression, False) & ") AS " & Q(d.Alias.Value)
                _derived("~~" & d.Alias.Value) = _lastTypes
                Register(d.Alias.Value, "~~" & d.Alias.Value)
                Return sql
            Case TypeOf t Is VariableTableReference
                Dim v = DirectCast(t, VariableTableReference)
                Dim var As Variable = Nothing
                If Not F.Vars.TryGetValue(v.Variable.Name, var) OrElse var.Table Is Nothing Then Throw New SqlError(1087, "Must declare the table variable """ & v.Variable.Name & """.")
                Dim al = If(v.Alias?.Value, v.Variable.Name)
                Register(al, var.Table)
                Return Q(var.Table) & " AS " & Q(al)
            Case TypeOf t Is InlineDerivedTable
                Dim d = DirectCast(t, InlineDerivedTable)
                Return "(" & String.Join(" UNION ALL ", d.RowValues.Select(Function(r) "SELECT " & String.Join(", ", r.ColumnValues.Select(Function(v, i) Expr(v) & " AS " & Q(d.Columns(i).Value))))) & ") AS " & Q(d.Alias.Value)
            Case TypeOf t Is SchemaObjectFunctionTableReference
                Return FunctionTable(DirectCast(t, SchemaObjectFunctionTableReference))
        End Select
        Throw Engine.Unsupported(t.GetType().Name.Replace("TableReference", "") & " in FROM")
    End Function

    ' A table-valued function: an inline one becomes a subquery with its parameters in place, another one runs first.
    Private Function FunctionTable(t As SchemaObjectFunctionTableReference) As String
        Dim name = t.SchemaObject.BaseIdentifier.Value
        Dim m As TSqlStatement = Nothing
        E.Modules.TryGetValue(name, m)
        Dim body = TryCast(m, FunctionStatementBody)
        If body Is Nothing OrElse TypeOf body.ReturnType Is ScalarFunctionReturnType Then Throw New SqlError(208, "Invalid object name '" & name & "'.")
        Dim al = If(t.Alias?.Value, name)
        If TypeOf body.ReturnType Is SelectFunctionReturnType Then
            Dim args = t.Parameters.Select(Function(p) "(" & Expr(p) & ")").ToList()
            Dim saved = _subst, savedScopes = _scopes.ToList()
            _subst = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For i = 0 To body.Parameters.Count - 1
                _subst(body.Parameters(i).VariableName.Value) = If(i < args.Count, args(i), "NULL")
            Next
            _scopes.Clear()
            Try
                Return "(" & SelectSql(DirectCast(body.ReturnType, SelectFunctionReturnType).SelectStatement, False) & ") AS " & Q(al)
            Finally
                _subst = saved : _scopes.AddRange(savedScopes)
            End Try
        End If
        Dim table = E.CallTableFunction(name, t.Parameters.Select(Function(p) E.Eval(p, F)).ToList(), body)
        _temps.Add(table)
        Register(al, table)
        Return Q(table) & " AS " & Q(al)
    End Function

    ' ---- DML ----

    Public Function Target(t As TableReference) As String
        If TypeOf t Is VariableTableReference Then
            Dim var As Variable = Nothing
            Dim n = DirectCast(t, VariableTableReference).Variable.Name
            If Not F.Vars.TryGetValue(n, var) OrElse var.Table Is Nothing Then Throw New SqlError(1087, "Must declare the table variable """ & n & """.")
            Return var.Table
        End If
        If TypeOf t Is NamedTableReference Then Return E.TableName(DirectCast(t, NamedTableReference).SchemaObject, F)
        Throw Engine.Unsupported(t.GetType().Name & " as the target of INSERT, UPDATE or DELETE")
    End Function

    ' The table reference in FROM that an UPDATE or DELETE names as its target (by alias or name).
    Private Function FindTarget(refs As IEnumerable(Of TableReference), name As String) As NamedTableReference
        For Each t In refs
            Dim r As NamedTableReference = Nothing
            If TypeOf t Is NamedTableReference Then
                r = DirectCast(t, NamedTableReference)
                If Not name.Equals(If(r.Alias?.Value, r.SchemaObject.BaseIdentifier.Value), StringComparison.OrdinalIgnoreCase) Then r = Nothing
            ElseIf TypeOf t Is JoinTableReference Then
                r = FindTarget({DirectCast(t, JoinTableReference).FirstTableReference, DirectCast(t, JoinTableReference).SecondTableReference}, name)
            ElseIf TypeOf t Is JoinParenthesisTableReference Then
                r = FindTarget({DirectCast(t, JoinParenthesisTableReference).Join}, name)
            End If
            If r IsNot Nothing Then Return r
        Next
        Return Nothing
    End Function

    ' UPDATE and DELETE: the target (its SQLite table) and, when FROM holds it, the name it has there.
    Private Function DmlTarget(t As TableReference, from As FromClause, ByRef al As String) As String
        al = Nothing
        Dim n = TryCast(t, NamedTableReference)
        Dim found = If(from Is Nothing OrElse n Is Nothing, Nothing, FindTarget(from.TableReferences, n.SchemaObject.BaseIdentifier.Value))
        If found Is Nothing Then Return Target(t)
        Dim b = found.SchemaObject.BaseIdentifier.Value
        al = If(found.Alias?.Value, If(b.StartsWith("#"), b, E.TableName(found.SchemaObject, F)))
        Return E.TableName(found.SchemaObject, F)
    End Function

    Public Function DmlSql(st As DataModificationStatement) As String
        _scopes.Add(New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase))
        Dim sql As String
        If TypeOf st Is InsertStatement Then
            sql = Insert(DirectCast(st, InsertStatement).InsertSpecification)
        ElseIf TypeOf st Is UpdateStatement Then
            sql = Update(DirectCast(st, UpdateStatement).UpdateSpecification)
        Else
            sql = Delete(DirectCast(st, DeleteStatement).DeleteSpecification)
        End If
        If st.WithCtesAndXmlNamespaces IsNot Nothing Then Throw Engine.Unsupported("WITH before INSERT, UPDATE or DELETE")
        Return sql
    End Function

    Private Function Returning(o As OutputClause, into As OutputIntoClause, kind As String) As String
        If into IsNot Nothing Then
            OutputInto = Target(into.IntoTable)
            OutputIntoColumns = If(into.IntoTableColumns.Count > 0, into.IntoTableColumns.Select(Function(c) c.MultiPartIdentifier.Identifiers.Last().Value).ToList(), Nothing)
            o = New OutputClause()
            For Each c In into.SelectColumns : o.SelectColumns.Add(c) : Next
        End If
        If o Is Nothing Then Return ""
        Output = True
        _output = kind
        Try
            Return " RETURNING " & Elements(o.SelectColumns, True)
        Finally
            _output = Nothing
        End Try
    End Function

    Private Function Insert(s As InsertSpecification) As String
        TargetTable = Target(s.Target)
        Register(TargetTable, TargetTable)
        Dim cols = s.Columns.Select(Function(c) Q(c.MultiPartIdentifier.Identifiers.Last().Value)).ToList()
        Dim ident As String = Nothing
        If cols.Count = 0 AndAlso E.Identities.TryGetValue(TargetTable, ident) Then cols = E.ColumnTypes(TargetTable).Keys.Where(Function(k) Not k.Equals(ident, StringComparison.OrdinalIgnoreCase)).Select(AddressOf Q).ToList()
        Dim sql = "INSERT INTO " & Q(TargetTable) & If(cols.Count > 0, " (" & String.Join(", ", cols) & ")", "")
        Dim src = s.InsertSource
        _scopes.Add(New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase))
        If TypeOf src Is ValuesInsertSource Then
            Dim v = DirectCast(src, ValuesInsertSource)
            sql &= If(v.IsDefaultValues, " DEFAULT VALUES", " VALUES " & String.Join(", ", v.RowValues.Select(Function(r) "(" & String.Join(", ", r.ColumnValues.Select(AddressOf Expr)) & ")")))
        Else
            sql &= " " & Query(DirectCast(src, SelectInsertSource).Select, False)
        End If
        _scopes.RemoveAt(_scopes.Count - 1)
        Return sql & Returning(s.OutputClause, s.OutputIntoClause, "inserted")
    End Function

    Private Function SetList(s As UpdateSpecification, value As Func(Of ScalarExpression, Integer, String)) As String
        Return String.Join(", ", s.SetClauses.Select(Function(c, i)
                                                         Dim a = TryCast(c, AssignmentSetClause)
                                                         If a Is Nothing OrElse a.Variable IsNot Nothing OrElse a.Column Is Nothing Then Throw Engine.Unsupported("this SET form in UPDATE")
                                                         Dim col = Q(a.Column.MultiPartIdentifier.Identifiers.Last().Value)
                                                         Dim v = a.NewValue
                                                         If a.AssignmentKind <> AssignmentKind.Equals Then
                                                             Dim k = a.AssignmentKind.ToString().Replace("Equals", "").Replace("Mod", "Modulo")
                                                             v = New BinaryExpression With {.FirstExpression = a.Column, .SecondExpression = a.NewValue, .BinaryExpressionType = CType([Enum].Parse(GetType(BinaryExpressionType), k), BinaryExpressionType)}
                                                         End If
                                                         Return col & " = " & value(v, i)
                                                     End Function))
    End Function

    Private Function Update(s As UpdateSpecification) As String
        Dim al As String = Nothing
        TargetTable = DmlTarget(s.Target, s.FromClause, al)
        If s.TopRowFilter IsNot Nothing Then Throw Engine.Unsupported("UPDATE TOP")
        If al Is Nothing Then
            Register(If(TypeOf s.Target Is NamedTableReference, DirectCast(s.Target, NamedTableReference).SchemaObject.BaseIdentifier.Value, TargetTable), TargetTable)
            Dim from = If(s.FromClause Is Nothing, "", " FROM " & String.Join(", ", s.FromClause.TableReferences.Select(AddressOf TableRef)))
            Dim sets = SetList(s, Function(v, i) Expr(v))
            Return "UPDATE " & Q(TargetTable) & " SET " & sets & from & If(s.WhereClause Is Nothing, "", Where(s.WhereClause)) & Returning(s.OutputClause, s.OutputIntoClause, "inserted")
        End If
        ' The target is one of the joined tables: the new values are worked out in a subquery over the whole FROM.
        Dim f = " FROM " & String.Join(", ", s.FromClause.TableReferences.Select(AddressOf TableRef))
        Dim values As New List(Of String)
        Dim setSql = SetList(s, Function(v, i)
                                    values.Add(Expr(v) & " AS " & Q("s" & i))
                                    Return "__u." & Q("s" & i)
                                End Function)
        Dim sub_ = "SELECT " & Q(al) & ".rowid AS __r, " & String.Join(", ", values) & f & If(s.WhereClause Is Nothing, "", Where(s.WhereClause))
        _scopes.Last().Clear()
        Register(TargetTable, TargetTable)
        Return "UPDATE " & Q(TargetTable) & " SET " & setSql & " FROM (" & sub_ & ") AS __u WHERE " & Q(TargetTable) & ".rowid = __u.__r" & Returning(s.OutputClause, s.OutputIntoClause, "inserted")
    End Function

    Private Function Delete(s As DeleteSpecification) As String
        Dim al As String = Nothing
        TargetTable = DmlTarget(s.Target, s.FromClause, al)
        If s.TopRowFilter IsNot Nothing Then Throw Engine.Unsupported("DELETE TOP")
        Dim ret = Returning(s.OutputClause, s.OutputIntoClause, "deleted")
        Register(If(TypeOf s.Target Is NamedTableReference, DirectCast(s.Target, NamedTableReference).SchemaObject.BaseIdentifier.Value, TargetTable), TargetTable)
        If s.FromClause Is Nothing Then Return "DELETE FROM " & Q(TargetTable) & If(s.WhereClause Is Nothing, "", Where(s.WhereClause)) & ret
        Dim from = String.Join(", ", s.FromClause.TableReferences.Select(AddressOf TableRef))
        If al Is Nothing Then al = TargetTable : from = Q(TargetTable) & ", " & from
        Return "DELETE FROM " & Q(TargetTable) & " WHERE rowid IN (SELECT " & Q(al) & ".rowid FROM " & from & If(s.WhereClause Is Nothing, "", Where(s.WhereClause)) & ")" & ret
    End Function

    ' A column of CREATE TABLE or ALTER TABLE ADD; the identity column becomes SQLite's INTEGER PRIMARY KEY AUTOINCREMENT.
    Public Function ColumnDef(c As ColumnDefinition, ident As ColumnDefinition, adding As Boolean) As String
        Dim name = Q(c.ColumnIdentifier.Value)
        If c.ComputedColumnExpression IsNot Nothing Then Return name & " AS (" & Expr(c.ComputedColumnExpression) & ")"
        ' The identity column ignores its seed and increment, and SQLite numbers new rows from one
        ' above the largest value the table has used. SQL Server honours IDENTITY(seed,
        ' increment).
        If c Is ident Then Return name & " INTEGER PRIMARY KEY AUTOINCREMENT"
        Dim t = Canon(c.DataType)
        Dim sb As New StringBuilder(name & " " & Decl(t))
        ' NOCASE folds only ASCII letters, so text comparisons on these columns are case-sensitive
        ' outside A to Z, unlike SQL Server's usual case-insensitive collations.
        If t = "nvarchar" OrElse t = "uniqueidentifier" Then sb.Append(" COLLATE NOCASE")
        For Each k In c.Constraints
            ' When a column is added without a default, NOT NULL is dropped and the column allows
            ' nulls; SQL Server keeps NOT NULL and refuses the change if the table has rows.
            If TypeOf k Is NullableConstraintDefinition AndAlso Not DirectCast(k, NullableConstraintDefinition).Nullable AndAlso Not (adding AndAlso c.DefaultConstraint Is Nothing) Then sb.Append(" NOT NULL")
            ' UNIQUE and PRIMARY KEY are left out when a column is added, so they are not enforced
            ' there. A declared primary key also becomes UNIQUE when the table has an identity
            ' column, since that column takes SQLite's primary key, unlike SQL Server.
            If TypeOf k Is UniqueConstraintDefinition AndAlso Not adding Then sb.Append(If(DirectCast(k, UniqueConstraintDefinition).IsPrimaryKey AndAlso ident Is Nothing, " PRIMARY KEY", " UNIQUE"))
        Next
        If c.DefaultConstraint IsNot Nothing Then sb.Append(" DEFAULT (" & Expr(c.DefaultConstraint.Expression) & ")")
        Return sb.ToString()
    End Function

    ' ---- expressions ----

    Public Function Expr(x As ScalarExpression) As String
        Select Case True
            ' Numeric literals go to SQLite as written, where 1.5 is a floating-point REAL, so
            ' decimal arithmetic on them is inexact, unlike SQL Server's exact decimal.
            Case TypeOf x Is IntegerLiteral, TypeOf x Is NumericLiteral, TypeOf x Is RealLiteral
                Return DirectCast(x, Literal).Value
            Case TypeOf x Is MoneyLiteral
                Return DirectCast(x, Literal).Value.TrimStart("$"c)
            Case TypeOf x Is StringLiteral, TypeOf x Is IdentifierLiteral
                Return "'" & DirectCast(x, Literal).Value.Replace("'", "''") & "'"
            Case TypeOf x Is NullLiteral
                Return "NULL"
            Case TypeOf x Is BinaryLiteral
                Dim h = DirectCast(x, Literal).Value.Substring(2)
                Return "X'" & If(h.Length Mod 2 = 1, "0", "") & h & "'"
            Case TypeOf x Is VariableReference
                Return Var(DirectCast(x, VariableReference).Name)
            Case TypeOf x Is GlobalVariableExpression
                Return Bind(E.GlobalVar(DirectCast(x, GlobalVariableExpression).Name, F))
            Case TypeOf x Is ColumnReferenceExpression
                Return Col(DirectCast(x, ColumnReferenceExpression))
            Case TypeOf x Is ParenthesisExpression
                Return "(" & Expr(DirectCast(x, ParenthesisExpression).Expression) & ")"
            Case TypeOf x Is UnaryExpression
                Dim u = DirectCast(x, UnaryExpression)
                Return Choose(u.UnaryExpressionType + 1, "+", "-", "~") & Expr(u.Expression)
            Case TypeOf x Is BinaryExpression
                Return Binary(DirectCast(x, BinaryExpression))
            Case TypeOf x Is ScalarSubquery
                Return "(" & Query(DirectCast(x, ScalarSubquery).QueryExpression, False) & ")"
            Case TypeOf x Is SearchedCaseExpression
                Dim c = DirectCast(x, SearchedCaseExpression)
                Return "CASE" & String.Concat(c.WhenClauses.Select(Function(w) " WHEN " & Cond(w.WhenExpression) & " THEN " & Expr(w.ThenExpression))) & If(c.ElseExpression Is Nothing, "", " ELSE " & Expr(c.ElseExpression)) & " END"
            Case TypeOf x Is SimpleCaseExpression
                Dim c = DirectCast(x, SimpleCaseExpression)
                Return "CASE " & Expr(c.InputExpression) & String.Concat(c.WhenClauses.Select(Function(w) " WHEN " & Expr(w.WhenExpression) & " THEN " & Expr(w.ThenExpression))) & If(c.ElseExpression Is Nothing, "", " ELSE " & Expr(c.ElseExpression)) & " END"
            Case TypeOf x Is CoalesceExpression
                Return "coalesce(" & String.Join(", ", DirectCast(x, CoalesceExpression).Expressions.Select(AddressOf Expr)) & ")"
            Case TypeOf x Is NullIfExpression
                Dim n = DirectCast(x, NullIfExpression)
                Return "nullif(" & Expr(n.FirstExpression) & ", " & Expr(n.SecondExpression) & ")"
            Case TypeOf x Is IIfCall
                Dim c = DirectCast(x, IIfCall)
                Return "CASE WHEN " & Cond(c.Predicate) & " THEN " & Expr(c.ThenExpression) & " ELSE " & Expr(c.ElseExpression) & " END"
            Case TypeOf x Is CastCall
                Dim c = DirectCast(x, CastCall)
                Return Convert(c.DataType, c.Parameter, Nothing, False)
            Case TypeOf x Is TryCastCall
                Dim c = DirectCast(x, TryCastCall)
                Return Convert(c.DataType, c.Parameter, Nothing, True)
            Case TypeOf x Is ConvertCall
                Dim c = DirectCast(x, ConvertCall)
                Return Convert(c.DataType, c.Parameter, c.Style, False)
            Case TypeOf x Is TryConvertCall
                Dim c = DirectCast(x, TryConvertCall)
                Return Convert(c.DataType, c.Parameter, c.Style, True)
            Case TypeOf x Is LeftFunctionCall
                Dim p = DirectCast(x, LeftFunctionCall).Parameters
                Return "substr(" & Expr(p(0)) & ", 1, " & Expr(p(1)) & ")"
            Case TypeOf x Is RightFunctionCall
                Dim p = DirectCast(x, RightFunctionCall).Parameters
                Return "tsql('RIGHT', " & Expr(p(0)) & ", " & Expr(p(1)) & ")"
            Case TypeOf x Is ParameterlessCall
                Return If(DirectCast(x, ParameterlessCall).ParameterlessCallType = ParameterlessCallType.CurrentTimestamp, NowSql, "'sa'")
            Case TypeOf x Is FunctionCall
                Return FunctionSql(DirectCast(x, FunctionCall))
        End Select
        Throw Engine.Unsupported(x.GetType().Name.Replace("Expression", "") & " expressions")
    End Function

    Private Const NowSql As String = "strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime')"

    Private Function Var(name As String) As String
        If _subst IsNot Nothing Then
            If _subst.ContainsKey(name) Then Return _subst(name)
        End If
        Dim p As String = Nothing
        If _vars.TryGetValue(name, p) Then Return p
        Dim v As Variable = Nothing
        If Not F.Vars.TryGetValue(name, v) OrElse v.Table IsNot Nothing Then Throw New SqlError(137, "Must declare the scalar variable """ & name & """.")
        p = Bind(v.Value)
        _vars(name) = p
        Return p
    End Function

    Private Function Col(c As ColumnReferenceExpression) As String
        If c.ColumnType = ColumnType.Wildcard AndAlso c.MultiPartIdentifier Is Nothing Then Return "*"
        If c.ColumnType <> ColumnType.Regular AndAlso c.ColumnType <> ColumnType.Wildcard Then Throw Engine.Unsupported("$IDENTITY and $ROWGUID")
        Dim ids = c.MultiPartIdentifier.Identifiers
        Dim last = If(c.ColumnType = ColumnType.Wildcard, "*", Q(ids.Last().Value))
        If ids.Count = 1 OrElse (c.ColumnType = ColumnType.Wildcard AndAlso ids.Count = 0) Then Return last
        Dim qual = ids(ids.Count - 2).Value
        If _output IsNot Nothing AndAlso (qual.Equals("inserted", StringComparison.OrdinalIgnoreCase) OrElse qual.Equals("deleted", StringComparison.OrdinalIgnoreCase)) Then
            If Not qual.Equals(_output, StringComparison.OrdinalIgnoreCase) Then Throw Engine.Unsupported("OUTPUT " & qual.ToUpper() & " here")
            Return last
        End If
        Return Q(qual) & "." & last
    End Function

    Private Function Binary(b As BinaryExpression) As String
        Dim a = Expr(b.FirstExpression), c = Expr(b.SecondExpression)
        Dim ta = BaseType([TypeOf](b.FirstExpression)), tc = BaseType([TypeOf](b.SecondExpression))
        Select Case b.BinaryExpressionType
            Case BinaryExpressionType.Add
                ' Any + with a string operand concatenates, so 1 + '2' gives '12' here, while SQL
                ' Server converts the string to int and gives 3.
                If ta = "nvarchar" OrElse tc = "nvarchar" Then Return "(" & a & " || " & c & ")"
                If ta = "datetime" Then Return "tsql('DATEADD', 'day', " & c & ", " & a & ")"
                If tc = "datetime" Then Return "tsql('DATEADD', 'day', " & a & ", " & c & ")"
                If IsNumber(ta) AndAlso IsNumber(tc) Then Return "(" & a & " + " & c & ")"
                Return "tsql('ADD', " & a & ", " & c & ")"
            Case BinaryExpressionType.Subtract
                If ta = "datetime" AndAlso tc <> "datetime" Then Return "tsql('DATEADD', 'day', -(" & c & "), " & a & ")"
                ' Subtracting two datetimes gives a float count of days through julianday, while
                ' SQL Server gives a datetime.
                If ta = "datetime" Then Return "(julianday(" & a & ") - julianday(" & c & "))"
                Return "(" & a & " - " & c & ")"
            Case BinaryExpressionType.Multiply : Return "(" & a & " * " & c & ")"
            Case BinaryExpressionType.Divide : Return "(" & a & " / tsql('NZ', " & c & "))"
            Case BinaryExpressionType.Modulo : Return "(" & a & " % tsql('NZ', " & c & "))"
            Case BinaryExpressionType.BitwiseAnd : Return "(" & a & " & " & c & ")"
            Case BinaryExpressionType.BitwiseOr : Return "(" & a & " | " & c & ")"
            Case Else : Return "((" & a & " | " & c & ") - (" & a & " & " & c & "))"
        End Select
    End Function

    Private Function Convert(dt As DataTypeReference, p As ScalarExpression, style As ScalarExpression, isTry As Boolean) As String
        Dim t = Canon(dt)
        Dim len = -1
        Dim sd = TryCast(dt, SqlDataTypeReference)
        If t = "nvarchar" AndAlso sd IsNot Nothing AndAlso sd.Parameters.Count > 0 AndAlso Not TypeOf sd.Parameters(0) Is MaxLiteral Then len = CInt(sd.Parameters(0).Value)
        If t = "nvarchar" AndAlso len < 0 AndAlso sd IsNot Nothing AndAlso sd.Parameters.Count = 0 AndAlso {SqlDataTypeOption.Char, SqlDataTypeOption.NChar, SqlDataTypeOption.VarChar, SqlDataTypeOption.NVarChar}.Contains(sd.SqlDataTypeOption) Then len = 30
        If sd IsNot Nothing AndAlso sd.SqlDataTypeOption = SqlDataTypeOption.Date Then t = "date"
        Return "tsql('CONVERT', '" & If(isTry, "try ", "") & t & "', " & Expr(p) & ", " & If(style Is Nothing, "NULL", Expr(style)) & ", '" & [TypeOf](p) & "', " & len & ")"
    End Function

    Private Shared ReadOnly Direct As New HashSet(Of String) From {"UPPER", "LOWER", "ABS", "REPLACE", "LTRIM", "RTRIM", "TRIM", "MIN", "MAX", "SUM", "AVG", "COUNT", "SIGN", "ROW_NUMBER", "RANK", "DENSE_RANK", "NTILE", "LAG", "LEAD", "FIRST_VALUE", "LAST_VALUE", "CHAR"}
    Private Shared ReadOnly ViaTsql As New HashSet(Of String) From {"DATEADD", "DATEDIFF", "DATEPART", "DATENAME", "YEAR", "MONTH", "DAY", "EOMONTH", "DATEFROMPARTS", "ISDATE", "ISNUMERIC", "CHARINDEX", "REPLICATE", "SPACE", "STR", "STUFF", "REVERSE", "FORMAT", "FLOOR", "CEILING", "POWER", "SQRT", "NEWID", "OBJECT_ID", "ROUND", "PATINDEX", "SQUARE", "LOG", "EXP"}
    Private Shared ReadOnly DateParts As New HashSet(Of String) From {"DATEADD", "DATEDIFF", "DATEPART", "DATENAME"}

    Private Function FunctionSql(fc As FunctionCall) As String
        Dim name = fc.FunctionName.Value.ToUpperInvariant()
        Dim args = fc.Parameters.Select(Function(p, i)
                                            If i = 0 AndAlso DateParts.Contains(name) AndAlso TypeOf p Is ColumnReferenceExpression Then Return "'" & DirectCast(p, ColumnReferenceExpression).MultiPartIdentifier.Identifiers.Last().Value.ToLowerInvariant() & "'"
                                            If i = 0 AndAlso DateParts.Contains(name) AndAlso TypeOf p Is IdentifierLiteral Then Return "'" & DirectCast(p, IdentifierLiteral).Value.ToLowerInvariant() & "'"
                                            Return Expr(p)
                                        End Function).ToList()
        Dim all = String.Join(", ", args)
        Dim m As TSqlStatement = Nothing
        If E.Modules.TryGetValue(fc.FunctionName.Value, m) AndAlso TypeOf m Is FunctionStatementBody Then Return "tsql('UDF', '" & fc.FunctionName.Value & "'" & If(args.Count > 0, ", " & all, "") & ")"
        Dim sql As String
        Select Case name
            ' ISNULL becomes coalesce and keeps whatever value SQLite returns. SQL Server converts
            ' the result to the first argument's type, so ISNULL(@v, 'longer') with @v a null
            ' varchar(3) gives 'lon' there but 'longer' here.
            Case "ISNULL", "COALESCE" : sql = "coalesce(" & all & ")"
            Case "LEN" : sql = "length(rtrim(" & all & "))"
            ' In a UTF-8 database an nvarchar value is measured in UTF-8 bytes, so 'ab' gives 2
            ' here and 4 in SQL Server.
            Case "DATALENGTH" : sql = "length(CAST(" & all & " AS BLOB))"
            Case "SUBSTRING" : sql = "substr(" & all & ")"
            Case "GETDATE", "SYSDATETIME", "CURRENT_TIMESTAMP" : sql = NowSql
            Case "GETUTCDATE", "SYSUTCDATETIME" : sql = "strftime('%Y-%m-%d %H:%M:%f', 'now')"
            Case "CONCAT" : sql = "(" & String.Join(" || ", args.Select(Function(a) "coalesce(" & a & ", '')")) & ")"
            Case "ASCII", "UNICODE" : sql = "unicode(" & all & ")"
            Case "STRING_AGG" : sql = "group_concat(" & all & ")"
            Case "COUNT_BIG" : sql = "count(" & all & ")"
            Case "SCOPE_IDENTITY" : sql = Bind(E.CurrentSession.Identity)
            ' Before the first insert into a table, sqlite_sequence has no row for it, so the
            ' result is NULL, where SQL Server gives the seed.
            Case "IDENT_CURRENT" : sql = "(SELECT seq FROM sqlite_sequence WHERE name = " & all & " COLLATE NOCASE)"
            Case "ERROR_MESSAGE" : sql = Bind(F.ErrorInfo?.Message)
            Case "ERROR_NUMBER" : sql = Bind(F.ErrorInfo?.Number)
            Case "ERROR_SEVERITY" : sql = Bind(F.ErrorInfo?.Severity)
            Case "ERROR_STATE" : sql = Bind(F.ErrorInfo?.State)
            Case "ERROR_LINE" : sql = Bind(F.ErrorInfo?.LineNumber)
            Case "ERROR_PROCEDURE" : sql = Bind(F.ErrorInfo?.Procedure)
            Case "DB_NAME" : sql = "'App'"
            ' Only 1 or 0 is given; SQL Server also returns -1 for a transaction that can no
            ' longer be committed.
            Case "XACT_STATE" : sql = If(E.CurrentSession.TranCount > 0, "1", "0")
            ' Every user and login function gives 'sa' whatever login was used, while SQL Server
            ' reports the actual login.
            Case "USER_NAME", "SUSER_SNAME", "SUSER_NAME", "SYSTEM_USER" : sql = "'sa'"
            Case "HOST_NAME" : sql = "'localhost'"
            ' The client's application name from the login is not kept, so APP_NAME is always
            ' empty here, unlike SQL Server, which returns it.
            Case "APP_NAME" : sql = "''"
            Case Else
                If Direct.Contains(name) Then
                    sql = name.ToLowerInvariant() & "(" & If(fc.UniqueRowFilter = UniqueRowFilter.Distinct, "DISTINCT ", "") & all & ")"
                ElseIf ViaTsql.Contains(name) Then
                    sql = "tsql('" & name & "'" & If(args.Count > 0, ", " & all, "") & ")"
                Else
                    Throw New SqlError(195, "'" & fc.FunctionName.Value & "' is not a recognized built-in function name.")
                End If
        End Select
        If fc.OverClause IsNot Nothing Then
            Dim o = fc.OverClause
            If o.WindowFrameClause IsNot Nothing Then Throw Engine.Unsupported("ROWS/RANGE in OVER")
            sql &= " OVER (" & If(o.Partitions.Count > 0, "PARTITION BY " & String.Join(", ", o.Partitions.Select(AddressOf Expr)), "") & OrderBy(o.OrderByClause) & ")"
        End If
        Return sql
    End Function

    ' ---- conditions ----

    Public Function Cond(b As BooleanExpression) As String
        Select Case True
            Case TypeOf b Is BooleanComparisonExpression
                Dim c = DirectCast(b, BooleanComparisonExpression)
                Dim ops = {" = ", " > ", " < ", " >= ", " <= ", " <> ", " <> ", " >= ", " <= "}
                If c.ComparisonType > BooleanComparisonType.NotGreaterThan Then Throw Engine.Unsupported("*= and =* joins")
                Dim pair = Dates(c.FirstExpression, {c.SecondExpression})
                Return pair(0) & ops(c.ComparisonType) & pair(1)
            Case TypeOf b Is BooleanBinaryExpression
                Dim c = DirectCast(b, BooleanBinaryExpression)
                Return "(" & Cond(c.FirstExpression) & If(c.BinaryExpressionType = BooleanBinaryExpressionType.And, " AND ", " OR ") & Cond(c.SecondExpression) & ")"
            Case TypeOf b Is BooleanNotExpression
                Return "NOT (" & Cond(DirectCast(b, BooleanNotExpression).Expression) & ")"
            Case TypeOf b Is BooleanParenthesisExpression
                Return "(" & Cond(DirectCast(b, BooleanParenthesisExpression).Expression) & ")"
            Case TypeOf b Is BooleanIsNullExpression
                Dim c = DirectCast(b, BooleanIsNullExpression)
                Return Expr(c.Expression) & If(c.IsNot, " IS NOT NULL", " IS NULL")
            Case TypeOf b Is BooleanTernaryExpression
                Dim c = DirectCast(b, BooleanTernaryExpression)
                Dim p = Dates(c.FirstExpression, {c.SecondExpression, c.ThirdExpression})
                Return p(0) & If(c.TernaryExpressionType = BooleanTernaryExpressionType.NotBetween, " NOT", "") & " BETWEEN " & p(1) & " AND " & p(2)
            Case TypeOf b Is LikePredicate
                Dim c = DirectCast(b, LikePredicate)
                ' SQLite LIKE knows only % and _ and ignores case only for ASCII letters, so
                ' T-SQL's [a-z] and [^...] sets are matched here as literal text.
                Return Expr(c.FirstExpression) & If(c.NotDefined, " NOT LIKE ", " LIKE ") & Expr(c.SecondExpression) & If(c.EscapeExpression Is Nothing, "", " ESCAPE " & Expr(c.EscapeExpression))
            Case TypeOf b Is InPredicate
                Dim c = DirectCast(b, InPredicate)
                If c.Subquery IsNot Nothing Then Return Expr(c.Expression) & If(c.NotDefined, " NOT IN (", " IN (") & Query(c.Subquery.QueryExpression, False) & ")"
                Dim p = Dates(c.Expression, c.Values.ToArray())
                Return p(0) & If(c.NotDefined, " NOT IN (", " IN (") & String.Join(", ", p.Skip(1)) & ")"
            Case TypeOf b Is ExistsPredicate
                Return "EXISTS (" & Query(DirectCast(b, ExistsPredicate).Subquery.QueryExpression, False) & ")"
        End Select
        Throw Engine.Unsupported(b.GetType().Name.Replace("Expression", "").Replace("Predicate", "") & " conditions")
    End Function

    ' Compared with a datetime (or bit), text (a literal or a string variable) is read as a date (or bit) first.
    Private Function Dates(first As ScalarExpression, others As ScalarExpression()) As String()
        Dim all = {first}.Concat(others).ToList()
        Dim types = all.Select(Function(x) BaseType([TypeOf](x))).ToList()
        Dim target = If(types.Contains("datetime"), "DT", If(types.Contains("bit") AndAlso types.Contains("nvarchar"), "BIT", Nothing))
        Return all.Select(Function(x, i) If(target IsNot Nothing AndAlso types(i) <> "datetime" AndAlso types(i) <> "bit" AndAlso Not TypeOf x Is NullLiteral, "tsql('" & target & "', " & Expr(x) & ")", Expr(x))).ToArray()
    End Function

    ' ---- static types: what T-SQL type an expression has, where it can be told without running it ----

    Public Function [TypeOf](x As ScalarExpression) As String
        Select Case True
            ' A literal of ten or more digits is typed bigint. SQL Server types literals beyond
            ' the int range as decimal and keeps ten-digit values such as 1000000000 as int.
            Case TypeOf x Is IntegerLiteral : Return If(DirectCast(x, Literal).Value.Length > 9, "bigint", "int")
            Case TypeOf x Is NumericLiteral
                Dim v = DirectCast(x, Literal).Value
                Return "decimal(38," & If(v.Contains("."), v.Length - v.IndexOf("."c) - 1, 0) & ")"
            Case TypeOf x Is RealLiteral : Return "float"
            Case TypeOf x Is MoneyLiteral : Return "decimal(19,4)"
            Case TypeOf x Is StringLiteral, TypeOf x Is IdentifierLiteral : Return "nvarchar"
            Case TypeOf x Is BinaryLiteral : Return "varbinary"
            Case TypeOf x Is VariableReference
                Dim v As Variable = Nothing
                Dim n = DirectCast(x, VariableReference).Name
                If _subst IsNot Nothing AndAlso _subst.ContainsKey(n) Then Return Nothing
                Return If(F.Vars.TryGetValue(n, v), v.Type, Nothing)
            Case TypeOf x Is GlobalVariableExpression
                Dim n = DirectCast(x, GlobalVariableExpression).Name.ToUpperInvariant()
                Return If(n = "@@IDENTITY", "decimal(38,0)", If(n = "@@VERSION" OrElse n = "@@SERVERNAME", "nvarchar", "int"))
            Case TypeOf x Is ColumnReferenceExpression : Return ColType(DirectCast(x, ColumnReferenceExpression))
            Case TypeOf x Is ParenthesisExpression : Return [TypeOf](DirectCast(x, ParenthesisExpression).Expression)
            Case TypeOf x Is UnaryExpression : Return [TypeOf](DirectCast(x, UnaryExpression).Expression)
            Case TypeOf x Is BinaryExpression
                Dim b = DirectCast(x, BinaryExpression)
                Dim ta = [TypeOf](b.FirstExpression), tb = [TypeOf](b.SecondExpression)
                If b.BinaryExpressionType = BinaryExpressionType.Add AndAlso (ta = "nvarchar" OrElse tb = "nvarchar") Then Return "nvarchar"
                If ta = "datetime" Then Return If(tb = "datetime", "float", "datetime")
                If Not IsNumber(ta) OrElse Not IsNumber(tb) Then Return Nothing
                Return Promote(ta, tb, b.BinaryExpressionType)
            Case TypeOf x Is ScalarSubquery : Return QueryType(DirectCast(x, ScalarSubquery).QueryExpression)
            Case TypeOf x Is SearchedCaseExpression
                Dim c = DirectCast(x, SearchedCaseExpression)
                Return FirstType(c.WhenClauses.Select(Function(w) w.ThenExpression).Concat({c.ElseExpression}))
            Case TypeOf x Is SimpleCaseExpression
                Dim c = DirectCast(x, SimpleCaseExpression)
                Return FirstType(c.WhenClauses.Select(Function(w) w.ThenExpression).Concat({c.ElseExpression}))
            Case TypeOf x Is CoalesceExpression : Return FirstType(DirectCast(x, CoalesceExpression).Expressions)
            Case TypeOf x Is NullIfExpression : Return [TypeOf](DirectCast(x, NullIfExpression).FirstExpression)
            Case TypeOf x Is IIfCall : Return FirstType({DirectCast(x, IIfCall).ThenExpression, DirectCast(x, IIfCall).ElseExpression})
            Case TypeOf x Is CastCall : Return Canon(DirectCast(x, CastCall).DataType)
            Case TypeOf x Is ConvertCall : Return Canon(DirectCast(x, ConvertCall).DataType)
            Case TypeOf x Is TryCastCall : Return Canon(DirectCast(x, TryCastCall).DataType)
            Case TypeOf x Is TryConvertCall : Return Canon(DirectCast(x, TryConvertCall).DataType)
            Case TypeOf x Is LeftFunctionCall, TypeOf x Is RightFunctionCall : Return "nvarchar"
            Case TypeOf x Is ParameterlessCall : Return If(DirectCast(x, ParameterlessCall).ParameterlessCallType = ParameterlessCallType.CurrentTimestamp, "datetime", "nvarchar")
            Case TypeOf x Is FunctionCall
                Dim fc = DirectCast(x, FunctionCall)
                Dim m As TSqlStatement = Nothing
                If E.Modules.TryGetValue(fc.FunctionName.Value, m) AndAlso TypeOf m Is FunctionStatementBody Then
                    Dim rt = TryCast(DirectCast(m, FunctionStatementBody).ReturnType, ScalarFunctionReturnType)
                    Return If(rt Is Nothing, Nothing, Canon(rt.DataType))
                End If
                Select Case fc.FunctionName.Value.ToUpperInvariant()
                    Case "LEN", "CHARINDEX", "DATEDIFF", "DATEPART", "YEAR", "MONTH", "DAY", "COUNT", "ISNUMERIC", "ISDATE", "PATINDEX", "DATALENGTH", "ROW_NUMBER", "RANK", "DENSE_RANK", "NTILE", "OBJECT_ID", "ERROR_NUMBER", "ERROR_SEVERITY", "ERROR_STATE", "ERROR_LINE", "ASCII", "UNICODE", "XACT_STATE" : Return "int"
                    Case "COUNT_BIG" : Return "bigint"
                    Case "GETDATE", "GETUTCDATE", "SYSDATETIME", "SYSUTCDATETIME", "DATEADD", "EOMONTH", "DATEFROMPARTS", "CURRENT_TIMESTAMP" : Return "datetime"
                    Case "SUM", "MIN", "MAX", "AVG", "ABS", "ROUND", "ISNULL", "COALESCE", "FLOOR", "CEILING", "LAG", "LEAD", "FIRST_VALUE", "LAST_VALUE", "SIGN"
                        Return If(fc.Parameters.Count > 0, If(fc.FunctionName.Value.ToUpperInvariant() = "ISNULL", FirstType(fc.Parameters), [TypeOf](fc.Parameters(0))), Nothing)
                    Case "NEWID" : Return "uniqueidentifier"
                    Case "SCOPE_IDENTITY", "IDENT_CURRENT" : Return "decimal(38,0)"
                    Case "POWER", "SQRT", "SQUARE", "LOG", "EXP", "RAND", "PI" : Return "float"
                    Case Else : Return "nvarchar"
                End Select
        End Select
        Return Nothing
    End Function

    Private Function FirstType(xs As IEnumerable(Of ScalarExpression)) As String
        For Each x In xs
            If x Is Nothing OrElse TypeOf x Is NullLiteral Then Continue For
            Dim t = [TypeOf](x)
            If t IsNot Nothing Then Return t
        Next
        Return Nothing
    End Function

    Private Shared Function Promote(a As String, b As String, op As BinaryExpressionType) As String
        Dim order = {"bit", "tinyint", "smallint", "int", "bigint", "decimal", "float"}
        Dim ba = BaseType(a), bb = BaseType(b)
        If ba = "float" OrElse bb = "float" Then Return "float"
        If ba <> "decimal" AndAlso bb <> "decimal" Then Return If(Array.IndexOf(order, ba) >= Array.IndexOf(order, bb), a, b)
        Dim sa = If(ba = "decimal", DecimalSpec(a)(1), 0), sb = If(bb = "decimal", DecimalSpec(b)(1), 0)
        Select Case op
            ' The scales for multiplication and division are fixed simplifications here. SQL
            ' Server derives them from both operands' precision as well as their scale, so result
            ' types and rounding can differ.
            Case BinaryExpressionType.Multiply : Return "decimal(38," & Math.Min(sa + sb, 10) & ")"
            Case BinaryExpressionType.Divide : Return "decimal(38," & Math.Max(6, sa) & ")"
            Case Else : Return "decimal(38," & Math.Max(sa, sb) & ")"
        End Select
    End Function

    ' The type of a subquery's single column, with its FROM tables in reach.
    Private Function QueryType(q As QueryExpression) As String
        While Not TypeOf q Is QuerySpecification
            If TypeOf q Is QueryParenthesisExpression Then q = DirectCast(q, QueryParenthesisExpression).QueryExpression Else q = DirectCast(q, BinaryQueryExpression).FirstQueryExpression
        End While
        Dim s = DirectCast(q, QuerySpecification)
        Dim el = TryCast(s.SelectElements.FirstOrDefault(), SelectScalarExpression)
        If el Is Nothing Then Return Nothing
        _scopes.Add(New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase))
        Try
            If s.FromClause IsNot Nothing Then
                For Each t In s.FromClause.TableReferences : Scope(t) : Next
            End If
            Return [TypeOf](el.Expression)
        Finally
            _scopes.RemoveAt(_scopes.Count - 1)
        End Try
    End Function

    Private Sub Scope(t As TableReference)
        If TypeOf t Is NamedTableReference Then
            Dim n = DirectCast(t, NamedTableReference)
            Register(If(n.Alias?.Value, n.SchemaObject.BaseIdentifier.Value), If(_ctes.Contains(n.SchemaObject.BaseIdentifier.Value), n.SchemaObject.BaseIdentifier.Value, E.TableName(n.SchemaObject, F)))
        ElseIf TypeOf t Is JoinTableReference Then
            Scope(DirectCast(t, JoinTableReference).FirstTableReference) : Scope(DirectCast(t, JoinTableReference).SecondTableReference)
        ElseIf TypeOf t Is JoinParenthesisTableReference Then
            Scope(DirectCast(t, JoinParenthesisTableReference).Join)
        End If
    End Sub

    Private Function ColType(c As ColumnReferenceExpression) As String
        If c.MultiPartIdentifier Is Nothing Then Return Nothing
        Dim ids = c.MultiPartIdentifier.Identifiers
        Dim col = ids.Last().Value
        For i = _scopes.Count - 1 To 0 Step -1
            For Each kv In _scopes(i)
                If ids.Count > 1 AndAlso Not kv.Key.Equals(ids(ids.Count - 2).Value, StringComparison.OrdinalIgnoreCase) Then Continue For
                Dim t As String = Nothing
                Dim d As Dictionary(Of String, String) = Nothing
                If Not _derived.TryGetValue(kv.Value, d) Then d = If(kv.Value.StartsWith("~"), Nothing, E.ColumnTypes(kv.Value))
                If d IsNot Nothing AndAlso d.TryGetValue(col, t) Then Return t
            Next
        Next
        Return Nothing
    End Function
End Class
