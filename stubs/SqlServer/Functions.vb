' Stand-in for SQL Server: the T-SQL functions that SQLite lacks, called from SQL as tsql('NAME', args...).
Imports System.Globalization
Imports System.Text.RegularExpressions

<SqliteFunction(Name:="tsql", Arguments:=-1, FuncType:=FunctionType.Scalar)>
Friend Class TsqlFunction
    Inherits SqliteFunction

    Public Overrides Function Invoke(args As Object()) As Object
        Try
            Return ToDb(Functions.Run(CStr(args(0)), args.Skip(1).ToArray()))
        Catch ex As SqlError
            Engine.Current.Pending = ex
        Catch ex As Exception
            Engine.Current.Pending = New SqlError(ex.Message)
        End Try
        Return New SqliteException("error in " & CStr(args(0)))
    End Function
End Class

Friend Module Functions
    Private Function D(v As Object) As DateTime
        Return CDate(ToType(v, "datetime"))
    End Function

    Private Function Part(p As Object) As String
        Select Case CStr(p).ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return "year"
            Case "quarter", "qq", "q" : Return "quarter"
            Case "month", "mm", "m" : Return "month"
            Case "dayofyear", "dy", "y" : Return "dayofyear"
            Case "day", "dd", "d" : Return "day"
            Case "week", "wk", "ww" : Return "week"
            Case "weekday", "dw", "w" : Return "weekday"
            Case "hour", "hh" : Return "hour"
            Case "minute", "mi", "n" : Return "minute"
            Case "second", "ss", "s" : Return "second"
            Case "millisecond", "ms" : Return "millisecond"
            Case Else : Throw New SqlError(155, "'" & CStr(p) & "' is not a recognized datepart option.")
        End Select
    End Function

    Private Function DatePart(p As String, d As DateTime) As Integer
        Select Case p
            Case "year" : Return d.Year
            Case "quarter" : Return (d.Month + 2) \ 3
            Case "month" : Return d.Month
            Case "dayofyear" : Return d.DayOfYear
            Case "day" : Return d.Day
            ' Week numbers in this stub always treat Sunday as the first day. SQL Server does the
            ' same only when DATEFIRST is 7, and changes both week and weekday when SET DATEFIRST
            ' is used; the stub ignores that setting.
            Case "week" : Return (d.DayOfYear + CInt(New DateTime(d.Year, 1, 1).DayOfWeek) - 1) \ 7 + 1
            Case "weekday" : Return CInt(d.DayOfWeek) + 1
            Case "hour" : Return d.Hour
            Case "minute" : Return d.Minute
            Case "second" : Return d.Second
            Case Else : Return d.Millisecond
        End Select
    End Function

    Private Function DateAdd(p As String, n As Double, d As DateTime) As DateTime
        Dim k = CInt(Math.Truncate(n))
        Select Case p
            Case "year" : Return d.AddYears(k)
            Case "quarter" : Return d.AddMonths(3 * k)
            Case "month" : Return d.AddMonths(k)
            Case "dayofyear", "day", "weekday" : Return d.AddDays(k)
            Case "week" : Return d.AddDays(7 * k)
            Case "hour" : Return d.AddHours(k)
            Case "minute" : Return d.AddMinutes(k)
            Case "second" : Return d.AddSeconds(k)
            Case Else : Return d.AddMilliseconds(k)
        End Select
    End Function

    ' DATEDIFF counts the boundaries crossed between the two dates.
    Private Function DateDiff(p As String, a As DateTime, b As DateTime) As Long
        Select Case p
            Case "year" : Return b.Year - a.Year
            Case "quarter" : Return (b.Year - a.Year) * 4 + (b.Month - 1) \ 3 - (a.Month - 1) \ 3
            Case "month" : Return (b.Year - a.Year) * 12 + b.Month - a.Month
            Case "dayofyear", "day", "weekday" : Return CLng((b.Date - a.Date).TotalDays)
            Case "week" : Return CLng((b.Date.AddDays(-CInt(b.DayOfWeek)) - a.Date.AddDays(-CInt(a.DayOfWeek))).TotalDays) \ 7
            Case "hour" : Return CLng(Math.Floor((b - a.Date).TotalHours) - Math.Floor((a - a.Date).TotalHours))
            Case "minute" : Return CLng(Math.Floor((b - a.Date).TotalMinutes) - Math.Floor((a - a.Date).TotalMinutes))
            Case "second" : Return CLng(Math.Floor((b - a.Date).TotalSeconds) - Math.Floor((a - a.Date).TotalSeconds))
            Case Else : Return CLng((b - a).TotalMilliseconds)
        End Select
    End Function

    Private Function Num(v As Object) As Double
        Return CDbl(ToType(v, "float"))
    End Function

    ' Keeps whole numbers as integers, as SQLite would.
    Private Function Whole(x As Double, sample As Object) As Object
        Return If(TypeOf sample Is Long, CObj(CLng(x)), x)
    End Function

    Public Function Run(name As String, a As Object()) As Object
        Dim nulls = a.Any(Function(x) x Is Nothing OrElse x Is DBNull.Value)
        Select Case name
            Case "DT" : Return ToType(a(0), "datetime")
            Case "BIT" : Return ToType(a(0), "bit")
            Case "TYPE" : Return ToType(a(0), CStr(a(1)))
            Case "CONVERT" : Return Convert(CStr(a(0)), a(1), a(2), CStr(a(3)), CInt(a(4)))
            Case "UDF" : Return Engine.Current.CallFunction(CStr(a(0)), a.Skip(1).ToList())
            Case "NEWID" : Return Guid.NewGuid()
            Case "NZ"
                If a(0) IsNot DBNull.Value AndAlso Num(a(0)) = 0 Then Throw New SqlError(8134, "Divide by zero error encountered.")
                Return a(0)
            Case "OBJECT_ID" : Return ObjectId(a(0))
            Case "ISDATE" : Return If(Not nulls AndAlso (TypeOf a(0) Is String AndAlso ParseDate(CStr(a(0)), Engine.Current.CurrentSession.Dmy).HasValue), 1L, 0L)
            Case "ISNUMERIC"
                Dim x As Double
                Return If(Not nulls AndAlso (TypeOf a(0) IsNot String OrElse Double.TryParse(CStr(a(0)), NumberStyles.Any, CultureInfo.InvariantCulture, x)), 1L, 0L)
        End Select
        If nulls AndAlso name <> "ADD" AndAlso name <> "DATEFROMPARTS" AndAlso name <> "STR" Then Return DBNull.Value
        Select Case name
            Case "ADD"
                If nulls Then Return DBNull.Value
                Dim x As Double
                If TypeOf a(0) Is String AndAlso (TypeOf a(1) Is String OrElse Not Double.TryParse(CStr(a(0)), NumberStyles.Float, CultureInfo.InvariantCulture, x)) Then Return Text(a(0)) & Text(a(1))
                If TypeOf a(1) Is String AndAlso Not Double.TryParse(CStr(a(1)), NumberStyles.Float, CultureInfo.InvariantCulture, x) Then Return Text(a(0)) & Text(a(1))
                If TypeOf a(0) Is Long AndAlso TypeOf a(1) Is Long Then Return CLng(a(0)) + CLng(a(1))
                Return Num(a(0)) + Num(a(1))
            Case "DATEADD" : Return DateAdd(Part(a(0)), Num(a(1)), D(a(2)))
            Case "DATEDIFF" : Return DateDiff(Part(a(0)), D(a(1)), D(a(2)))
            Case "DATEPART" : Return DatePart(Part(a(0)), D(a(1)))
            Case "DATENAME"
                Dim p = Part(a(0))
                ' Month and weekday names here are always English. SQL Server takes them from the
                ' session language.
                If p = "month" Then Return D(a(1)).ToString("MMMM", CultureInfo.InvariantCulture)
                If p = "weekday" Then Return D(a(1)).ToString("dddd", CultureInfo.InvariantCulture)
                Return CStr(DatePart(p, D(a(1))))
            Case "YEAR" : Return D(a(0)).Year
            Case "MONTH" : Return D(a(0)).Month
            Case "DAY" : Return D(a(0)).Day
            Case "EOMONTH"
                Dim x = D(a(0)).Date.AddMonths(If(a.Length > 1, CInt(Num(a(1))), 0))
                Return New DateTime(x.Year, x.Month, DateTime.DaysInMonth(x.Year, x.Month))
            Case "DATEFROMPARTS" : Return If(nulls, DBNull.Value, CObj(New DateTime(CInt(Num(a(0))), CInt(Num(a(1))), CInt(Num(a(2))))))
            Case "CHARINDEX"
                Dim start = If(a.Length > 2, Math.Max(CInt(Num(a(2))) - 1, 0), 0)
                Dim s = Text(a(1))
                ' The match here is always case-insensitive. In SQL Server, the collation decides
                ' whether CHARINDEX ignores case.
                Return If(start >= s.Length, 0L, CLng(s.IndexOf(Text(a(0)), start, StringComparison.OrdinalIgnoreCase) + 1))
            Case "PATINDEX"
                Dim p = Text(a(0)), rx As New StringBuilder()
                For Each ch In p.Trim("%"c)
                    rx.Append(If(ch = "%"c, ".*", If(ch = "_"c, ".", If("[]^-".Contains(ch), CStr(ch), Regex.Escape(CStr(ch))))))
                Next
                Dim m = Regex.Match(Text(a(1)), If(p.StartsWith("%"), "", "^") & rx.ToString() & If(p.EndsWith("%"), "", "$"), RegexOptions.IgnoreCase)
                Return If(m.Success, CLng(m.Index + 1), 0L)
            ' A negative count gives an empty string in this stub. SQL Server's REPLICATE returns
            ' NULL instead.
            Case "REPLICATE" : Return String.Concat(Enumerable.Repeat(Text(a(0)), Math.Max(0, CInt(Num(a(1))))))
            Case "SPACE" : Return New String(" "c, Math.Max(0, CInt(Num(a(0)))))
            Case "STR"
                If a(0) Is DBNull.Value Then Return DBNull.Value
                Dim len = If(a.Length > 1, CInt(Num(a(1))), 10), dec = If(a.Length > 2, CInt(Num(a(2))), 0)
                Dim s = Math.Round(Num(a(0)), dec, MidpointRounding.AwayFromZero).ToString("F" & dec, CultureInfo.InvariantCulture).PadLeft(len)
                Return If(s.Length > len, New String("*"c, len), s)
            Case "STUFF"
                Dim s = Text(a(0)), start = CInt(Num(a(1))) - 1, n = CInt(Num(a(2)))
                ' This accepts a start one past the end, which appends, and a negative length. SQL
                ' Server's STUFF returns NULL when start exceeds the string's length or when the
                ' length is negative.
                If start < 0 OrElse start > s.Length Then Return DBNull.Value
                Return s.Substring(0, start) & Text(a(3)) & s.Substring(Math.Min(s.Length, start + n))
            Case "REVERSE" : Return New String(Text(a(0)).Reverse().ToArray())
            Case "RIGHT"
                Dim s = Text(a(0)), n = CInt(Num(a(1)))
                ' A negative length gives an empty string here. SQL Server's RIGHT raises an
                ' invalid length error instead.
                Return If(n >= s.Length, s, s.Substring(s.Length - Math.Max(n, 0)))
            Case "FORMAT"
                ' With no culture argument, the stub falls back to en-US. SQL Server's FORMAT uses
                ' the session language.
                Dim culture = CultureInfo.GetCultureInfo(If(a.Length > 2, Text(a(2)), "en-US"))
                If TypeOf a(0) Is String Then
                    Dim dd = ParseDate(CStr(a(0)))
                    If dd.HasValue Then Return dd.Value.ToString(Text(a(1)), culture)
                End If
                If TypeOf a(0) Is Long Then Return CLng(a(0)).ToString(Text(a(1)), culture)
                Return Num(a(0)).ToString(Text(a(1)), culture)
            Case "FLOOR" : Return Whole(Math.Floor(Num(a(0))), a(0))
            Case "CEILING" : Return Whole(Math.Ceiling(Num(a(0))), a(0))
            Case "POWER" : Return Whole(Math.Pow(Num(a(0)), Num(a(1))), a(0))
            ' A negative input gives NaN here. SQL Server raises an invalid floating point
            ' operation error.
            Case "SQRT" : Return Math.Sqrt(Num(a(0)))
            Case "SQUARE" : Return Num(a(0)) * Num(a(0))
            ' Any base argument is ignored, so this is always the natural log. An input of zero or
            ' below gives an infinity or NaN, where SQL Server raises an error.
            Case "LOG" : Return Math.Log(Num(a(0)))
            Case "EXP" : Return Math.Exp(Num(a(0)))
            Case "ROUND"
                Dim n = If(a.Length > 1, CInt(Num(a(1))), 0)
                Dim x = CDec(ToType(a(0), "decimal(38,10)"))
                Dim scale = CDec(Math.Pow(10, Math.Abs(n)))
                Dim truncate = a.Length > 2 AndAlso Num(a(2)) <> 0
                Dim r = If(n >= 0, If(truncate, Decimal.Truncate(x * scale) / scale, Math.Round(x, n, MidpointRounding.AwayFromZero)),
                                   If(truncate, Decimal.Truncate(x / scale) * scale, Math.Round(x / scale, MidpointRounding.AwayFromZero) * scale))
                Return Whole(CDbl(r), a(0))
        End Select
        Throw Engine.Unsupported("the function " & name)
    End Function

    ' CAST and CONVERT: t is the target type ("try " first for TRY_CAST), src the static type of the value.
    Private Function Convert(t As String, v As Object, style As Object, src As String, len As Integer) As Object
        Dim isTry = t.StartsWith("try ")
        If isTry Then t = t.Substring(4)
        Try
            If v Is DBNull.Value Then Return v
            Dim st = If(style Is DBNull.Value, 0, CInt(style))
            Select Case t
                Case "nvarchar"
                    Dim s As String
                    If BaseType(src) = "datetime" OrElse (st <> 0 AndAlso TypeOf v Is String AndAlso ParseDate(CStr(v)).HasValue) Then
                        s = DateToString(CDate(ToType(v, "datetime")), st)
                    ElseIf BaseType(src) = "decimal" AndAlso Not TypeOf v Is String Then
                        s = CDec(ToType(v, src)).ToString("F" & DecimalSpec(src)(1), CultureInfo.InvariantCulture)
                    ElseIf BaseType(src) = "float" AndAlso Not TypeOf v Is String Then
                        s = CDbl(v).ToString(If(st = 0, "0.#####", "R"), CultureInfo.InvariantCulture)
                    ElseIf BaseType(src) = "bit" Then
                        s = Text(ToType(v, "bit"))
                    Else
                        s = Text(v)
                    End If
                    Return If(len > 0 AndAlso s.Length > len, s.Substring(0, len), s)
                Case "datetime", "date"
                    Dim d As DateTime
                    If TypeOf v Is String AndAlso {3, 4, 5, 103, 104, 105}.Contains(st) Then
                        Dim p = ParseDate(CStr(v), True)
                        If Not p.HasValue Then Throw New SqlError(241, "Conversion failed when converting date and/or time from character string.")
                        d = p.Value
                    Else
                        d = CDate(ToType(v, "datetime"))
                    End If
                    Return If(t = "date", d.Date, d)
                Case Else
                    Return ToType(v, t)
            End Select
        Catch ex As SqlError When isTry
            Return DBNull.Value
        End Try
    End Function

    Private Function ObjectId(v As Object) As Object
        If v Is DBNull.Value Then Return v
        Dim name = CStr(v).Split("."c).Last().Trim("["c, "]"c)
        If name.StartsWith("#") AndAlso Not name.StartsWith("##") Then name &= "~" & Engine.Current.CurrentSession.Id
        Dim e = Engine.Current
        ' The id is a hash of the lowercased name. It is not the catalog object id that SQL Server
        ' returns.
        If e.Modules.ContainsKey(name) Then Return CLng(name.ToLowerInvariant().GetHashCode() And &H7FFFFFFF)
        Dim n = e.Scalar("SELECT count(*) FROM (SELECT name FROM sqlite_master UNION ALL SELECT name FROM sqlite_temp_master) WHERE name = '" & name.Replace("'", "''") & "' COLLATE NOCASE")
        Return If(CLng(n) > 0, CObj(CLng(name.ToLowerInvariant().GetHashCode() And &H7FFFFFFF)), DBNull.Value)
    End Function
End Module
