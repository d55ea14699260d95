' Stand-in for SQL Server: T-SQL types and the conversion of values between SQLite, T-SQL and TDS.
Imports System.Globalization
Imports System.Text.RegularExpressions

' Types are kept as plain names: int, bigint, smallint, tinyint, bit, decimal(p,s), float, nvarchar, datetime, uniqueidentifier, varbinary.
Friend Module Values
    Public Const DateFormat As String = "yyyy-MM-dd HH:mm:ss.fff"

    Public Function BaseType(t As String) As String
        If t Is Nothing Then Return Nothing
        Dim i = t.IndexOf("("c)
        Return If(i < 0, t, t.Substring(0, i))
    End Function

    Public Function DecimalSpec(t As String) As Integer()
        Dim m = Regex.Match(t, "\((\d+),(\d+)\)")
        ' A type with no (p,s) gets scale 4 here, so a bare "decimal" rounds to four places,
        ' unlike SQL Server, whose default decimal is (18,0).
        Return If(m.Success, {CInt(m.Groups(1).Value), CInt(m.Groups(2).Value)}, {38, 4})
    End Function

    Public Function IsNumber(t As String) As Boolean
        Return t IsNot Nothing AndAlso {"int", "bigint", "smallint", "tinyint", "bit", "decimal", "float"}.Contains(BaseType(t))
    End Function

    ' A T-SQL type name (with its length or precision) as one of the plain names.
    Public Function Canon(name As String, Optional p As Integer = -1, Optional s As Integer = -1) As String
        Select Case name.ToLowerInvariant()
            Case "int", "integer" : Return "int"
            Case "bigint", "smallint", "tinyint", "bit", "uniqueidentifier", "float" : Return name.ToLowerInvariant()
            Case "real", "double" : Return "float"
            Case "decimal", "numeric", "dec" : Return "decimal(" & If(p < 0, 18, p) & "," & If(s < 0, 0, s) & ")"
            Case "money" : Return "decimal(19,4)"
            Case "smallmoney" : Return "decimal(10,4)"
            ' These names all become datetime, so a date keeps a time part and datetimeoffset
            ' loses its offset, unlike SQL Server, which keeps each type apart.
            Case "date", "datetime", "datetime2", "smalldatetime", "datetimeoffset" : Return "datetime"
            Case "binary", "varbinary", "image", "timestamp", "rowversion", "blob" : Return "varbinary"
            ' Every other name, such as varchar, char, text, xml or time, becomes nvarchar here,
            ' unlike SQL Server, which keeps each type distinct.
            Case Else : Return "nvarchar"
        End Select
    End Function

    Public Function Canon(dt As DataTypeReference) As String
        If TypeOf dt Is SqlDataTypeReference Then
            Dim d = DirectCast(dt, SqlDataTypeReference)
            Dim ps = d.Parameters.Select(Function(x) If(TypeOf x Is MaxLiteral, -1, CInt(Val(x.Value)))).ToList()
            Return Canon(d.SqlDataTypeOption.ToString(), If(ps.Count > 0, ps(0), -1), If(ps.Count > 1, ps(1), -1))
        End If
        Return Canon(dt.Name.BaseIdentifier.Value)
    End Function

    ' The declared type of a SQLite column: the T-SQL type behind "T_", then the SQLite affinity word.
    Public Function Decl(t As String) As String
        Dim b = BaseType(t)
        Dim aff = If(b = "decimal" OrElse b = "float", "REAL", If(b = "nvarchar" OrElse b = "datetime" OrElse b = "uniqueidentifier", "TEXT", If(b = "varbinary", "BLOB", "INT")))
        Return "T_" & b & " " & aff & t.Substring(b.Length)
    End Function

    ' The T-SQL type of a SQLite declared type ("T_decimal REAL(18,2)", or a plain one such as INTEGER).
    Public Function FromDecl(d As String) As String
        If String.IsNullOrEmpty(d) Then Return Nothing
        Dim m = Regex.Match(d, "^T_(\w+)[^(]*(\(.*\))?$")
        If m.Success Then Return m.Groups(1).Value & m.Groups(2).Value
        Dim u = d.ToUpperInvariant()
        If u.Contains("INT") Then Return "int"
        If u.Contains("CHAR") OrElse u.Contains("TEXT") Then Return "nvarchar"
        If u.Contains("REAL") OrElse u.Contains("FLOA") OrElse u.Contains("DOUB") Then Return "float"
        Return Nothing
    End Function

    ' The type a column of values would have, when nothing else tells.
    Public Function Infer(rows As List(Of Object()), i As Integer) As String
        Dim t As String = Nothing
        For Each row In rows
            Dim v = row(i)
            If TypeOf v Is String Then Return "nvarchar"
            If TypeOf v Is Byte() Then Return "varbinary"
            If TypeOf v Is Double Then t = "float"
            If TypeOf v Is Long AndAlso t <> "float" Then t = If(t = "bigint" OrElse CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue, "bigint", "int")
        Next
        Return If(t, "int")
    End Function

    Private Function Fail(v As Object, t As String) As SqlError
        Return New SqlError(245, "Conversion failed when converting the value '" & Text(v) & "' to data type " & BaseType(t) & ".")
    End Function

    ' Any value (from SQLite, TDS or a variable) as the .NET value of type t; DBNull for NULL.
    Public Function ToType(v As Object, t As String) As Object
        If v Is Nothing OrElse v Is DBNull.Value Then Return DBNull.Value
        Select Case BaseType(t)
            Case "int", "bigint", "smallint", "tinyint"
                Dim n As Long
                If TypeOf v Is Boolean Then
                    n = If(CBool(v), 1, 0)
                ElseIf TypeOf v Is String AndAlso CStr(v).Trim() = "" Then
                    n = 0
                ElseIf TypeOf v Is String Then
                    Dim d As Decimal
                    ' A string such as '1.5' is truncated to 1 here, unlike SQL Server, which
                    ' fails converting it to an integer type.
                    If Not Decimal.TryParse(CStr(v).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Throw Fail(v, t)
                    n = CLng(Decimal.Truncate(d))
                ElseIf TypeOf v Is Double OrElse TypeOf v Is Decimal OrElse TypeOf v Is Single Then
                    n = CLng(Math.Truncate(CDbl(v)))
                ElseIf TypeOf v Is DateTime OrElse TypeOf v Is Byte() OrElse TypeOf v Is Guid Then
                    Throw Fail(v, t)
                Else
                    n = CLng(v)
                End If
                Select Case BaseType(t)
                    ' A value out of range for int, smallint or tinyint gives a .NET
                    ' OverflowException here, unlike SQL Server, which raises an arithmetic
                    ' overflow error.
                    Case "int" : Return CInt(n)
                    Case "smallint" : Return CShort(n)
                    Case "tinyint" : Return CByte(n)
                    Case Else : Return n
                End Select
            Case "bit"
                If TypeOf v Is String Then
                    Dim s = CStr(v).Trim().ToLowerInvariant()
                    If s = "true" OrElse s = "false" Then Return s = "true"
                    ' Text that is not a number fails through the decimal conversion, so the error
                    ' names decimal rather than bit.
                    Return CDec(ToType(v, "decimal(38,10)")) <> 0
                End If
                If TypeOf v Is Boolean Then Return v
                Return CDbl(v) <> 0
            Case "decimal"
                Dim d As Decimal
                If TypeOf v Is String Then
                    If Not Decimal.TryParse(CStr(v).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Throw Fail(v, t)
                ElseIf TypeOf v Is Boolean Then
                    d = If(CBool(v), 1, 0)
                ElseIf TypeOf v Is DateTime OrElse TypeOf v Is Byte() Then
                    Throw Fail(v, t)
                Else
                    d = CDec(v)
                End If
                ' Only the scale is applied; precision is never checked, unlike SQL Server, which
                ' raises an arithmetic overflow when the digits exceed it.
                Return Math.Round(d, DecimalSpec(t)(1), MidpointRounding.AwayFromZero)
            Case "float"
                If TypeOf v Is String Then
                    Dim d As Double
                    If Not Double.TryParse(CStr(v).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Throw Fail(v, t)
                    Return d
                End If
                If TypeOf v Is DateTime OrElse TypeOf v Is Byte() Then Throw Fail(v, t)
                Return CDbl(v)
            Case "datetime"
                If TypeOf v Is DateTime Then Return v
                If TypeOf v Is Long OrElse TypeOf v Is Double OrElse TypeOf v Is Integer OrElse TypeOf v Is Decimal Then Return New DateTime(1900, 1, 1).AddDays(CDbl(v))
                Dim d = ParseDate(Text(v), Engine.Current?.CurrentSession?.Dmy)
                If Not d.HasValue Then Throw New SqlError(241, "Conversion failed when converting date and/or time from character string.")
                Return d.Value
            Case "uniqueidentifier"
                If TypeOf v Is Guid Then Return v
                If TypeOf v Is Byte() AndAlso CType(v, Byte()).Length = 16 Then Return New Guid(CType(v, Byte()))
                Dim g As Guid
                If Not Guid.TryParse(Text(v), g) Then Throw New SqlError(8169, "Conversion failed when converting from a character string to uniqueidentifier.")
                Return g
            Case "varbinary"
                If TypeOf v Is Byte() Then Return v
                Return Encoding.Unicode.GetBytes(Text(v))
            Case Else
                Return Text(v)
        End Select
    End Function

    ' A value as text, the way SQL Server shows it when it turns it into a string.
    Public Function Text(v As Object) As String
        If TypeOf v Is String Then Return CStr(v)
        ' Doubles give their full round-trip digits here, unlike SQL Server, which shows at most
        ' six significant digits, such as 1.23457e+006.
        If TypeOf v Is Double OrElse TypeOf v Is Single Then Return CDbl(v).ToString("R", CultureInfo.InvariantCulture)
        If TypeOf v Is Decimal Then Return CDec(v).ToString(CultureInfo.InvariantCulture)
        If TypeOf v Is DateTime Then Return DateToString(CDate(v), 0)
        If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
        If TypeOf v Is Guid Then Return v.ToString().ToUpperInvariant()
        If TypeOf v Is Byte() Then Return Encoding.Unicode.GetString(CType(v, Byte()))
        Return Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function

    ' A .NET value as SQLite stores it: integers, reals, text (dates as ISO text), blobs.
    Public Function ToDb(v As Object) As Object
        If v Is Nothing OrElse v Is DBNull.Value Then Return DBNull.Value
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is DateTime Then Return CDate(v).ToString(DateFormat, CultureInfo.InvariantCulture)
        If TypeOf v Is Decimal OrElse TypeOf v Is Single Then Return CDbl(v)
        If TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte Then Return CLng(v)
        If TypeOf v Is Guid Then Return v.ToString().ToUpperInvariant()
        Return v
    End Function

    Private ReadOnly IsoFormats As String() = {DateFormat, "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss", "yyyyMMdd", "yyyyMMdd HH:mm:ss", "yyyyMMdd HH:mm:ss.fff", "yyyy/MM/dd", "yyyy/MM/dd HH:mm:ss", "yyyy.MM.dd", "HH:mm:ss", "HH:mm"}

    ' Dates from text: ISO forms first, then month-day-year (or day-month-year after SET DATEFORMAT dmy).
    Public Function ParseDate(s As String, Optional dmy As Boolean? = False) As DateTime?
        Dim d As DateTime
        s = s.Trim()
        If DateTime.TryParseExact(s, IsoFormats, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.NoCurrentDateDefault, d) Then
            Return If(d.Year = 1, New DateTime(1900, 1, 1).Add(d.TimeOfDay), d)
        End If
        If DateTime.TryParse(s, CultureInfo.GetCultureInfo(If(dmy.GetValueOrDefault(), "en-GB", "en-US")), DateTimeStyles.AllowWhiteSpaces, d) Then Return d
        Return Nothing
    End Function

    Private ReadOnly Styles As New Dictionary(Of Integer, String) From {
        {1, "MM/dd/yy"}, {101, "MM/dd/yyyy"}, {2, "yy.MM.dd"}, {102, "yyyy.MM.dd"}, {3, "dd/MM/yy"}, {103, "dd/MM/yyyy"},
        {4, "dd.MM.yy"}, {104, "dd.MM.yyyy"}, {5, "dd-MM-yy"}, {105, "dd-MM-yyyy"}, {6, "dd MMM yy"}, {106, "dd MMM yyyy"},
        {7, "MMM dd, yy"}, {107, "MMM dd, yyyy"}, {8, "HH:mm:ss"}, {108, "HH:mm:ss"}, {24, "HH:mm:ss"}, {10, "MM-dd-yy"}, {110, "MM-dd-yyyy"},
        {11, "yy/MM/dd"}, {111, "yyyy/MM/dd"}, {12, "yyMMdd"}, {112, "yyyyMMdd"}, {13, "dd MMM yyyy HH:mm:ss:fff"}, {113, "dd MMM yyyy HH:mm:ss:fff"},
        {14, "HH:mm:ss:fff"}, {114, "HH:mm:ss:fff"}, {20, "yyyy-MM-dd HH:mm:ss"}, {120, "yyyy-MM-dd HH:mm:ss"}, {21, DateFormat}, {121, DateFormat},
        {23, "yyyy-MM-dd"}, {126, "yyyy-MM-ddTHH:mm:ss.fff"}, {127, "yyyy-MM-ddTHH:mm:ss.fff"}}

    ' A date as text in one of CONVERT's styles; 0 (and 100) is "Jan  5 2024 12:00AM".
    Public Function DateToString(d As DateTime, style As Integer) As String
        Dim f As String = Nothing
        If Styles.TryGetValue(style, f) Then Return d.ToString(f, CultureInfo.InvariantCulture)
        ' Any style not in the table falls back to the style 0 form, unlike SQL Server, which
        ' rejects a style number it does not know.
        Dim h = d.Hour Mod 12
        Dim time = CStr(If(h = 0, 12, h)).PadLeft(2) & d.ToString(":mm", CultureInfo.InvariantCulture) & If(d.Hour < 12, "AM", "PM")
        If style = 9 OrElse style = 109 Then time = CStr(If(h = 0, 12, h)).PadLeft(2) & d.ToString(":mm:ss:fff", CultureInfo.InvariantCulture) & If(d.Hour < 12, "AM", "PM")
        Return d.ToString("MMM ", CultureInfo.InvariantCulture) & CStr(d.Day).PadLeft(2) & " " & d.Year & " " & time
    End Function
End Module
