' Stand-in for SQL Server: the part of the TDS protocol that System.Data.SqlClient speaks
' (pre-login without encryption, login, SQL batches, RPC calls, transactions, attention, answers).
Imports System.Net.Sockets

' One client connection: reads requests, hands them to the engine and writes the answer tokens.
Friend Class TdsSession
    Inherits Sink
    Private ReadOnly _client As TcpClient
    Private ReadOnly _stream As NetworkStream
    Private ReadOnly _engine As Engine
    Private ReadOnly _session As Session
    Private _out As New MemoryStream()
    Private _inProc As Boolean
    Private _clientTran As Boolean
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private Shared ReadOnly Latin1 As Encoding = Encoding.GetEncoding(1252)

    Public Sub New(client As TcpClient, engine As Engine, id As Integer)
        _client = client : _stream = client.GetStream() : _engine = engine
        _session = New Session With {.Id = id}
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Integer
                Dim msg = ReadMessage(type)
                If msg Is Nothing Then Exit Do
                Dim r As New BinaryReader(New MemoryStream(msg), Encoding.Unicode)
                Select Case type
                    Case 18 : PreLogin()
                    ' Any login is accepted without checking the user, password or requested
                    ' database, and the session is always put in the database App. SQL Server
                    ' authenticates the login and uses the database it names.
                    Case 16 : LoginAck()
                    Case 1 : SkipHeaders(r) : Request(Sub() _engine.RunBatch(Encoding.Unicode.GetString(msg, CInt(r.BaseStream.Position), msg.Length - CInt(r.BaseStream.Position)), _session, Me))
                    Case 3 : SkipHeaders(r) : Rpc(r, msg.Length)
                    Case 14 : SkipHeaders(r) : Transaction(r)
                    ' Attention is answered at once with a DONE that carries the attention bit.
                    ' Each request runs to completion on this same thread before the next message
                    ' is read, so nothing is cancelled, whereas SQL Server stops the running
                    ' batch.
                    Case 6 : Done(&HFD, &H20, 0, 0) : Flush()
                    ' Other message types, such as bulk load, end the connection through an
                    ' IOException, which Run does not log; SQL Server serves them.
                    Case Else : Throw New IOException("TDS packet type " & type & " is not served by the stand-in")
                End Select
            Loop
        Catch ex As Exception
            If Not TypeOf ex Is IOException AndAlso Not TypeOf ex Is ObjectDisposedException Then Console.WriteLine("Connection " & _session.Id & " closed: " & ex.ToString())
        Finally
            _engine.EndSession(_session)
            _client.Close()
        End Try
    End Sub

    ' A message is one or more packets: 8-byte header (type, status, length big-endian, ...), last one with status bit 1.
    Private Function ReadMessage(ByRef type As Integer) As Byte()
        Dim body As New MemoryStream()
        Do
            Dim h = ReadExact(8)
            If h Is Nothing Then Return Nothing
            type = h(0)
            If (h(1) And 8) <> 0 Then _engine.EndSession(_session) : _session.Reset()
            Dim data = ReadExact(h(2) * 256 + h(3) - 8)
            If data Is Nothing Then Return Nothing
            body.Write(data, 0, data.Length)
            If (h(1) And 1) <> 0 Then Return body.ToArray()
        Loop
    End Function

    Private Function ReadExact(n As Integer) As Byte()
        Dim b(n - 1) As Byte, got = 0
        While got < n
            Dim k = _stream.Read(b, got, n - got)
            If k <= 0 Then Return Nothing
            got += k
        End While
        Return b
    End Function

    Private Sub Flush()
        Dim data = _out.ToArray() : _out = New MemoryStream()
        Dim pos = 0, id = 1
        Do
            Dim n = Math.Min(4088, data.Length - pos)
            Dim last = pos + n >= data.Length
            Dim h As Byte() = {4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), 0, CByte(_session.Id And 255), CByte(id And 255), 0}
            _stream.Write(h, 0, 8) : _stream.Write(data, pos, n)
            pos += n : id += 1
        Loop Until pos >= data.Length
    End Sub

    Private Sub PreLogin()
        ' options: version (6 bytes), encryption (not supported), instance, mars; then the terminator
        Dim opts As Byte() = {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF, 12, 0, 7, &HD0, 0, 0, 2, 0, 0}
        _out.Write(opts, 0, opts.Length) : Flush()
    End Sub

    Private Sub LoginAck()
        Dim t As New MemoryStream(), w As New BinaryWriter(t, Encoding.Unicode)
        w.Write(CByte(1)) : w.Write(New Byte() {&H74, 0, 0, 4}) : BVarChar(w, "Microsoft SQL Server") : w.Write(New Byte() {12, 0, 7, &HD0})
        Token(&HAD, t.ToArray())
        EnvChange(1, Str("App"), Str("master"))
        EnvChange(7, Collation, New Byte() {})
        EnvChange(4, Str("4096"), Str("4096"))
        Done(&HFD, 0, 0, 0) : Flush()
    End Sub

    Private Shared Function Str(s As String) As Byte()
        Return Encoding.Unicode.GetBytes(s)
    End Function

    Private Sub EnvChange(type As Byte, newValue As Byte(), oldValue As Byte())
        Dim nChars = If(type = 7 OrElse type >= 8, 1, 2)
        Dim b As New List(Of Byte) From {type, CByte(newValue.Length \ nChars)}
        b.AddRange(newValue) : b.Add(CByte(oldValue.Length \ nChars)) : b.AddRange(oldValue)
        Token(&HE3, b.ToArray())
    End Sub

    Private Sub Token(kind As Byte, body As Byte())
        _out.WriteByte(kind) : _out.WriteByte(CByte(body.Length And 255)) : _out.WriteByte(CByte(body.Length >> 8))
        _out.Write(body, 0, body.Length)
    End Sub

    Private Shared Sub BVarChar(w As BinaryWriter, s As String)
        w.Write(CByte(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Private Shared Sub SkipHeaders(r As BinaryReader)
        Dim total = r.ReadInt32()
        ' The ALL_HEADERS block, with its transaction descriptor, is skipped unread, so a request
        ' always uses the session's own transaction, while SQL Server ties the request to the
        ' descriptor it names.
        r.BaseStream.Position = total
    End Sub

    ' Runs one request; an error ends it with an ERROR token and a DONE that says so.
    Private Sub Request(work As Action, Optional final As Byte = &HFD)
        Dim status = 0
        Try
            work()
        Catch ex As SqlError
            Message(ex, False) : status = 2
        Catch ex As Exception When Not TypeOf ex Is IOException
            Message(New SqlError("The SQL Server stand-in failed: " & ex.Message), False) : status = 2
        End Try
        ' An error ends the session's transaction, so that no other connection's work waits on it.
        If status = 2 AndAlso _session.TranCount > 0 Then
            ' Any failed request rolls back an open transaction here, while SQL Server leaves it
            ' open after most statement errors unless XACT_ABORT is on.
            _engine.Transaction(_session, "ROLLBACK")
            If _clientTran Then EnvChange(10, New Byte() {}, BitConverter.GetBytes(CLng(_session.Id)))
            _clientTran = False
        End If
        Done(final, status, 0, 0)
        Flush()
    End Sub

    ' RPC: procedure name (or id 10, sp_executesql), option flags, then the parameters.
    Private Sub Rpc(r As BinaryReader, length As Integer)
        Dim ps As New List(Of RpcParam)
        Dim nameLen = r.ReadUInt16()
        ' Of the procedure ids SQL Server knows, only 10 is recognised; any other id is passed on
        ' as sp_unknown.
        Dim name = If(nameLen = &HFFFF, If(r.ReadUInt16() = 10, "sp_executesql", "sp_unknown"), New String(r.ReadChars(nameLen)))
        r.ReadUInt16()
        While r.BaseStream.Position < length
            Dim flag = r.ReadByte()
            If flag = &HFF OrElse flag = &H80 Then Throw New IOException("RPC batches are not served by the stand-in")
            Dim p As New RpcParam With {.Name = New String(r.ReadChars(flag)), .IsOutput = (r.ReadByte() And 1) <> 0}
            p.Info = ReadTypeInfo(r)
            p.Value = ReadValue(r, p.Info)
            p.Type = p.Info.SqlType
            ps.Add(p)
        End While
        _inProc = True
        Dim rs As Integer? = Nothing
        Request(Sub()
                    Try
                        rs = _engine.RunRpc(name, ps, _session, Me)
                    Finally
                        If rs.HasValue Then
                            Dim t As New MemoryStream() : Dim w As New BinaryWriter(t) : w.Write(rs.Value)
                            _out.WriteByte(&H79) : _out.Write(t.ToArray(), 0, 4)
                            For i = 0 To ps.Count - 1
                                If ps(i).IsOutput Then ReturnValue(i, ps(i))
                            Next
                        End If
                        _inProc = False
                    End Try
                End Sub, &HFE)
    End Sub

    Private Sub ReturnValue(ordinal As Integer, p As RpcParam)
        Dim w As New BinaryWriter(_out, Encoding.Unicode)
        w.Write(CByte(&HAC)) : w.Write(CUShort(ordinal)) : BVarChar(w, p.Name) : w.Write(CByte(1)) : w.Write(0) : w.Write(CUShort(0))
        Dim col As New Column With {.Name = p.Name, .Type = p.Type}
        WriteTypeInfo(w, col, p.Info)
        WriteValue(w, col, Values.ToType(p.Value, p.Type), p.Info)
    End Sub

    ' Transaction manager requests: begin (5), commit (7), rollback (8).
    Private Sub Transaction(r As BinaryReader)
        Dim kind = r.ReadUInt16()
        Dim descriptor = BitConverter.GetBytes(CLng(_session.Id))
        Request(Sub()
                    Select Case kind
                        Case 5 : _engine.Transaction(_session, "BEGIN") : EnvChange(8, descriptor, New Byte() {}) : _clientTran = True
                        Case 7 : _engine.Transaction(_session, "COMMIT") : EnvChange(9, New Byte() {}, descriptor) : _clientTran = False
                        Case 8 : _engine.Transaction(_session, "ROLLBACK") : EnvChange(10, New Byte() {}, descriptor) : _clientTran = False
                        Case Else : Throw New SqlError("Transaction request " & kind & " is not supported by the stand-in.")
                    End Select
                End Sub)
    End Sub

    ' ---- answers ----

    Public Overrides Sub Result(rs As ResultSet)
        Dim w As New BinaryWriter(_out, Encoding.Unicode)
        w.Write(CByte(&H81)) : w.Write(CUShort(rs.Columns.Count))
        For Each c In rs.Columns
            ' An nvarchar or varbinary column goes out as a MAX (PLP) column only when some row
            ' holds over 4000 characters or 8000 bytes, so its metadata depends on the data,
            ' unlike SQL Server, which takes it from the declared type.
            If c.Type = "nvarchar" OrElse c.Type = "varbinary" Then c.Plp = rs.Rows.Any(Function(row) TypeOf row(rs.Columns.IndexOf(c)) Is String AndAlso CStr(row(rs.Columns.IndexOf(c))).Length > 4000 OrElse TypeOf row(rs.Columns.IndexOf(c)) Is Byte() AndAlso CType(row(rs.Columns.IndexOf(c)), Byte()).Length > 8000)
            w.Write(0) : w.Write(CUShort(1))
            WriteTypeInfo(w, c, Nothing)
            BVarChar(w, c.Name)
        Next
        For Each row In rs.Rows
            w.Write(CByte(&HD1))
            For i = 0 To rs.Columns.Count - 1
                WriteValue(w, rs.Columns(i), Values.ToType(row(i), rs.Columns(i).Type), Nothing)
            Next
        Next
        Done(If(_inProc, &HFF, &HFD), &H11, &HC1, rs.Rows.Count)
    End Sub

    Public Overrides Sub Count(n As Long)
        Done(If(_inProc, &HFF, &HFD), If(_session.NoCount, 1, &H11), &HC3, n)
    End Sub

    Public Overrides Sub Message(e As SqlError, info As Boolean)
        Dim t As New MemoryStream(), w As New BinaryWriter(t, Encoding.Unicode)
        w.Write(e.Number) : w.Write(CByte(e.State)) : w.Write(CByte(If(info, 0, e.Severity)))
        w.Write(CUShort(e.Message.Length)) : w.Write(Encoding.Unicode.GetBytes(e.Message))
        BVarChar(w, "SqlServer") : BVarChar(w, If(e.Procedure, "")) : w.Write(e.LineNumber)
        Token(CByte(If(info, &HAB, &HAA)), t.ToArray())
    End Sub

    Private Sub Done(kind As Byte, status As Integer, cmd As Integer, rows As Long)
        Dim w As New BinaryWriter(_out)
        w.Write(kind) : w.Write(CUShort(status)) : w.Write(CUShort(cmd)) : w.Write(rows)
    End Sub

    ' ---- types: TYPE_INFO and values, as read from RPC parameters and written in answers ----

    Private Shared Function ReadTypeInfo(r As BinaryReader) As TypeInfo
        Dim t As New TypeInfo With {.Tds = r.ReadByte()}
        Select Case t.Tds
            Case &H30 : t.Len = 1 : t.SqlType = "tinyint"
            Case &H34 : t.Len = 2 : t.SqlType = "smallint"
            Case &H38 : t.Len = 4 : t.SqlType = "int"
            Case &H7F : t.Len = 8 : t.SqlType = "bigint"
            Case &H32 : t.Len = 1 : t.SqlType = "bit"
            Case &H3E : t.Len = 8 : t.SqlType = "float"
            Case &H3B : t.Len = 4 : t.SqlType = "float"
            Case &H3D : t.Len = 8 : t.SqlType = "datetime"
            Case &H3A : t.Len = 4 : t.SqlType = "datetime"
            ' money and smallmoney become decimal(19,4) and decimal(10,4), so answers never use
            ' SQL Server's money types.
            Case &H3C : t.Len = 8 : t.SqlType = "decimal(19,4)"
            Case &H7A : t.Len = 4 : t.SqlType = "decimal(10,4)"
            Case &H26 : t.Len = r.ReadByte() : t.SqlType = Choose(Array.IndexOf({1, 2, 4, 8}, t.Len) + 1, "tinyint", "smallint", "int", "bigint")
            Case &H68 : t.Len = r.ReadByte() : t.SqlType = "bit"
            Case &H6D : t.Len = r.ReadByte() : t.SqlType = "float"
            Case &H6F : t.Len = r.ReadByte() : t.SqlType = "datetime"
            Case &H6E : t.Len = r.ReadByte() : t.SqlType = If(t.Len = 4, "decimal(10,4)", "decimal(19,4)")
            Case &H6A, &H6C : t.Len = r.ReadByte() : t.Precision = r.ReadByte() : t.Scale = r.ReadByte() : t.SqlType = "decimal(" & t.Precision & "," & t.Scale & ")"
            Case &H24 : t.Len = r.ReadByte() : t.SqlType = "uniqueidentifier"
            Case &H28 : t.SqlType = "datetime"
            Case &H29, &H2A, &H2B : t.Scale = r.ReadByte() : t.SqlType = If(t.Tds = &H29, "nvarchar", "datetime")
            Case &HA7, &HAF, &HE7, &HEF : t.Len = r.ReadUInt16() : t.Collation = r.ReadBytes(5) : t.SqlType = "nvarchar"
            Case &HA5, &HAD : t.Len = r.ReadUInt16() : t.SqlType = "varbinary"
            Case &H23, &H63 : t.Len = r.ReadInt32() : t.Collation = r.ReadBytes(5) : t.SqlType = "nvarchar"
            Case &H22 : t.Len = r.ReadInt32() : t.SqlType = "varbinary"
            Case Else : Throw New IOException("TDS type " & t.Tds & " is not served by the stand-in")
        End Select
        Return t
    End Function

    Private Shared Function ReadValue(r As BinaryReader, t As TypeInfo) As Object
        Dim n As Integer
        Select Case t.Tds
            Case &H30, &H34, &H38, &H7F, &H32, &H3E, &H3B, &H3D, &H3A, &H3C, &H7A : n = t.Len
            Case &H28, &H29, &H2A, &H2B, &H26, &H68, &H6D, &H6F, &H6E, &H6A, &H6C, &H24 : n = r.ReadByte()
            Case &H23, &H63, &H22 : n = r.ReadInt32() : If n = -1 Then Return DBNull.Value
            Case Else
                If t.Len = &HFFFF Then
                    If r.ReadUInt64() = &HFFFFFFFFFFFFFFFFUL Then Return DBNull.Value
                    Dim all As New MemoryStream()
                    Do
                        Dim k = r.ReadInt32()
                        If k = 0 Then Exit Do
                        all.Write(r.ReadBytes(k), 0, k)
                    Loop
                    Return Decode(all.ToArray(), t)
                End If
                n = r.ReadUInt16() : If n = &HFFFF Then Return DBNull.Value
                Return Decode(r.ReadBytes(n), t)
        End Select
        If n = 0 AndAlso t.Tds <> &H23 AndAlso t.Tds <> &H63 AndAlso t.Tds <> &H22 Then Return DBNull.Value
        Dim b = r.ReadBytes(n)
        Select Case t.Tds
            Case &H30, &H34, &H38, &H7F, &H26
                Select Case n
                    Case 1 : Return CLng(b(0))
                    Case 2 : Return CLng(BitConverter.ToInt16(b, 0))
                    Case 4 : Return CLng(BitConverter.ToInt32(b, 0))
                    Case Else : Return BitConverter.ToInt64(b, 0)
                End Select
            Case &H32, &H68 : Return b(0) <> 0
            Case &H3E, &H3B, &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(b, 0)), BitConverter.ToDouble(b, 0))
            Case &H3D, &H3A, &H6F
                If n = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
                Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(b, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(b, 4) * 10 / 3.0))
            Case &H3C, &H7A, &H6E
                Return If(n = 4, CDec(BitConverter.ToInt32(b, 0)), CDec(CLng(BitConverter.ToInt32(b, 0)) << 32 Or BitConverter.ToUInt32(b, 4))) / 10000D
            Case &H6A, &H6C
                Dim v = 0D
                For i = n - 1 To 1 Step -1 : v = v * 256D + b(i) : Next
                v /= CDec(Math.Pow(10, t.Scale))
                Return If(b(0) = 0, -v, v)
            Case &H24 : Return New Guid(b)
            Case &H28 : Return New DateTime(1, 1, 1).AddDays(b(0) Or CInt(b(1)) << 8 Or CInt(b(2)) << 16)
            Case &H29, &H2A, &H2B
                Dim tl = n - If(t.Tds = &H29, 0, 3) - If(t.Tds = &H2B, 2, 0), ticks = 0L
                For i = tl - 1 To 0 Step -1 : ticks = ticks * 256 + b(i) : Next
                ticks *= CLng(Math.Pow(10, 7 - t.Scale))
                If t.Tds = &H29 Then Return New TimeSpan(ticks).ToString()
                ' For datetimeoffset the two offset bytes are ignored, so the value is the stored
                ' UTC time with no offset, unlike SQL Server, which keeps the offset.
                Return New DateTime(1, 1, 1).AddDays(b(tl) Or CInt(b(tl + 1)) << 8 Or CInt(b(tl + 2)) << 16).AddTicks(ticks)
            Case Else : Return Decode(b, t)
        End Select
    End Function

    Private Shared Function Decode(b As Byte(), t As TypeInfo) As Object
        Select Case t.Tds
            Case &HE7, &HEF, &H63 : Return Encoding.Unicode.GetString(b)
            ' char and varchar values are decoded as code page 1252 whatever collation came with
            ' them; SQL Server uses the collation's code page.
            Case &HA7, &HAF, &H23 : Return Latin1.GetString(b)
            Case Else : Return b
        End Select
    End Function

    ' Answers use INTN, BITN, DECIMALN, FLTN, DATETIMN, GUID, NVARCHAR and VARBINARY; an output parameter keeps the client's type.
    Private Shared Sub WriteTypeInfo(w As BinaryWriter, c As Column, info As TypeInfo)
        If info IsNot Nothing AndAlso info.Tds <> &H28 AndAlso info.Tds < &H29 OrElse info IsNot Nothing AndAlso info.Tds > &H2B Then
            Select Case info.Tds
                Case &H30, &H34, &H38, &H7F, &H26 : c.Tds = &H26 : c.Len = CInt(Choose(Array.IndexOf({"tinyint", "smallint", "int", "bigint"}, c.Type) + 1, 1, 2, 4, 8))
                Case &H32, &H68 : c.Tds = &H68 : c.Len = 1
                Case &H3E, &H3B, &H6D : c.Tds = &H6D : c.Len = 8
                Case &H3D, &H3A, &H6F : c.Tds = &H6F : c.Len = 8
                Case &H24 : c.Tds = &H24 : c.Len = 16
                Case &H3C, &H7A, &H6E, &H6A, &H6C : c.Tds = &H6A : c.Len = 17
                Case &HA5, &HAD, &H22 : c.Tds = &HA5 : c.Len = If(info.Len = &HFFFF OrElse info.Tds = &H22, &HFFFF, 8000) : c.Plp = c.Len = &HFFFF
                Case Else : c.Tds = &HE7 : c.Len = If(info.Len = &HFFFF OrElse info.Tds = &H23 OrElse info.Tds = &H63, &HFFFF, 8000) : c.Plp = c.Len = &HFFFF
            End Select
        Else
            Select Case Values.BaseType(c.Type)
                Case "int" : c.Tds = &H26 : c.Len = 4
                Case "bigint" : c.Tds = &H26 : c.Len = 8
                Case "smallint" : c.Tds = &H26 : c.Len = 2
                Case "tinyint" : c.Tds = &H26 : c.Len = 1
                Case "bit" : c.Tds = &H68 : c.Len = 1
                Case "float" : c.Tds = &H6D : c.Len = 8
                Case "datetime" : c.Tds = &H6F : c.Len = 8
                Case "uniqueidentifier" : c.Tds = &H24 : c.Len = 16
                Case "decimal" : c.Tds = &H6A : c.Len = 17
                Case "varbinary" : c.Tds = &HA5 : c.Len = If(c.Plp, &HFFFF, 8000)
                Case Else : c.Tds = &HE7 : c.Len = If(c.Plp, &HFFFF, 8000)
            End Select
        End If
        w.Write(c.Tds)
        Select Case c.Tds
            Case &H6A
                Dim ps = Values.DecimalSpec(c.Type)
                w.Write(CByte(17)) : w.Write(CByte(ps(0))) : w.Write(CByte(ps(1)))
            Case &HE7 : w.Write(CUShort(c.Len)) : w.Write(Collation)
            Case &HA5 : w.Write(CUShort(c.Len))
            Case Else : w.Write(CByte(c.Len))
        End Select
    End Sub

    Private Shared Sub WriteValue(w As BinaryWriter, c As Column, v As Object, info As TypeInfo)
        If v Is Nothing OrElse v Is DBNull.Value Then
            If c.Plp Then
                w.Write(&HFFFFFFFFFFFFFFFFUL)
            ElseIf c.Tds = &HE7 OrElse c.Tds = &HA5 Then
                w.Write(CUShort(&HFFFF))
            Else
                w.Write(CByte(0))
            End If
            Return
        End If
        Select Case c.Tds
            Case &H26
                w.Write(CByte(c.Len))
                Select Case c.Len
                    Case 1 : w.Write(CByte(CLng(v) And 255))
                    Case 2 : w.Write(CShort(v))
                    Case 4 : w.Write(CInt(v))
                    Case Else : w.Write(CLng(v))
                End Select
            Case &H68 : w.Write(CByte(1)) : w.Write(CByte(If(CBool(v), 1, 0)))
            Case &H6D : w.Write(CByte(8)) : w.Write(CDbl(v))
            Case &H6F
                Dim d = CDate(v), base As New DateTime(1900, 1, 1)
                w.Write(CByte(8)) : w.Write(CInt((d.Date - base).TotalDays)) : w.Write(CUInt(Math.Round((d - d.Date).TotalMilliseconds * 0.3)))
            Case &H24 : w.Write(CByte(16)) : w.Write(CType(v, Guid).ToByteArray())
            Case &H6A
                Dim scale = Values.DecimalSpec(c.Type)(1)
                Dim d = Decimal.Truncate(Math.Round(CDec(v), scale) * CDec(Math.Pow(10, scale)))
                Dim bits = Decimal.GetBits(Math.Abs(d))
                w.Write(CByte(17)) : w.Write(CByte(If(d < 0, 0, 1)))
                w.Write(bits(0)) : w.Write(bits(1)) : w.Write(bits(2)) : w.Write(0)
            Case Else
                Dim b = If(c.Tds = &HA5, CType(v, Byte()), Encoding.Unicode.GetBytes(CStr(v)))
                If c.Plp Then
                    w.Write(CULng(b.Length))
                    If b.Length > 0 Then w.Write(b.Length) : w.Write(b)
                    w.Write(0)
                Else
                    w.Write(CUShort(b.Length)) : w.Write(b)
                End If
        End Select
    End Sub
End Class

' A parameter of an RPC call, with the TDS type it came in.
Friend Class RpcParam
    Public Name As String
    Public Value As Object
    Public Type As String
    Public IsOutput As Boolean
    Public Info As TypeInfo
End Class

Friend Class TypeInfo
    Public Tds As Byte
    Public Len As Integer
    Public Precision As Byte
    Public Scale As Byte
    Public Collation As Byte()
    Public SqlType As String
End Class
