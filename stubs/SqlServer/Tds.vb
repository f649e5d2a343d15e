' Part of the SQL Server stand-in (see Program.vb): the TDS 7.4 protocol of one client connection:
' PRELOGIN (no encryption), LOGIN7, SQL batches, RPC (sp_executesql, sp_prepexec, stored procedures),
' transaction manager requests, attention; answers with COLMETADATA / ROW / DONE* / ERROR / ENVCHANGE.
Imports System.IO
Imports System.Net.Sockets


Public Class TdsSession
    Private ReadOnly _client As TcpClient
    Private ReadOnly _s As NetworkStream
    Private ReadOnly _engine As Engine
    Private _packetSize As Integer = 4096
    Private ReadOnly _prepared As New Dictionary(Of Integer, String())
    Private ReadOnly _log As Boolean
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private Shared ReadOnly Latin1 As Encoding = GetLatin1()

    Private Shared Function GetLatin1() As Encoding
        Try
            Return Encoding.GetEncoding(1252)
        Catch
            Return Encoding.GetEncoding(28591)
        End Try
    End Function

    Public Sub New(client As TcpClient, store As DbStore, log As Boolean)
        _client = client
        _client.NoDelay = True
        _s = client.GetStream()
        _engine = New Engine(store)
        _log = log
    End Sub

    Public Sub Run()
        Try
            While True
                Dim type As Byte, status As Byte
                Dim msg = ReadMessage(type, status)
                If msg Is Nothing Then Exit While
                Select Case type
                    ' The client's PRELOGIN message is not parsed, and the same fixed reply goes
                    ' out whatever options it asked for. SQL Server reads those options to agree
                    ' on encryption and MARS.
                    Case &H12 : SendPrelogin()
                    Case &H10 : If Not Login(msg) Then Exit While
                    Case &H1, &H3, &HE
                        If (status And &H8) <> 0 OrElse (status And &H10) <> 0 Then _engine.Reset()
                        _engine.Output.Clear()
                        Dim w As New TokenWriter()
                        Try
                            If type = &H1 Then
                                Batch(msg, w)
                            ElseIf type = &H3 Then
                                Rpc(msg, w)
                            Else
                                Tm(msg, w)
                            End If
                        Catch ex As Exception
                            Console.Error.WriteLine("SqlServer stand-in: request failed: " & ex.ToString())
                            w = New TokenWriter()
                            w.Err(40000, 1, 16, "The SQL Server stand-in could not process the request: " & ex.Message)
                            w.Done(&HFD, &H2, 0, 0)
                        End Try
                        Send(&H4, w.ToArray())
                    ' An attention only gets the acknowledging DONE. Each request here is answered
                    ' in full before the next message is read, so nothing is left running to
                    ' cancel, unlike SQL Server, which stops the request in progress.
                    Case &H6
                        Dim w As New TokenWriter()
                        w.Done(&HFD, &H20, 0, 0)
                        Send(&H4, w.ToArray())
                    Case Else
                        Exit While
                End Select
            End While
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("SqlServer stand-in: session ended: " & ex.ToString())
        Finally
            _engine.Shutdown()
            _client.Close()
        End Try
    End Sub

    ' ------------------------------------------------------------ packets

    Private Function ReadExact(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Dim got = 0
        While got < n
            Dim k = _s.Read(b, got, n - got)
            If k <= 0 Then Return Nothing
            got += k
        End While
        Return b
    End Function

    Private Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim ms As New MemoryStream()
        Dim first = True
        While True
            Dim h = ReadExact(8)
            If h Is Nothing Then Return Nothing
            If first Then type = h(0) : status = h(1) : first = False
            Dim len = (CInt(h(2)) << 8) Or h(3)
            If len < 8 Then Return Nothing
            Dim body = ReadExact(len - 8)
            If body Is Nothing Then Return Nothing
            ms.Write(body, 0, body.Length)
            If (h(1) And 1) <> 0 Then Exit While
        End While
        Return ms.ToArray()
    End Function

    Private Sub Send(type As Byte, data As Byte())
        Dim max = _packetSize - 8
        Dim pos = 0, id As Byte = 1
        Do
            Dim n = Math.Min(max, data.Length - pos)
            Dim last = pos + n >= data.Length
            Dim p(n + 7) As Byte
            p(0) = type
            p(1) = If(last, CByte(1), CByte(0))
            p(2) = CByte((n + 8) >> 8) : p(3) = CByte((n + 8) And &HFF)
            ' The SPID bytes of the header are always 0 here, whereas SQL Server puts the
            ' session's process id there.
            p(4) = 0 : p(5) = 0 : p(6) = id : p(7) = 0
            Buffer.BlockCopy(data, pos, p, 8, n)
            _s.Write(p, 0, p.Length)
            pos += n
            id = CByte((id + 1) And &HFF)
            If last Then Exit Do
        Loop
        _s.Flush()
    End Sub

    ' ------------------------------------------------------------ login

    Private Sub SendPrelogin()
        ' VERSION 15.0.2000, ENCRYPTION = ENCRYPT_NOT_SUP, INSTOPT, THREADID (empty), MARS off
        Dim opts As Byte() = {0, 1, 2, 3, 4}
        Dim data As Byte()() = {New Byte() {15, 0, 7, &HD0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {}, New Byte() {0}}
        Dim ms As New MemoryStream()
        Dim off = opts.Length * 5 + 1
        For i = 0 To opts.Length - 1
            ms.WriteByte(opts(i))
            ms.WriteByte(CByte(off >> 8)) : ms.WriteByte(CByte(off And &HFF))
            ms.WriteByte(0) : ms.WriteByte(CByte(data(i).Length))
            off += data(i).Length
        Next
        ms.WriteByte(&HFF)
        For Each d In data : ms.Write(d, 0, d.Length) : Next
        Send(&H4, ms.ToArray())
    End Sub

    Private Shared Function LoginString(m As Byte(), at As Integer) As String
        Dim off = BitConverter.ToUInt16(m, at), len = BitConverter.ToUInt16(m, at + 2)
        If len = 0 OrElse off + len * 2 > m.Length Then Return ""
        Return Encoding.Unicode.GetString(m, off, len * 2)
    End Function

    Private Function Login(m As Byte()) As Boolean
        Dim requested = CInt(BitConverter.ToUInt32(m, 8))
        ' The LOGIN7 password field is never read, so any password is accepted. SQL Server checks
        ' it and fails the login with error 18456.
        Dim user = LoginString(m, 40)
        Dim database = LoginString(m, 68)
        Dim w As New TokenWriter()
        Dim err = _engine.Login(database)
        If err IsNot Nothing Then
            w.Err(err.Number, 1, err.Severity, err.Message)
            w.Err(18456, 1, 14, "Login failed for user '" & user & "'.")
            w.Done(&HFD, &H2, 0, 0)
            Send(&H4, w.ToArray())
            Return False
        End If
        w.EnvString(1, _engine.Db, "master")
        w.Info(5701, 2, 0, "Changed database context to '" & _engine.Db & "'.")
        w.EnvBytes(7, Collation, New Byte() {})
        w.EnvString(2, "us_english", "")
        w.Info(5703, 1, 0, "Changed language setting to us_english.")
        w.LoginAck()
        If requested >= 512 AndAlso requested <= 32767 Then
            w.EnvString(4, requested.ToString(), _packetSize.ToString())
            _packetSize = requested
        End If
        w.Done(&HFD, 0, 0, 0)
        Send(&H4, w.ToArray())
        Return True
    End Function

    ' ------------------------------------------------------------ requests

    Private Shared Function SkipHeaders(m As Byte()) As Integer
        If m.Length >= 4 Then
            Dim total = BitConverter.ToInt32(m, 0)
            If total >= 4 AndAlso total <= m.Length Then Return total
        End If
        Return 0
    End Function

    Private Sub Batch(m As Byte(), w As TokenWriter)
        Dim p = SkipHeaders(m)
        Dim sql = Encoding.Unicode.GetString(m, p, m.Length - p)
        If _log Then Console.WriteLine("[batch " & _engine.Db & "] " & sql)
        _engine.RunBatch(sql, Nothing)
        WriteResults(w, False)
        w.Done(&HFD, If(HasError(), &H2, 0), 0, 0)
    End Sub

    Private Function HasError() As Boolean
        Return _engine.Output.Any(Function(r) r.Kind = RK.Err AndAlso r.Severity > 10)
    End Function

    ''' <summary>Results, errors and environment changes in order; each result set or count ends with DONE(IN PROC).</summary>
    Private Sub WriteResults(w As TokenWriter, inProc As Boolean)
        Dim tok As Byte = If(inProc, CByte(&HFF), CByte(&HFD))
        For Each r In _engine.Output
            Select Case r.Kind
                Case RK.Rows
                    w.ColMetadata(r.Cols)
                    For Each row In r.Rows : w.Row(r.Cols, row) : Next
                    w.Done(tok, &H11, r.CurCmd, r.Rows.Count)
                Case RK.Count
                    w.Done(tok, &H11, r.CurCmd, r.Count)
                Case RK.Err
                    w.Err(r.Number, 1, r.Severity, r.Message)
                    If r.Severity > 10 Then w.Done(tok, &H3, 0, 0)
                Case RK.Info
                    w.Info(r.Number, 1, r.Severity, r.Message)
                Case RK.EnvDb
                    w.EnvString(1, r.NewDb, r.OldDb)
                Case RK.TranBegin
                    w.EnvBytes(8, BitConverter.GetBytes(r.TranId), New Byte() {})
                Case RK.TranCommit
                    w.EnvBytes(9, New Byte() {}, BitConverter.GetBytes(r.TranId))
                Case RK.TranRollback
                    w.EnvBytes(10, New Byte() {}, BitConverter.GetBytes(r.TranId))
            End Select
        Next
    End Sub

    Private Sub Tm(m As Byte(), w As TokenWriter)
        Dim p = SkipHeaders(m)
        Dim req = BitConverter.ToUInt16(m, p)
        Select Case req
            Case 5 : _engine.TmBegin()
            Case 7
                _engine.TmCommit()
                ' fBeginXact: commit and begin a new one
                Dim nameLen = If(p + 2 < m.Length, m(p + 2), CByte(0))
                Dim flagAt = p + 3 + nameLen * 2
                If flagAt < m.Length AndAlso (m(flagAt) And 1) <> 0 Then _engine.TmBegin()
            Case 8
                ' The transaction name that follows is only skipped over and never passed to the
                ' engine. In SQL Server, a rollback request that carries a savepoint name rolls
                ' back only to that savepoint.
                _engine.TmRollback()
                Dim nameLen = If(p + 2 < m.Length, m(p + 2), CByte(0))
                Dim flagAt = p + 3 + nameLen * 2
                If flagAt < m.Length AndAlso (m(flagAt) And 1) <> 0 Then _engine.TmBegin()
            Case Else
                ' Requests that SQL Server carries out, such as saving a transaction point, end
                ' here in error 40000.
                _engine.Output.Add(New Result With {.Kind = RK.Err, .Number = 40000, .Severity = 16, .Message = "This transaction request is not supported by this SQL Server stand-in."})
        End Select
        WriteResults(w, False)
        w.Done(&HFD, If(HasError(), &H2, 0), 0, 0)
    End Sub

    Private Sub Rpc(m As Byte(), w As TokenWriter)
        Dim r As New BinaryReader(New MemoryStream(m), Encoding.Unicode)
        r.BaseStream.Position = SkipHeaders(m)
        Dim first = True
        While r.BaseStream.Position < m.Length
            If Not first Then
                Dim sep = r.ReadByte()
                If sep <> &H80 AndAlso sep <> &HFF Then Exit While
            End If
            first = False
            Dim nameLen = r.ReadUInt16()
            Dim name As String
            Dim procId = 0
            If nameLen = &HFFFF Then
                procId = r.ReadUInt16()
                name = ""
            Else
                name = Encoding.Unicode.GetString(r.ReadBytes(nameLen * 2))
            End If
            ' The option flags are dropped, so a request that asks for results without metadata
            ' still gets COLMETADATA, unlike SQL Server.
            r.ReadUInt16() ' option flags
            Dim ps As New List(Of RpcParam)
            While r.BaseStream.Position < m.Length
                Dim nx = m(CInt(r.BaseStream.Position))
                If nx = &H80 OrElse nx = &HFF Then Exit While
                ps.Add(ReadParam(r))
            End While
            _engine.Output.Clear()
            ' Only the last part of the procedure name is kept. A database- or schema-qualified
            ' name therefore runs against the session's current database, where SQL Server
            ' resolves the qualified name.
            Dim bare = name.Split("."c).Last().Trim("["c, "]"c)
            If procId = 10 OrElse bare.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                Dim sql = TsqlFunctions.ToText(Engine.ToDb(ps(0).Value))
                If _log Then Console.WriteLine("[rpc " & _engine.Db & "] " & sql)
                ' The second parameter, sp_executesql's declaration list, is skipped. The
                ' arguments keep the types the client sent instead of being converted to the
                ' declared types as SQL Server does.
                Dim args = ps.Skip(2).ToList()
                _engine.RunBatch(sql, args)
                FinishProc(w, 0, args)
            ElseIf procId = 13 OrElse procId = 11 OrElse bare.Equals("sp_prepexec", StringComparison.OrdinalIgnoreCase) OrElse bare.Equals("sp_prepare", StringComparison.OrdinalIgnoreCase) Then
                Dim handle = _prepared.Count + 1
                Dim sql = TsqlFunctions.ToText(Engine.ToDb(ps(2).Value))
                _prepared(handle) = {sql}
                ps(0).Value = CLng(handle) : ps(0).Kind = TypeClass.Int
                Dim args = ps.Skip(3).ToList()
                If procId = 13 OrElse bare.Equals("sp_prepexec", StringComparison.OrdinalIgnoreCase) Then _engine.RunBatch(sql, args)
                FinishProc(w, 0, {ps(0)}.Concat(args).ToList())
            ElseIf procId = 12 OrElse bare.Equals("sp_execute", StringComparison.OrdinalIgnoreCase) Then
                Dim h = CInt(TsqlFunctions.ToNum(Engine.ToDb(ps(0).Value)))
                Dim args = ps.Skip(1).ToList()
                If _prepared.ContainsKey(h) Then
                    _engine.RunBatch(_prepared(h)(0), args)
                Else
                    _engine.Output.Add(New Result With {.Kind = RK.Err, .Number = 8179, .Severity = 16, .Message = "Could not find prepared statement with handle " & h & "."})
                End If
                FinishProc(w, 0, args)
            ElseIf procId = 15 OrElse bare.Equals("sp_unprepare", StringComparison.OrdinalIgnoreCase) Then
                _prepared.Remove(CInt(TsqlFunctions.ToNum(Engine.ToDb(ps(0).Value))))
                FinishProc(w, 0, New List(Of RpcParam))
            ElseIf procId <> 0 Then
                _engine.Output.Add(New Result With {.Kind = RK.Err, .Number = 40000, .Severity = 16, .Message = "System procedure " & procId & " is not supported by this SQL Server stand-in."})
                FinishProc(w, 0, New List(Of RpcParam))
            Else
                If _log Then Console.WriteLine("[proc " & _engine.Db & "] " & name)
                Dim status = _engine.RunProc(bare, ps)
                FinishProc(w, status, ps)
            End If
        End While
    End Sub

    Private Sub FinishProc(w As TokenWriter, status As Integer, ps As List(Of RpcParam))
        WriteResults(w, True)
        Dim err = HasError()
        If Not err Then
            w.ReturnStatus(status)
            Dim ord = 0
            For Each p In ps
                If p.IsOutput Then w.ReturnValue(ord, p)
                ord += 1
            Next
        End If
        w.Done(&HFE, If(err, &H2, 0), 0, 0)
    End Sub

    ' ------------------------------------------------------------ parameter values from the client

    Private Function ReadParam(r As BinaryReader) As RpcParam
        Dim nl = r.ReadByte()
        Dim p As New RpcParam With {.Name = Encoding.Unicode.GetString(r.ReadBytes(nl * 2))}
        Dim st = r.ReadByte()
        p.IsOutput = (st And 1) <> 0
        Dim type = r.ReadByte()
        Dim len = 0, prec = 0, scale = 0
        Select Case type
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 ' INTN BITN FLTN MONEYN DATETIMN GUID
                len = r.ReadByte()
            Case &H6A, &H6C ' DECIMALN NUMERICN
                len = r.ReadByte() : prec = r.ReadByte() : scale = r.ReadByte()
            Case &H29, &H2A, &H2B ' TIME DATETIME2 DATETIMEOFFSET
                scale = r.ReadByte()
            Case &H28 ' DATE
            Case &HE7, &HA7, &HAF, &HEF ' NVARCHAR VARCHAR CHAR NCHAR
                len = r.ReadUInt16() : r.ReadBytes(5)
            Case &HA5, &HAD ' VARBINARY BINARY
                len = r.ReadUInt16()
            Case &H23, &H63 ' TEXT NTEXT
                len = r.ReadInt32() : r.ReadBytes(5)
            Case &H22 ' IMAGE
                len = r.ReadInt32()
            Case &HF1 ' XML
                If r.ReadByte() <> 0 Then
                    r.ReadBytes(r.ReadByte() * 2) : r.ReadBytes(r.ReadByte() * 2) : r.ReadBytes(r.ReadUInt16() * 2)
                End If
                len = &HFFFF
            Case &H30, &H32, &H34, &H38, &H7F, &H3B, &H3E, &H3D, &H3A, &H3C, &H7A, &H1F
            Case Else
                ' Other parameter types, such as sql_variant, table-valued or CLR types, throw
                ' here. Run turns that into error 40000 for the whole request, while SQL Server
                ' accepts them.
                Throw New IOException("TDS type 0x" & type.ToString("X2") & " is not supported")
        End Select
        p.Value = ReadValue(r, type, len, scale)
        ' the type the client declared, for echoing an output value
        Select Case type
            Case &H26, &H30, &H34, &H38, &H7F
                p.Kind = If(type = &H7F OrElse len = 8, TypeClass.BigInt, TypeClass.Int) : p.SqlType = If(p.Kind = TypeClass.BigInt, "bigint", "int")
            Case &H68, &H32 : p.Kind = TypeClass.Bit : p.SqlType = "bit"
            Case &H6D, &H3B, &H3E : p.Kind = TypeClass.Float : p.SqlType = "float"
            Case &H6A, &H6C : p.Kind = TypeClass.Dec : p.Prec = prec : p.Scale = scale : p.SqlType = "decimal(" & prec & "," & scale & ")"
            Case &H6E, &H3C, &H7A : p.Kind = TypeClass.Dec : p.Prec = 19 : p.Scale = 4 : p.SqlType = "money"
            Case &H6F, &H3D, &H3A, &H28, &H2A, &H2B : p.Kind = TypeClass.DateT : p.SqlType = "datetime"
            Case &HA5, &HAD, &H22 : p.Kind = TypeClass.Bin : p.IsMax = (len = &HFFFF OrElse type = &H22) : p.SqlType = "varbinary(max)"
            Case Else : p.Kind = TypeClass.Text : p.IsMax = (len = &HFFFF OrElse type = &H23 OrElse type = &H63 OrElse type = &HF1) : p.SqlType = "nvarchar(max)"
        End Select
        Return p
    End Function

    Private Shared Function ReadPlp(r As BinaryReader) As Byte()
        Dim total = r.ReadUInt64()
        If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim ms As New MemoryStream()
        While True
            Dim n = r.ReadInt32()
            If n = 0 Then Exit While
            Dim b = r.ReadBytes(n)
            ms.Write(b, 0, b.Length)
        End While
        Return ms.ToArray()
    End Function

    Private Shared Function ReadValue(r As BinaryReader, type As Byte, len As Integer, scale As Integer) As Object
        Select Case type
            Case &H1F : Return DBNull.Value
            Case &H30 : Return CLng(r.ReadByte())
            Case &H32 : Return r.ReadByte() <> 0
            Case &H34 : Return CLng(r.ReadInt16())
            Case &H38 : Return CLng(r.ReadInt32())
            Case &H7F : Return r.ReadInt64()
            Case &H3B : Return CDbl(r.ReadSingle())
            Case &H3E : Return r.ReadDouble()
            Case &H3D : Return ReadDateTime(r, 8)
            Case &H3A : Return ReadDateTime(r, 4)
            Case &H3C : Return ReadMoney(r, 8)
            Case &H7A : Return ReadMoney(r, 4)
        End Select
        Dim isPlp = (len = &HFFFF AndAlso (type = &HE7 OrElse type = &HA7 OrElse type = &HA5 OrElse type = &HAD OrElse type = &HAF OrElse type = &HEF)) OrElse type = &HF1
        If isPlp Then
            Dim b = ReadPlp(r)
            If b Is Nothing Then Return DBNull.Value
            If type = &HA5 OrElse type = &HAD Then Return b
            If type = &HA7 OrElse type = &HAF Then Return Latin1.GetString(b)
            Return Encoding.Unicode.GetString(b)
        End If
        Select Case type
            Case &HE7, &HA7, &HAF, &HEF, &HA5, &HAD
                Dim n = r.ReadUInt16()
                If n = &HFFFF Then Return DBNull.Value
                Dim b = r.ReadBytes(n)
                If type = &HA5 OrElse type = &HAD Then Return b
                If type = &HA7 OrElse type = &HAF Then Return Latin1.GetString(b)
                Return Encoding.Unicode.GetString(b)
            Case &H23, &H63, &H22
                Dim n = r.ReadInt32()
                If n = -1 Then Return DBNull.Value
                Dim b = r.ReadBytes(n)
                If type = &H22 Then Return b
                If type = &H23 Then Return Latin1.GetString(b)
                Return Encoding.Unicode.GetString(b)
        End Select
        Dim vl = r.ReadByte()
        If vl = 0 Then Return DBNull.Value
        Select Case type
            Case &H26
                Select Case vl
                    Case 1 : Return CLng(r.ReadByte())
                    Case 2 : Return CLng(r.ReadInt16())
                    Case 4 : Return CLng(r.ReadInt32())
                    Case Else : Return r.ReadInt64()
                End Select
            Case &H68 : Return r.ReadByte() <> 0
            Case &H6D : Return If(vl = 4, CDbl(r.ReadSingle()), r.ReadDouble())
            Case &H6E : Return ReadMoney(r, vl)
            Case &H6F : Return ReadDateTime(r, vl)
            Case &H24 : Return New Guid(r.ReadBytes(16))
            Case &H6A, &H6C
                Dim positive = r.ReadByte() = 1
                Dim mag = r.ReadBytes(vl - 1)
                Dim ints(3) As Integer
                For i = 0 To Math.Min(3, (mag.Length \ 4) - 1) : ints(i) = BitConverter.ToInt32(mag, i * 4) : Next
                If ints(3) <> 0 Then Return CDbl(New Numerics.BigInteger(mag)) * If(positive, 1, -1) / Math.Pow(10, scale)
                Return New Decimal(ints(0), ints(1), ints(2), Not positive, CByte(scale))
            Case &H28
                Dim b = r.ReadBytes(3)
                Return New DateTime(1, 1, 1).AddDays(b(0) Or (CInt(b(1)) << 8) Or (CInt(b(2)) << 16))
            Case &H29, &H2A, &H2B
                Dim b = r.ReadBytes(vl)
                Dim tlen = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                Dim t As Long = 0
                For i = tlen - 1 To 0 Step -1 : t = (t << 8) Or b(i) : Next
                Dim ts = TimeSpan.FromTicks(CLng(t * Math.Pow(10, 7 - scale)))
                If type = &H29 Then Return ts
                Dim days = b(tlen) Or (CInt(b(tlen + 1)) << 8) Or (CInt(b(tlen + 2)) << 16)
                Dim d = New DateTime(1, 1, 1).AddDays(days).Add(ts)
                If type = &H2B Then d = d.AddMinutes(BitConverter.ToInt16(b, tlen + 3))
                Return d
        End Select
        Throw New IOException("TDS value of type 0x" & type.ToString("X2") & " is not supported")
    End Function

    Private Shared Function ReadDateTime(r As BinaryReader, n As Integer) As DateTime
        If n = 4 Then
            Dim days = r.ReadUInt16(), mins = r.ReadUInt16()
            Return New DateTime(1900, 1, 1).AddDays(days).AddMinutes(mins)
        End If
        Dim d = r.ReadInt32(), t = r.ReadUInt32()
        Return New DateTime(1900, 1, 1).AddDays(d).AddMilliseconds(Math.Round(t * 10.0 / 3.0))
    End Function

    Private Shared Function ReadMoney(r As BinaryReader, n As Integer) As Decimal
        If n = 4 Then Return r.ReadInt32() / 10000D
        Dim hi = r.ReadInt32(), lo = r.ReadUInt32()
        Return ((CLng(hi) << 32) Or lo) / 10000D
    End Function

End Class

''' <summary>Builds the token stream of one server reply.</summary>
Public Class TokenWriter
    Private ReadOnly _ms As New MemoryStream()
    Private ReadOnly _w As BinaryWriter
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private Shared ReadOnly Day0 As New DateTime(1900, 1, 1)

    Public Sub New()
        _w = New BinaryWriter(_ms, Encoding.Unicode)
    End Sub

    Public Function ToArray() As Byte()
        _w.Flush()
        Return _ms.ToArray()
    End Function

    Private Sub BVarchar(s As String)
        s = If(s, "")
        If s.Length > 255 Then s = s.Substring(0, 255)
        _w.Write(CByte(s.Length))
        _w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Private Sub UsVarchar(s As String)
        s = If(s, "")
        If s.Length > 32000 Then s = s.Substring(0, 32000)
        _w.Write(CUShort(s.Length))
        _w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub Done(token As Byte, status As Integer, curCmd As Integer, count As Long)
        _w.Write(token)
        _w.Write(CUShort(status))
        _w.Write(CUShort(curCmd))
        _w.Write(count)
    End Sub

    Private Sub Message(token As Byte, number As Integer, state As Byte, cls As Byte, text As String)
        Dim server = Environment.MachineName
        Dim len = 4 + 1 + 1 + 2 + text.Length * 2 + 1 + server.Length * 2 + 1 + 4
        _w.Write(token)
        _w.Write(CUShort(len))
        _w.Write(number)
        _w.Write(state)
        _w.Write(cls)
        UsVarchar(text)
        BVarchar(server)
        BVarchar("")
        ' The line number is always 1 and the procedure name written just above is always empty.
        ' SQL Server reports where the message arose.
        _w.Write(1)
    End Sub

    Public Sub Err(number As Integer, state As Byte, cls As Byte, text As String)
        If text.Length > 32000 Then text = text.Substring(0, 32000)
        Message(&HAA, number, state, Math.Max(CByte(11), cls), text)
    End Sub

    Public Sub Info(number As Integer, state As Byte, cls As Byte, text As String)
        If text.Length > 32000 Then text = text.Substring(0, 32000)
        Message(&HAB, number, state, Math.Min(CByte(10), cls), text)
    End Sub

    Public Sub EnvString(type As Byte, newV As String, oldV As String)
        _w.Write(CByte(&HE3))
        _w.Write(CUShort(1 + 1 + newV.Length * 2 + 1 + oldV.Length * 2))
        _w.Write(type)
        BVarchar(newV)
        BVarchar(oldV)
    End Sub

    Public Sub EnvBytes(type As Byte, newV As Byte(), oldV As Byte())
        _w.Write(CByte(&HE3))
        _w.Write(CUShort(1 + 1 + newV.Length + 1 + oldV.Length))
        _w.Write(type)
        _w.Write(CByte(newV.Length)) : _w.Write(newV)
        _w.Write(CByte(oldV.Length)) : _w.Write(oldV)
    End Sub

    Public Sub LoginAck()
        Dim prog = "Microsoft SQL Server"
        _w.Write(CByte(&HAD))
        _w.Write(CUShort(1 + 4 + 1 + prog.Length * 2 + 4))
        _w.Write(CByte(1))
        _w.Write(New Byte() {&H74, 0, 0, &H4})
        BVarchar(prog)
        _w.Write(New Byte() {15, 0, 7, &HD0})
    End Sub

    Public Sub ReturnStatus(v As Integer)
        _w.Write(CByte(&H79))
        _w.Write(v)
    End Sub

    Public Sub ReturnValue(ordinal As Integer, p As RpcParam)
        Dim c As New OutCol With {.Name = p.Name, .Kind = p.Kind, .Prec = 38, .Scale = p.Scale, .IsMax = p.IsMax}
        If c.Kind = TypeClass.Text AndAlso TypeOf p.Value Is String AndAlso CStr(p.Value).Length > 4000 Then c.IsMax = True
        _w.Write(CByte(&HAC))
        _w.Write(CUShort(ordinal))
        BVarchar(p.Name)
        _w.Write(CByte(1))
        _w.Write(0)
        _w.Write(CUShort(1))
        TypeInfo(c)
        Value(c, p.Value)
    End Sub

    Public Sub ColMetadata(cols As List(Of OutCol))
        _w.Write(CByte(&H81))
        _w.Write(CUShort(cols.Count))
        For Each c In cols
            _w.Write(0)
            ' Every column gets these same flags. SQL Server sets the nullable, updatable and
            ' identity bits from each column's own definition.
            _w.Write(CUShort(&H9)) ' nullable, read/write
            TypeInfo(c)
            BVarchar(c.Name)
        Next
    End Sub

    Private Sub TypeInfo(c As OutCol)
        Select Case c.Kind
            Case TypeClass.Int : _w.Write(CByte(&H26)) : _w.Write(CByte(4))
            Case TypeClass.BigInt : _w.Write(CByte(&H26)) : _w.Write(CByte(8))
            Case TypeClass.Bit : _w.Write(CByte(&H68)) : _w.Write(CByte(1))
            Case TypeClass.Float : _w.Write(CByte(&H6D)) : _w.Write(CByte(8))
            ' Decimals always go out as precision 38 in 17 bytes, whatever the column was declared
            ' with. SQL Server reports the declared precision and the length that matches it.
            Case TypeClass.Dec : _w.Write(CByte(&H6A)) : _w.Write(CByte(17)) : _w.Write(CByte(38)) : _w.Write(CByte(c.Scale))
            ' Every date and time kind goes out as an 8-byte datetime, so date, time and datetime2
            ' values lose their own types and finer precision, which SQL Server keeps.
            Case TypeClass.DateT : _w.Write(CByte(&H6F)) : _w.Write(CByte(8))
            Case TypeClass.Bin : _w.Write(CByte(&HA5)) : _w.Write(If(c.IsMax, CUShort(&HFFFF), CUShort(8000)))
            Case Else
                ' All text is sent as nvarchar with one fixed collation, so varchar and char
                ' columns also come back as Unicode. SQL Server sends each column with its own
                ' type and collation.
                _w.Write(CByte(&HE7)) : _w.Write(If(c.IsMax, CUShort(&HFFFF), CUShort(8000))) : _w.Write(Collation)
        End Select
    End Sub

    Public Sub Row(cols As List(Of OutCol), vals As Object())
        _w.Write(CByte(&HD1))
        For i = 0 To cols.Count - 1
            Value(cols(i), vals(i))
        Next
    End Sub

    Private Shared Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse v Is DBNull.Value
    End Function

    Private Shared Function TryNum(v As Object, ByRef d As Double) As Boolean
        Try
            If TypeOf v Is Boolean Then d = If(CBool(v), 1, 0) : Return True
            If TypeOf v Is DateTime Then d = (CDate(v) - Day0).TotalDays : Return True
            If TypeOf v Is String AndAlso CStr(v).Trim() = "" Then d = 0 : Return True
            d = TsqlFunctions.ToNum(Engine.ToDb(v))
            Return True
        Catch
            Return False
        End Try
    End Function

    Private Sub Value(c As OutCol, v As Object)
        Dim d As Double
        Select Case c.Kind
            Case TypeClass.Int, TypeClass.BigInt, TypeClass.Bit, TypeClass.Float
                If TypeOf v Is String AndAlso c.Kind = TypeClass.Bit Then
                    Dim s = CStr(v).Trim().ToLowerInvariant()
                    If s = "true" Then v = 1L
                    If s = "false" Then v = 0L
                End If
                If IsNull(v) OrElse Not TryNum(v, d) Then
                    _w.Write(CByte(0))
                ElseIf c.Kind = TypeClass.Int Then
                    _w.Write(CByte(4)) : _w.Write(CInt(Math.Max(Integer.MinValue, Math.Min(Integer.MaxValue, Math.Truncate(d)))))
                ElseIf c.Kind = TypeClass.BigInt Then
                    _w.Write(CByte(8)) : _w.Write(If(TypeOf v Is Long, CLng(v), CLng(Math.Truncate(d))))
                ElseIf c.Kind = TypeClass.Bit Then
                    _w.Write(CByte(1)) : _w.Write(If(d <> 0, CByte(1), CByte(0)))
                Else
                    _w.Write(CByte(8)) : _w.Write(d)
                End If
            Case TypeClass.Dec
                If IsNull(v) OrElse Not TryNum(v, d) Then _w.Write(CByte(0)) : Return
                Dim m As Decimal
                Try
                    m = If(TypeOf v Is Decimal, CDec(v), If(TypeOf v Is Long, CDec(CLng(v)), CDec(d)))
                    m = Decimal.Round(m, Math.Min(c.Scale, 28), MidpointRounding.AwayFromZero)
                    For k = 1 To c.Scale : m *= 10D : Next
                Catch ex As OverflowException
                    _w.Write(CByte(0)) : Return
                End Try
                Dim bits = Decimal.GetBits(Decimal.Truncate(m))
                _w.Write(CByte(17))
                _w.Write(If(m < 0, CByte(0), CByte(1)))
                _w.Write(bits(0)) : _w.Write(bits(1)) : _w.Write(bits(2)) : _w.Write(0)
            Case TypeClass.DateT
                Dim dt As DateTime
                If IsNull(v) OrElse Not TryToDate(v, dt) Then _w.Write(CByte(0)) : Return
                Dim days = CInt(Math.Floor((dt.Date - Day0).TotalDays))
                Dim ticks = CLng(Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3))
                If ticks >= 25920000 Then days += 1 : ticks = 0
                _w.Write(CByte(8)) : _w.Write(days) : _w.Write(CUInt(ticks))
            Case TypeClass.Bin
                Dim b As Byte() = Nothing
                If Not IsNull(v) Then b = If(TypeOf v Is Byte(), CType(v, Byte()), Encoding.Unicode.GetBytes(TsqlFunctions.ToText(Engine.ToDb(v))))
                Bytes(b, c.IsMax)
            Case Else
                Dim s As String = Nothing
                If Not IsNull(v) Then
                    If TypeOf v Is Byte() Then
                        s = Encoding.UTF8.GetString(CType(v, Byte()))
                    ElseIf TypeOf v Is DateTime Then
                        s = Canon(CDate(v))
                    Else
                        s = TsqlFunctions.ToText(Engine.ToDb(v))
                    End If
                End If
                Bytes(If(s Is Nothing, Nothing, Encoding.Unicode.GetBytes(s)), c.IsMax)
        End Select
    End Sub

    Private Sub Bytes(b As Byte(), plp As Boolean)
        If plp Then
            If b Is Nothing Then _w.Write(&HFFFFFFFFFFFFFFFFUL) : Return
            _w.Write(CULng(b.Length))
            If b.Length > 0 Then _w.Write(b.Length) : _w.Write(b)
            _w.Write(0)
        Else
            If b Is Nothing Then _w.Write(CUShort(&HFFFF)) : Return
            If b.Length > 8000 Then ReDim Preserve b(7999)
            _w.Write(CUShort(b.Length))
            _w.Write(b)
        End If
    End Sub
End Class

