' Part of the SQL Server stand-in (see Program.vb): runs T-SQL batches, procedure calls and
' transactions of one client session against the SQLite file of its current database.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite


Public Enum RK
    Rows
    Count
    Err
    Info
    EnvDb
    TranBegin
    TranCommit
    TranRollback
End Enum

Public Class OutCol
    Public Name As String
    Public Kind As TypeClass
    Public Prec As Integer = 38
    Public Scale As Integer
    Public IsMax As Boolean
End Class

Public Class Result
    Public Kind As RK
    Public Cols As List(Of OutCol)
    Public Rows As List(Of Object())
    Public Count As Long
    Public CurCmd As Integer
    Public Number As Integer
    Public Message As String
    Public Severity As Byte
    Public OldDb As String
    Public NewDb As String
    Public TranId As Long
End Class

''' <summary>An RPC parameter as it came from the client, or an output value going back.</summary>
Public Class RpcParam
    Public Name As String
    Public Value As Object
    Public IsOutput As Boolean
    Public Kind As TypeClass = TypeClass.Text
    Public Prec As Integer = 38
    Public Scale As Integer
    Public IsMax As Boolean
    Public SqlType As String
End Class

Public Class Frame
    Public ReadOnly Vars As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Types As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public ReturnValue As Object
End Class

Friend Class ReturnSignal
    Inherits Exception
End Class

Friend Class LoopSignal
    Inherits Exception
    Public ReadOnly IsBreak As Boolean
    Public Sub New(b As Boolean)
        IsBreak = b
    End Sub
End Class

Public Class Engine
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Public ReadOnly Store As DbStore
    Public LoginDb As String = "master"
    Public Db As String = "master"
    Public Conn As SqliteConnection
    Public TranCount As Integer
    Public Output As New List(Of Result)
    Private _lastIdentity As Object = DBNull.Value
    Private _rowCount As Long
    Private _error As Integer
    Private _lastErr As TsqlException
    Private _tryDepth As Integer
    Private _tranId As Long
    Private ReadOnly _frames As New Stack(Of Frame)
    Private Shared _tranSeq As Long
    ''' <summary>Prints each SQLite statement and each error (--log).</summary>
    Public Shared Log As Boolean

    ''' <summary>
    ''' The two procedures the program calls (GetKey, Get_Max_Ticket_No), used when the database holds no
    ''' procedure of that name: they compute the key and the ticket number from tblKey and tblSlip as the
    ''' program's other back ends do (GetKey: tblKey.iKey + 1, stored back; Get_Max_Ticket_No: a new tblSlip
    ''' row whose identity is the ticket number).
    ''' </summary>
    Private Shared ReadOnly FallbackProcs As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"GetKey", "CREATE PROCEDURE GetKey @Val int OUTPUT AS " &
                   "UPDATE tblKey SET iKey = iKey + 1 " &
                   "SELECT @Val = ISNULL(MAX(iKey), 1) FROM tblKey"},
        {"Get_Max_Ticket_No", "CREATE PROCEDURE Get_Max_Ticket_No @pCoCode nvarchar(50), @pYearID nvarchar(50), @pUserID nvarchar(50), @pTicket_No int OUTPUT AS " &
                   "INSERT INTO tblSlip (CoCode, YearID, UserID, EntryDate) VALUES (@pCoCode, @pYearID, @pUserID, GETDATE()) " &
                   "SET @pTicket_No = SCOPE_IDENTITY()"}}

    Public Sub New(store As DbStore)
        Me.Store = store
    End Sub

    ' ------------------------------------------------------------ session

    ''' <summary>Opens the login's database; Nothing when it exists, else the reason.</summary>
    Public Function Login(database As String) As TsqlException
        If String.IsNullOrEmpty(database) Then database = "master"
        Dim f = Store.FileOf(database)
        If f Is Nothing OrElse Not (IO.File.Exists(f) OrElse DbStore.SystemDbs.Contains(database.ToLowerInvariant())) Then
            Return New TsqlException(4060, "Cannot open database """ & database & """ requested by the login. The login failed.", 11)
        End If
        LoginDb = Store.ProperName(database)
        OpenDb(LoginDb)
        Return Nothing
    End Function

    Private Sub OpenDb(name As String)
        ' Disposing the SQLite connection also discards its temp schema, so in this stub # tables
        ' made before a USE are gone afterwards, while SQL Server keeps a session's temp tables
        ' across USE.
        If Conn IsNot Nothing Then Conn.Dispose()
        Conn = Store.Open(Store.FileOf(name))
        Db = Store.ProperName(name)
    End Sub

    ''' <summary>What a pooled connection's reset does: no open transaction, the login's database again.</summary>
    Public Sub Reset()
        If TranCount > 0 Then
            Try
                Run("ROLLBACK")
            Catch
            End Try
            TranCount = 0
        End If
        If Not Db.Equals(LoginDb, StringComparison.OrdinalIgnoreCase) Then OpenDb(LoginDb)
        _lastIdentity = DBNull.Value
        Try
            Dim temps As New List(Of String)
            Using cmd = Conn.CreateCommand()
                cmd.CommandText = "SELECT name FROM temp.sqlite_master WHERE type = 'table' AND name LIKE '#%'"
                Using r = cmd.ExecuteReader()
                    While r.Read() : temps.Add(r.GetString(0)) : End While
                End Using
            End Using
            For Each t In temps : Run("DROP TABLE temp." & Q(t)) : Next
        Catch
        End Try
    End Sub

    Public Sub Shutdown()
        If Conn IsNot Nothing Then Conn.Dispose()
        Conn = Nothing
    End Sub

    ' ------------------------------------------------------------ entry points

    ''' <summary>A SQL batch, or the statement of sp_executesql with its parameters.</summary>
    Public Sub RunBatch(sql As String, params As List(Of RpcParam))
        Dim f As New Frame
        If params IsNot Nothing Then
            For Each p In params
                f.Vars(p.Name) = ToDb(p.Value)
                f.Types(p.Name) = p.SqlType
            Next
        End If
        _frames.Push(f)
        Try
            Dim stmts As List(Of Stmt)
            Try
                stmts = New Parser(sql).ParseAll()
            Catch ex As TsqlException
                AddError(ex)
                Return
            End Try
            Try
                ExecList(stmts)
            Catch ex As ReturnSignal
            Catch ex As LoopSignal
                AddError(New TsqlException(135, "Cannot use a BREAK or CONTINUE statement outside the scope of a WHILE statement.", 15))
            End Try
            If params IsNot Nothing Then
                For Each p In params.Where(Function(x) x.IsOutput)
                    p.Value = f.Vars(p.Name)
                Next
            End If
        Finally
            _frames.Pop()
        End Try
    End Sub

    ''' <summary>An RPC to a stored procedure; returns its return status, output values go into the params.</summary>
    Public Function RunProc(name As String, params As List(Of RpcParam)) As Integer
        Dim def = FindProc(name)
        If def Is Nothing Then
            AddError(New TsqlException(2812, "Could not find stored procedure '" & name & "'."))
            Return 0
        End If
        Dim args = params.Select(Function(p) New KeyValuePair(Of String, Object)(p.Name, ToDb(p.Value))).ToList()
        Try
            Dim outs As Dictionary(Of String, Object) = Nothing
            Dim status = CallProc(def, args, outs)
            For Each p In params.Where(Function(x) x.IsOutput)
                Dim v As Object = Nothing
                If p.Name IsNot Nothing AndAlso outs.TryGetValue(p.Name, v) Then p.Value = v
            Next
            Return status
        Catch ex As Exception
            AddError(ToTsql(ex))
            Return 0
        End Try
    End Function

    Public Function TmBegin() As Boolean
        Return Guard(Sub() BeginTran())
    End Function

    Public Function TmCommit() As Boolean
        Return Guard(Sub() CommitTran())
    End Function

    Public Function TmRollback() As Boolean
        Return Guard(Sub() RollbackTran())
    End Function

    Private Function Guard(a As Action) As Boolean
        Try
            a()
            Return True
        Catch ex As Exception
            AddError(ToTsql(ex))
            Return False
        End Try
    End Function

    ' ------------------------------------------------------------ statements

    Private ReadOnly Property Frame As Frame
        Get
            Return _frames.Peek()
        End Get
    End Property

    Private Sub AddError(ex As TsqlException)
        If Log Then Console.WriteLine("  error " & ex.Number & ": " & ex.Message)
        _lastErr = ex
        _error = ex.Number
        Output.Add(New Result With {.Kind = RK.Err, .Number = ex.Number, .Message = ex.Message, .Severity = ex.Severity})
    End Sub

    Private Sub ExecList(l As List(Of Stmt))
        For Each s In l
            Try
                ExecStmt(s)
                If s.Kind <> SK.Nop Then _error = 0
            Catch ex As ReturnSignal
                Throw
            Catch ex As LoopSignal
                Throw
            Catch ex As Exception
                Dim te = ToTsql(ex)
                If _tryDepth > 0 Then Throw te
                AddError(te)
            End Try
        Next
    End Sub

    Private Sub ExecStmt(s As Stmt)
        Select Case s.Kind
            Case SK.Nop
            Case SK.Simple : ExecSimple(s.Toks)
            Case SK.Block : ExecList(s.Body)
            Case SK.IfS
                If EvalCond(s.Cond) Then
                    ExecList({s.ThenS}.ToList())
                ElseIf s.ElseS IsNot Nothing Then
                    ExecList({s.ElseS}.ToList())
                End If
            Case SK.WhileS
                While EvalCond(s.Cond)
                    Try
                        ExecList({s.ThenS}.ToList())
                    Catch ex As LoopSignal
                        If ex.IsBreak Then Exit While
                    End Try
                End While
            Case SK.BreakS : Throw New LoopSignal(True)
            Case SK.ContinueS : Throw New LoopSignal(False)
            Case SK.DeclareS
                For Each d In s.Decls
                    Frame.Types(d.Name) = d.Type
                    Frame.Vars(d.Name) = If(d.Init Is Nothing, DBNull.Value, Coerce(d.Type, Eval(d.Init)))
                Next
            Case SK.SetVar
                If Not Frame.Vars.ContainsKey(s.Name) Then Throw New TsqlException(137, "Must declare the scalar variable """ & s.Name & """.", 15)
                Dim ty As String = Nothing
                Frame.Types.TryGetValue(s.Name, ty)
                Dim expr = s.Cond
                If s.Op <> "=" Then
                    Dim op = s.Op.Substring(0, 1)
                    If op = "+" AndAlso ClassOf(ty) = TypeClass.Text Then op = "||"
                    expr = New List(Of Tok) From {New Tok(TK.Var, s.Name), New Tok(TK.Op, op), New Tok(TK.Op, "(")}
                    expr.AddRange(s.Cond)
                    expr.Add(New Tok(TK.Op, ")"))
                End If
                Frame.Vars(s.Name) = Coerce(ty, Eval(expr))
            Case SK.SelectAssign : ExecSelectAssign(s.Toks)
            ' SET options are ignored in this stub: SET NOCOUNT ON still lets row counts reach the
            ' client, and settings such as DATEFORMAT or ANSI_NULLS change nothing, unlike SQL
            ' Server.
            Case SK.SetOpt
            Case SK.Exec : ExecProcStmt(s)
            Case SK.ExecSql
                Dim sql = TsqlFunctions.ToText(Eval(s.Cond))
                _frames.Push(New Frame)
                Try
                    ExecList(New Parser(If(sql, "")).ParseAll())
                Finally
                    _frames.Pop()
                End Try
            Case SK.CreateProc : CreateProc(s)
            Case SK.DropProc
                For Each n In s.Names
                    Dim c = Run("DELETE FROM main.__tsql_procs WHERE name = @n", New Dictionary(Of String, Object) From {{"@n", n}})
                    If c = 0 AndAlso s.Op Is Nothing Then Throw New TsqlException(3701, "Cannot drop the procedure '" & n & "', because it does not exist or you do not have permission.", 11)
                Next
            Case SK.Use : UseDb(s.Name)
            Case SK.CreateDb : Store.Create(s.Name)
            Case SK.DropDb
                For Each n In s.Names
                    If n.Equals(Db, StringComparison.OrdinalIgnoreCase) Then Throw New TsqlException(3702, "Cannot drop database """ & n & """ because it is currently in use.")
                    If s.Op IsNot Nothing AndAlso Store.FileOf(n) Is Nothing Then Continue For
                    Store.Drop(n)
                Next
            Case SK.BeginTran : BeginTran()
            Case SK.CommitTran : CommitTran()
            Case SK.RollbackTran : RollbackTran()
            Case SK.Print
                Output.Add(New Result With {.Kind = RK.Info, .Number = 0, .Message = If(TsqlFunctions.ToText(Eval(s.Cond)), ""), .Severity = 0})
            Case SK.Ret
                If s.Cond.Count > 0 Then Frame.ReturnValue = Eval(s.Cond)
                Throw New ReturnSignal()
            Case SK.Raise : Raise(s)
            Case SK.TryCatch
                _tryDepth += 1
                Try
                    ExecList(s.Body)
                    _tryDepth -= 1
                Catch ex As TsqlException
                    _tryDepth -= 1
                    _lastErr = ex
                    ExecList(s.CatchBody)
                Catch ex As Exception When Not (TypeOf ex Is ReturnSignal OrElse TypeOf ex Is LoopSignal)
                    _tryDepth -= 1
                    _lastErr = ToTsql(ex)
                    ExecList(s.CatchBody)
                End Try
            Case SK.Unsupported
                Throw New TsqlException(40000, s.Name & " is not supported by this SQL Server stand-in.")
        End Select
    End Sub

    Private Sub Raise(s As Stmt)
        Dim parts = SplitCommas(s.Cond, 0, s.Cond.Count)
        If s.Name = "THROW" Then
            If parts.Count < 3 Then Throw If(_lastErr, New TsqlException(10704, "To rethrow an error, a THROW statement must be used inside a CATCH block."))
            Throw New TsqlException(CInt(TsqlFunctions.ToNum(Eval(parts(0)))), TsqlFunctions.ToText(Eval(parts(1))))
        End If
        Dim l = s.Cond
        If l.Count > 0 AndAlso l(0).IsOp("(") Then l = l.GetRange(1, Close(l, 0) - 1)
        parts = SplitCommas(l, 0, l.Count)
        ' A numeric first argument is not looked up in sys.messages as SQL Server does; its digits
        ' simply become the message text, and the error number is 50000 either way.
        Dim msg = TsqlFunctions.ToText(Eval(parts(0)))
        Dim sev = If(parts.Count > 1, CInt(TsqlFunctions.ToNum(Eval(parts(1)))), 16)
        Dim k = 3
        ' Each placeholder takes the plain text of the next argument after message, severity and
        ' state, with width, precision and flags ignored, so %5d or %.3s print unpadded and
        ' untruncated, unlike SQL Server's printf-style formatting.
        msg = Regex.Replace(msg, "%[-+ 0#]*\d*(?:\.\d+)?[disuxXo]", Function(m)
                                                                    If k >= parts.Count Then Return "(null)"
                                                                    k += 1
                                                                    Return If(TsqlFunctions.ToText(Eval(parts(k - 1))), "(null)")
                                                                End Function)
        If sev < 11 Then
            Output.Add(New Result With {.Kind = RK.Info, .Number = 50000, .Message = msg, .Severity = CByte(sev)})
        Else
            Throw New TsqlException(50000, msg, CByte(Math.Min(sev, 25)))
        End If
    End Sub

    Private Sub UseDb(name As String)
        Dim f = Store.FileOf(name)
        If f Is Nothing Then Throw New TsqlException(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
        If TranCount > 0 Then Throw New TsqlException(40000, "USE inside a transaction is not supported by this SQL Server stand-in.")
        Dim old = Db
        OpenDb(name)
        Output.Add(New Result With {.Kind = RK.EnvDb, .OldDb = old, .NewDb = Db})
        Output.Add(New Result With {.Kind = RK.Info, .Number = 5701, .Message = "Changed database context to '" & Db & "'.", .Severity = 0})
    End Sub

    Private Sub BeginTran()
        If TranCount = 0 Then
            Run("BEGIN")
            _tranId = Threading.Interlocked.Increment(_tranSeq)
            Output.Add(New Result With {.Kind = RK.TranBegin, .TranId = _tranId})
        End If
        TranCount += 1
    End Sub

    Private Sub CommitTran()
        If TranCount = 0 Then Throw New TsqlException(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        TranCount -= 1
        If TranCount = 0 Then
            Run("COMMIT")
            Output.Add(New Result With {.Kind = RK.TranCommit, .TranId = _tranId})
        End If
    End Sub

    Private Sub RollbackTran()
        If TranCount = 0 Then Throw New TsqlException(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        TranCount = 0
        Run("ROLLBACK")
        Output.Add(New Result With {.Kind = RK.TranRollback, .TranId = _tranId})
    End Sub

    ' ------------------------------------------------------------ procedures

    Private Function FindProc(name As String) As ProcDef
        Dim src As Object = Nothing
        Try
            Using cmd = Conn.CreateCommand()
                cmd.CommandText = "SELECT source FROM main.__tsql_procs WHERE name = $n"
                cmd.Parameters.AddWithValue("$n", name)
                src = cmd.ExecuteScalar()
            End Using
        Catch
        End Try
        If src Is Nothing OrElse src Is DBNull.Value Then
            Dim fb As String = Nothing
            If Not FallbackProcs.TryGetValue(name, fb) Then Return Nothing
            src = fb
        End If
        Return ProcDef.Parse(CStr(src))
    End Function

    Private Sub CreateProc(s As Stmt)
        Dim pd = ProcDef.Parse(s.Text)
        Dim src = s.Text.TrimEnd()
        Dim exists = Run("SELECT 1 FROM main.__tsql_procs WHERE name = @n", New Dictionary(Of String, Object) From {{"@n", pd.Name}}, True) > 0
        If s.Op = "CREATE" Then
            If exists OrElse Store.Table(Conn, pd.Name) IsNot Nothing Then Throw New TsqlException(2714, "There is already an object named '" & pd.Name & "' in the database.")
        ElseIf Not exists Then
            Throw New TsqlException(208, "Invalid object name '" & pd.Name & "'.")
        End If
        Run("INSERT OR REPLACE INTO main.__tsql_procs (name, source, create_date) VALUES (@n, @s, @d)",
            New Dictionary(Of String, Object) From {{"@n", pd.Name}, {"@s", src}, {"@d", Canon(DateTime.Now)}})
    End Sub

    Private Function CallProc(def As ProcDef, args As List(Of KeyValuePair(Of String, Object)), ByRef outs As Dictionary(Of String, Object)) As Integer
        Dim f As New Frame
        Dim pos = 0
        For Each a In args
            If a.Key IsNot Nothing AndAlso a.Key <> "" AndAlso Not def.Params.Any(Function(p) p.Name.Equals(a.Key, StringComparison.OrdinalIgnoreCase)) Then
                Throw New TsqlException(8145, a.Key & " is not a parameter for procedure " & def.Name & ".", 11)
            End If
        Next
        For Each p In def.Params
            Dim found = False
            Dim v As Object = Nothing
            For Each a In args
                If a.Key IsNot Nothing AndAlso a.Key <> "" AndAlso a.Key.Equals(p.Name, StringComparison.OrdinalIgnoreCase) Then v = a.Value : found = True
            Next
            If Not found Then
                Dim positional = args.Where(Function(a) a.Key Is Nothing OrElse a.Key = "").ToList()
                If pos < positional.Count Then v = positional(pos).Value : found = True : pos += 1
            End If
            If Not found OrElse v Is Nothing Then
                If p.DefaultToks IsNot Nothing Then
                    v = Eval(p.DefaultToks)
                ElseIf Not p.IsOutput Then
                    Throw New TsqlException(201, "Procedure or function '" & def.Name & "' expects parameter '" & p.Name & "', which was not supplied.", 11)
                Else
                    v = DBNull.Value
                End If
            End If
            f.Vars(p.Name) = Coerce(p.Type, v)
            f.Types(p.Name) = p.Type
        Next
        _frames.Push(f)
        Try
            Try
                ExecList(New Parser(def.Body).ParseAll())
            Catch ex As ReturnSignal
            End Try
        Finally
            _frames.Pop()
        End Try
        outs = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each p In def.Params.Where(Function(x) x.IsOutput)
            outs(p.Name) = f.Vars(p.Name)
        Next
        Return If(f.ReturnValue Is Nothing OrElse f.ReturnValue Is DBNull.Value, 0, CInt(TsqlFunctions.ToNum(f.ReturnValue)))
    End Function

    Private Sub ExecProcStmt(s As Stmt)
        Dim name = s.Name
        Dim vals = s.Args.Select(Function(a) New KeyValuePair(Of String, Object)(a.Name, If(a.Value.Count = 1 AndAlso a.Value(0).Isw("DEFAULT"), Nothing, Eval(a.Value)))).ToList()
        If name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            Dim f As New Frame
            For Each a In vals.Skip(2)
                If a.Key IsNot Nothing Then f.Vars(a.Key) = a.Value
            Next
            If vals.Count > 1 Then
                For Each d In TsqlFunctions.ToText(vals(1).Value).Split(","c)
                    Dim w = d.Trim().Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                    If w.Length >= 2 Then
                        f.Types(w(0)) = w(1)
                        If Not f.Vars.ContainsKey(w(0)) Then f.Vars(w(0)) = DBNull.Value
                    End If
                Next
            End If
            _frames.Push(f)
            Try
                ExecList(New Parser(If(TsqlFunctions.ToText(vals(0).Value), "")).ParseAll())
            Finally
                _frames.Pop()
            End Try
            For Each a In s.Args.Skip(2).Where(Function(x) x.IsOutput AndAlso x.Value.Count = 1 AndAlso x.Value(0).Kind = TK.Var)
                Frame.Vars(a.Value(0).Text) = f.Vars(a.Name)
            Next
            Return
        End If
        If name.Equals("sp_rename", StringComparison.OrdinalIgnoreCase) Then
            SpRename(vals)
            Return
        End If
        Dim def = FindProc(name)
        If def Is Nothing Then Throw New TsqlException(2812, "Could not find stored procedure '" & name & "'.")
        Dim outs As Dictionary(Of String, Object) = Nothing
        Dim status = CallProc(def, vals, outs)
        Dim k = 0
        For Each a In s.Args
            Dim pname = If(a.Name, If(k < def.Params.Count, def.Params(k).Name, Nothing))
            k += 1
            If a.IsOutput AndAlso pname IsNot Nothing AndAlso outs.ContainsKey(pname) AndAlso a.Value.Count = 1 AndAlso a.Value(0).Kind = TK.Var Then
                Frame.Vars(a.Value(0).Text) = outs(pname)
            End If
        Next
        If s.Op IsNot Nothing Then Frame.Vars(s.Op) = CLng(status)
    End Sub

    Private Sub SpRename(vals As List(Of KeyValuePair(Of String, Object)))
        Dim oldName = TsqlFunctions.ToText(vals(0).Value).Replace("[", "").Replace("]", "")
        Dim newName = TsqlFunctions.ToText(vals(1).Value)
        Dim kind = If(vals.Count > 2, TsqlFunctions.ToText(vals(2).Value), "")
        Dim parts = oldName.Split("."c).Where(Function(x) Not x.Equals("dbo", StringComparison.OrdinalIgnoreCase)).ToArray()
        If kind.Equals("COLUMN", StringComparison.OrdinalIgnoreCase) Then
            Run("ALTER TABLE " & Q(parts(0)) & " RENAME COLUMN " & Q(parts(1)) & " TO " & Q(newName))
        Else
            Run("ALTER TABLE " & Q(parts(parts.Length - 1)) & " RENAME TO " & Q(newName))
        End If
        Store.Invalidate(Conn.DataSource)
    End Sub

    ' ------------------------------------------------------------ expressions and variables

    ''' <summary>Values SQLite takes: Long, Double, String, Byte() or DBNull; dates as canonical text.</summary>
    Public Shared Function ToDb(v As Object) As Object
        If v Is Nothing OrElse v Is DBNull.Value Then Return DBNull.Value
        If TypeOf v Is DateTime Then Return Canon(CDate(v))
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte OrElse TypeOf v Is SByte OrElse TypeOf v Is UShort OrElse TypeOf v Is UInteger Then Return Convert.ToInt64(v)
        If TypeOf v Is Decimal Then
            Dim d = CDec(v)
            If d = Decimal.Truncate(d) AndAlso Math.Abs(d) < 9.2E+18D Then Return CLng(d)
            ' A decimal with a fraction goes through Double and keeps only about 15 to 17
            ' significant digits, so longer exact values are rounded, unlike SQL Server's exact
            ' decimal storage.
            Return CDbl(d)
        End If
        If TypeOf v Is Single Then Return CDbl(CSng(v))
        If TypeOf v Is Guid OrElse TypeOf v Is TimeSpan OrElse TypeOf v Is Char Then Return v.ToString()
        If TypeOf v Is ULong Then Return CDbl(CULng(v))
        Return v
    End Function

    Private Function Coerce(type As String, v As Object) As Object
        v = ToDb(v)
        If v Is DBNull.Value OrElse String.IsNullOrEmpty(type) Then Return v
        Select Case ClassOf(type)
            Case TypeClass.Int, TypeClass.BigInt, TypeClass.Bit, TypeClass.Dec, TypeClass.Float, TypeClass.DateT
                Return TsqlFunctions.ConvertTo(type, v, -1)
            Case TypeClass.Text
                Dim s = TsqlFunctions.ToText(v)
                Return TsqlFunctions.ConvertTo(If(type.Contains("("), type, type & "(max)"), s, -1)
            Case Else
                Return v
        End Select
    End Function

    Private Function Eval(expr As List(Of Tok)) As Object
        If expr Is Nothing OrElse expr.Count = 0 Then Return DBNull.Value
        Dim l As New List(Of Tok) From {New Tok(TK.Word, "SELECT")}
        l.AddRange(expr)
        Dim r = Query(l)
        If r.Rows.Count = 0 Then Return DBNull.Value
        Return r.Rows(0)(0)
    End Function

    Private Function EvalCond(cond As List(Of Tok)) As Boolean
        Dim l As New List(Of Tok) From {New Tok(TK.Word, "SELECT"), New Tok(TK.Word, "CASE"), New Tok(TK.Word, "WHEN"), New Tok(TK.Op, "(")}
        l.AddRange(cond)
        l.AddRange({New Tok(TK.Op, ")"), New Tok(TK.Word, "THEN"), New Tok(TK.Num, "1"), New Tok(TK.Word, "ELSE"), New Tok(TK.Num, "0"), New Tok(TK.Word, "END")})
        Dim r = Query(l)
        Return r.Rows.Count > 0 AndAlso TsqlFunctions.ToNum(r.Rows(0)(0)) <> 0
    End Function

    Private Sub ExecSelectAssign(toks As List(Of Tok))
        Dim le = 0
        Dim items = SelectItems(toks, 0, le)
        Dim vars As New List(Of String)
        Dim ops As New List(Of String)
        Dim l As New List(Of Tok) From {toks(0)}
        Dim first = True
        For Each it In items
            If Not (toks(it(0)).Kind = TK.Var AndAlso toks(it(0) + 1).Kind = TK.Op AndAlso toks(it(0) + 1).Text.EndsWith("=")) Then
                Throw New TsqlException(141, "A SELECT statement that assigns a value to a variable must not be combined with data-retrieval operations.")
            End If
            Dim v = toks(it(0)).Text
            If Not Frame.Vars.ContainsKey(v) Then Throw New TsqlException(137, "Must declare the scalar variable """ & v & """.", 15)
            If Not first Then l.Add(New Tok(TK.Op, ","))
            first = False
            Dim op = toks(it(0) + 1).Text
            If op <> "=" Then
                Dim o = op.Substring(0, 1)
                Dim ty As String = Nothing
                Frame.Types.TryGetValue(v, ty)
                If o = "+" AndAlso ClassOf(ty) = TypeClass.Text Then o = "||"
                l.Add(New Tok(TK.Var, v)) : l.Add(New Tok(TK.Op, o)) : l.Add(New Tok(TK.Op, "("))
                l.AddRange(toks.GetRange(it(0) + 2, it(1) - it(0) - 2))
                l.Add(New Tok(TK.Op, ")"))
            Else
                l.AddRange(toks.GetRange(it(0) + 2, it(1) - it(0) - 2))
            End If
            vars.Add(v)
        Next
        l.AddRange(toks.GetRange(le, toks.Count - le))
        Dim r = Query(l)
        _rowCount = r.Rows.Count
        If r.Rows.Count > 0 Then
            ' Only the last row's values are assigned, each computed from the variables as they
            ' stood before the SELECT. So SELECT @s = @s + col over several rows keeps just the
            ' last row's part, while SQL Server's row-by-row assignment builds the value up across
            ' rows.
            Dim last = r.Rows(r.Rows.Count - 1)
            For i = 0 To vars.Count - 1
                Dim ty As String = Nothing
                Frame.Types.TryGetValue(vars(i), ty)
                Frame.Vars(vars(i)) = Coerce(ty, last(i))
            Next
        End If
    End Sub

    ''' <summary>Session values that SQLite cannot know: @@IDENTITY, SCOPE_IDENTITY(), OBJECT_ID(...) and the like.</summary>
    Private Function ResolveSession(src As List(Of Tok)) As List(Of Tok)
        Dim l = New List(Of Tok)(src)
        For i = l.Count - 1 To 0 Step -1
            Dim t = l(i)
            If t.Kind = TK.SysVar Then
                Dim v As Object
                Select Case t.Text.ToUpperInvariant()
                    Case "@@IDENTITY" : v = _lastIdentity
                    Case "@@ROWCOUNT" : v = _rowCount
                    Case "@@ERROR" : v = CLng(_error)
                    Case "@@TRANCOUNT" : v = CLng(TranCount)
                    Case "@@VERSION" : v = "Microsoft SQL Server (stand-in on SQLite " & Conn.ServerVersion & ")"
                    Case "@@SERVERNAME" : v = Environment.MachineName
                    ' @@SPID is always 51 and @@FETCH_STATUS always -1 in this stub, where SQL
                    ' Server gives the session's own id and the result of the last FETCH.
                    Case "@@SPID" : v = 51L
                    Case "@@FETCH_STATUS" : v = -1L
                    Case "@@DATEFIRST" : v = 7L
                    Case "@@LANGUAGE" : v = "us_english"
                    Case "@@MAX_PRECISION" : v = 38L
                    Case Else : Throw New TsqlException(137, "Must declare the scalar variable """ & t.Text & """.", 15)
                End Select
                l(i) = ValueTok(v)
                Continue For
            End If
            ' The user functions give fixed names, 'sa' for logins and 'dbo' for users, whatever
            ' login the client used, while SQL Server reports the session's actual login and user.
            If t.Kind = TK.Word AndAlso t.Isw("CURRENT_USER", "SESSION_USER", "SYSTEM_USER") AndAlso Not (i + 1 < l.Count AndAlso l(i + 1).IsOp("(")) Then
                l(i) = ValueTok(If(t.Isw("SYSTEM_USER"), "sa", "dbo"))
                Continue For
            End If
            If t.Kind <> TK.Word OrElse i + 1 >= l.Count OrElse Not l(i + 1).IsOp("(") OrElse (i > 0 AndAlso l(i - 1).IsOp(".")) Then Continue For
            Dim c As Integer
            Try
                c = Close(l, i + 1)
            Catch
                Continue For
            End Try
            Dim args = If(c > i + 2, SplitCommas(l, i + 2, c), New List(Of List(Of Tok)))
            If t.Isw("OBJECTPROPERTY") AndAlso args.Count = 2 Then
                ' a correlated look-up, so that the id may be a column: OBJECTPROPERTY(id, 'IsProcedure')
                Dim ty = ""
                Select Case LitArg(args, 1).ToUpperInvariant()
                    Case "ISPROCEDURE" : ty = "P"
                    Case "ISUSERTABLE", "ISTABLE" : ty = "U"
                    Case "ISVIEW" : ty = "V"
                End Select
                Dim sub1 As New List(Of Tok)(Tokenize("(SELECT CASE WHEN o.type = '" & ty & "' THEN 1 ELSE 0 END FROM temp.sys_objects o WHERE o.object_id = ("))
                sub1.AddRange(args(0))
                sub1.Add(New Tok(TK.Op, ")")) : sub1.Add(New Tok(TK.Op, ")"))
                l.RemoveRange(i, c - i + 1)
                l.InsertRange(i, sub1)
                Continue For
            End If
            Dim value As Object = Nothing
            Dim done = True
            Select Case t.Text.ToUpperInvariant()
                ' SCOPE_IDENTITY() and @@IDENTITY read the same session value, set by the last
                ' INSERT into an identity table, including one run inside a called procedure. In
                ' SQL Server, SCOPE_IDENTITY() sees only inserts of the current scope, so after
                ' EXEC of an inserting procedure the two differ there.
                Case "SCOPE_IDENTITY" : value = _lastIdentity
                Case "IDENT_CURRENT"
                    Dim ti = Store.Table(Conn, BareName(LitArg(args, 0)))
                    value = DBNull.Value
                    If ti IsNot Nothing AndAlso ti.Identity IsNot Nothing Then value = IdentCurrent(ti.Name)
                Case "OBJECT_ID" : value = ObjectId(LitArg(args, 0))
                Case "DB_NAME" : value = If(args.Count = 0, CObj(Db), DbName(LitArg(args, 0)))
                Case "DB_ID"
                    Dim nm = If(args.Count = 0, Db, LitArg(args, 0))
                    Dim ix = Store.Names().FindIndex(Function(x) x.Equals(nm, StringComparison.OrdinalIgnoreCase))
                    value = If(ix < 0, DBNull.Value, CObj(CLng(ix + 1)))
                Case "USER_NAME", "SUSER_NAME", "SUSER_SNAME", "ORIGINAL_LOGIN", "CURRENT_USER" : value = If(t.Text.ToUpperInvariant().StartsWith("SUSER") OrElse t.Isw("ORIGINAL_LOGIN"), "sa", "dbo")
                Case "HOST_NAME" : value = Environment.MachineName
                ' APP_NAME() is fixed here, while SQL Server returns the application name the
                ' client put in its connection string.
                Case "APP_NAME" : value = "SqlServer stand-in"
                Case "ERROR_MESSAGE" : value = If(_lastErr Is Nothing, DBNull.Value, CObj(_lastErr.Message))
                Case "ERROR_NUMBER" : value = If(_lastErr Is Nothing, DBNull.Value, CObj(CLng(_lastErr.Number)))
                Case "ERROR_SEVERITY" : value = If(_lastErr Is Nothing, DBNull.Value, CObj(CLng(_lastErr.Severity)))
                ' ERROR_STATE() is always 1 in this stub, because no state is kept from RAISERROR
                ' or THROW, while SQL Server returns the state given there.
                Case "ERROR_STATE" : value = If(_lastErr Is Nothing, DBNull.Value, CObj(1L))
                Case "COL_LENGTH"
                    Dim ti = Store.Table(Conn, BareName(LitArg(args, 0)))
                    Dim col = If(ti Is Nothing, Nothing, ti.Col(LitArg(args, 1)))
                    value = If(col Is Nothing, DBNull.Value, CObj(ColLength(col.Decl)))
                Case Else : done = False
            End Select
            If done Then
                l.RemoveRange(i, c - i + 1)
                l.Insert(i, ValueTok(value))
            End If
        Next
        Return l
    End Function

    Private Shared Function ColLength(decl As String) As Long
        Dim m = Regex.Match(decl, "\((\d+)")
        Dim n = If(m.Success, CLng(m.Groups(1).Value), If(ClassOf(decl) = TypeClass.Text, -1L, 8L))
        If decl.StartsWith("n", StringComparison.OrdinalIgnoreCase) AndAlso n > 0 Then n *= 2
        If ClassOf(decl) = TypeClass.Int Then n = 4
        Return n
    End Function

    Private Function LitArg(args As List(Of List(Of Tok)), i As Integer) As String
        If i >= args.Count Then Return ""
        Dim a = args(i)
        If a.Count = 1 AndAlso a(0).Kind = TK.Str Then Return a(0).Text
        Return If(TsqlFunctions.ToText(Eval(a)), "")
    End Function

    Private Shared Function BareName(s As String) As String
        Dim parts = s.Replace("[", "").Replace("]", "").Split("."c)
        Return parts(parts.Length - 1)
    End Function

    Private Function DbName(idText As String) As Object
        Dim n As Integer
        If Not Integer.TryParse(idText, n) Then Return DBNull.Value
        Dim names = Store.Names()
        Return If(n >= 1 AndAlso n <= names.Count, CObj(names(n - 1)), DBNull.Value)
    End Function

    Private Function IdentCurrent(table As String) As Object
        Try
            Using cmd = Conn.CreateCommand()
                cmd.CommandText = "SELECT seq FROM main.sqlite_sequence WHERE name = $n"
                cmd.Parameters.AddWithValue("$n", table)
                Dim v = cmd.ExecuteScalar()
                Return If(v Is Nothing OrElse v Is DBNull.Value, 1L, v)
            End Using
        Catch
            Return 1L
        End Try
    End Function

    Private Function ObjectId(name As String) As Object
        Dim bare = BareName(name)
        Using cmd = Conn.CreateCommand()
            If bare.StartsWith("#") Then
                cmd.CommandText = "SELECT 2000000 + rowid FROM temp.sqlite_master WHERE type = 'table' AND name = $n COLLATE NOCASE"
            Else
                ' A bare '#name' is found in the connection's temp schema here, whereas SQL Server
                ' looks it up in the current database and returns NULL unless the name is
                ' qualified with tempdb.
                cmd.CommandText = "SELECT object_id FROM temp.sys_objects WHERE name = $n"
            End If
            cmd.Parameters.AddWithValue("$n", bare)
            Dim v = cmd.ExecuteScalar()
            Return If(v Is Nothing, DBNull.Value, v)
        End Using
    End Function

    Private Shared Function ValueTok(v As Object) As Tok
        If v Is Nothing OrElse v Is DBNull.Value Then Return New Tok(TK.Word, "NULL")
        If TypeOf v Is Long OrElse TypeOf v Is Integer Then Return New Tok(TK.Num, Convert.ToString(v, CultureInfo.InvariantCulture))
        If TypeOf v Is Double Then Return New Tok(TK.Num, CDbl(v).ToString("R", CultureInfo.InvariantCulture))
        Return New Tok(TK.Str, Convert.ToString(v, CultureInfo.InvariantCulture))
    End Function

    Public Shared Function Q(name As String) As String
        Return """" & name.Replace("""", """""") & """"
    End Function

    ' ------------------------------------------------------------ plain statements

    Private Sub ExecSimple(raw As List(Of Tok))
        Dim toks = ResolveSession(raw)
        Dim head = toks(0)
        Dim second = If(toks.Count > 1, toks(1), Nothing)
        If head.Isw("CREATE") AndAlso second IsNot Nothing Then
            If second.Isw("TABLE") Then CreateTable(toks) : Return
            If second.Isw("VIEW") Then CreateView(toks, False) : Return
            If second.Isw("UNIQUE", "CLUSTERED", "NONCLUSTERED", "INDEX") Then CreateIndex(toks) : Return
        End If
        If head.Isw("ALTER") AndAlso second IsNot Nothing Then
            If second.Isw("TABLE") Then AlterTable(toks) : Return
            If second.Isw("VIEW") Then CreateView(toks, True) : Return
        End If
        If head.Isw("DROP") AndAlso second IsNot Nothing AndAlso second.Isw("TABLE", "VIEW", "INDEX") Then DropObjects(toks) : Return
        If head.Isw("TRUNCATE") Then
            Dim n = LastName(toks, 2)
            Dim ti = Store.Table(Conn, n)
            If ti Is Nothing OrElse ti.IsView Then Throw New TsqlException(4701, "Cannot find the object """ & n & """ because it does not exist or you do not have permissions.")
            Run("DELETE FROM " & Q(ti.Name))
            If ti.Identity IsNot Nothing Then Run("DELETE FROM main.sqlite_sequence WHERE name = @n", New Dictionary(Of String, Object) From {{"@n", ti.Name}})
            Return
        End If
        If head.Isw("INSERT") Then ExecInsert(toks) : Return
        If head.Isw("UPDATE") Then ExecUpdate(toks) : Return
        If head.Isw("DELETE") Then
            Dim l = TranslateTokens(toks)
            If l.Count > 1 AndAlso Not l(1).Isw("FROM") Then l.Insert(1, New Tok(TK.Word, "FROM"))
            ExecDml(l, &HC4)
            Return
        End If
        If head.Isw("MERGE") Then Throw New TsqlException(40000, "MERGE is not supported by this SQL Server stand-in.")
        If head.Isw("SELECT") Then
            Dim le = 0
            SelectItems(toks, 0, le)
            If le < toks.Count AndAlso toks(le).Isw("INTO") Then
                Dim name = toks(le + 1).Text
                Dim l As New List(Of Tok)(toks)
                l.RemoveRange(le, 2)
                Dim sql = "CREATE " & If(name.StartsWith("#"), "TEMP ", "") & "TABLE " & Q(name) & " AS " & Render(TranslateTokens(ExpandPivot(l)))
                Dim ti = Store.Table(Conn, name)
                If ti IsNot Nothing Then Throw New TsqlException(2714, "There is already an object named '" & name & "' in the database.")
                Run(sql)
                Store.Invalidate(Conn.DataSource)
                _rowCount = Run("SELECT count(*) FROM " & Q(name), Nothing, True)
                Output.Add(New Result With {.Kind = RK.Count, .Count = _rowCount, .CurCmd = &HC3})
                Return
            End If
        End If
        If head.Isw("SELECT", "WITH", "VALUES") OrElse head.IsOp("(") Then
            Dim r = Query(ExpandPivot(toks))
            _rowCount = r.Rows.Count
            Output.Add(r)
            Return
        End If
        If head.Kind = TK.Word AndAlso Not Keywords.Contains(head.Text) Then Throw New TsqlException(102, "Incorrect syntax near '" & head.Text & "'.", 15)
        Throw New TsqlException(40000, "'" & head.Text & "' statements are not supported by this SQL Server stand-in.")
    End Sub

    Private Shared Function LastName(toks As List(Of Tok), i As Integer) As String
        While i + 1 < toks.Count AndAlso toks(i + 1).IsOp(".")
            i += 2
            If i < toks.Count AndAlso toks(i).IsOp(".") Then i += 1
        End While
        Return toks(i).Text
    End Function

    Private Shared Function NameEnd(toks As List(Of Tok), i As Integer) As Integer
        While i + 1 < toks.Count AndAlso toks(i + 1).IsOp(".")
            i += 2
            If i < toks.Count AndAlso toks(i).IsOp(".") Then i += 1
        End While
        Return i
    End Function

    Private Sub ExecDml(l As List(Of Tok), curCmd As Integer)
        _rowCount = Run(Render(l), VarsIn(l))
        Output.Add(New Result With {.Kind = RK.Count, .Count = _rowCount, .CurCmd = curCmd})
    End Sub

    ''' <summary>Literal text for a numeric, bit or datetime column is stored as SQL Server would convert it.</summary>
    Private Shared Function CoerceLiteral(decl As String, t As Tok) As Tok
        If t.Kind <> TK.Str OrElse decl Is Nothing Then Return t
        Dim s = t.Text.Trim()
        Select Case ClassOf(decl)
            Case TypeClass.Int, TypeClass.BigInt, TypeClass.Dec, TypeClass.Float, TypeClass.Bit
                ' Any text that parses as a number is stored as that number, so '1.5' into an int
                ' column keeps 1.5 and '' into a decimal column becomes 0; SQL Server fails with a
                ' conversion error in both cases.
                If s = "" Then Return New Tok(TK.Num, "0")
                If ClassOf(decl) = TypeClass.Bit Then
                    If s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return New Tok(TK.Num, "1")
                    If s.Equals("false", StringComparison.OrdinalIgnoreCase) Then Return New Tok(TK.Num, "0")
                End If
                Dim d As Double
                If Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then
                    If ClassOf(decl) = TypeClass.Bit Then Return New Tok(TK.Num, If(d <> 0, "1", "0"))
                    Return New Tok(TK.Num, s.TrimStart("+"c))
                End If
                Throw New TsqlException(245, "Conversion failed when converting the varchar value '" & t.Text & "' to data type " & decl & ".")
            Case TypeClass.DateT
                Dim dt As DateTime
                If s = "" Then Return New Tok(TK.Str, "1900/01/01")
                If TryToDate(s, dt) Then Return New Tok(TK.Str, Canon(dt))
                Throw New TsqlException(241, "Conversion failed when converting date and/or time from character string.")
        End Select
        Return t
    End Function

    Private Sub ExecInsert(raw As List(Of Tok))
        Dim l = TranslateTokens(raw)
        If Not l(1).Isw("INTO") Then l.Insert(1, New Tok(TK.Word, "INTO"))
        Dim ne = NameEnd(l, 2)
        Dim tname = l(ne).Text
        Dim ti = Store.Table(Conn, tname)
        Dim j = ne + 1
        Dim cols As List(Of String) = Nothing
        If j < l.Count AndAlso l(j).IsOp("(") Then
            Dim c = Close(l, j)
            cols = SplitCommas(l, j + 1, c).Select(Function(x) x(x.Count - 1).Text).ToList()
            j = c + 1
        ElseIf ti IsNot Nothing AndAlso ti.Identity IsNot Nothing AndAlso j < l.Count AndAlso Not l(j).Isw("DEFAULT") Then
            ' T-SQL leaves the identity column out of an INSERT without a column list
            cols = ti.Columns.Where(Function(x) Not x.Name.Equals(ti.Identity, StringComparison.OrdinalIgnoreCase)).Select(Function(x) x.Name).ToList()
            Dim ins As New List(Of Tok) From {New Tok(TK.Op, "(")}
            For k = 0 To cols.Count - 1
                If k > 0 Then ins.Add(New Tok(TK.Op, ","))
                ins.Add(New Tok(TK.QId, cols(k)))
            Next
            ins.Add(New Tok(TK.Op, ")"))
            l.InsertRange(j, ins)
            j += ins.Count
        End If
        If ti IsNot Nothing AndAlso j < l.Count AndAlso l(j).Isw("VALUES") Then
            If cols Is Nothing Then cols = ti.Columns.Select(Function(x) x.Name).ToList()
            Dim k = j + 1
            While k < l.Count AndAlso l(k).IsOp("(")
                Dim c = Close(l, k)
                Dim vals = SplitCommas(l, k + 1, c)
                Dim pos = k + 1
                For v = 0 To vals.Count - 1
                    If v < cols.Count AndAlso vals(v).Count = 1 AndAlso vals(v)(0).Kind = TK.Str Then
                        Dim col = ti.Col(cols(v))
                        If col IsNot Nothing Then l(pos) = CoerceLiteral(col.Decl, vals(v)(0))
                    End If
                    pos += vals(v).Count + 1
                Next
                k = c + 1
                If k < l.Count AndAlso l(k).IsOp(",") Then k += 1 Else Exit While
            End While
        End If
        _rowCount = Run(Render(l), VarsIn(l))
        If ti IsNot Nothing AndAlso ti.Identity IsNot Nothing AndAlso _rowCount > 0 Then
            Using cmd = Conn.CreateCommand()
                cmd.CommandText = "SELECT last_insert_rowid()"
                _lastIdentity = cmd.ExecuteScalar()
            End Using
        End If
        Output.Add(New Result With {.Kind = RK.Count, .Count = _rowCount, .CurCmd = &HC3})
    End Sub

    ''' <summary>UPDATE, with the T-SQL form SET @v = col = expr (the variable gets the new value).</summary>
    Private Sub ExecUpdate(raw As List(Of Tok))
        Dim l = CoerceUpdate(TranslateTokens(raw))
        Dim ne = NameEnd(l, 1)
        Dim assigns As New List(Of KeyValuePair(Of String, String))
        If ne + 1 < l.Count AndAlso l(ne + 1).Isw("SET") Then
            Dim k = ne + 2
            While k + 3 < l.Count
                If l(k).Kind = TK.Var AndAlso l(k + 1).IsOp("=") AndAlso l(k + 2).IsName AndAlso l(k + 3).IsOp("=") Then
                    assigns.Add(New KeyValuePair(Of String, String)(l(k).Text, l(k + 2).Text))
                    l.RemoveRange(k, 2)
                End If
                Dim d = 0
                While k < l.Count AndAlso Not (d = 0 AndAlso (l(k).IsOp(",") OrElse l(k).Isw("WHERE", "FROM")))
                    If l(k).IsOp("(") Then d += 1
                    If l(k).IsOp(")") Then d -= 1
                    k += 1
                End While
                If k >= l.Count OrElse Not l(k).IsOp(",") Then Exit While
                k += 1
            End While
        End If
        ExecDml(l, &HC5)
        ' The variables are read back by a second SELECT over the same table and WHERE after the
        ' UPDATE has run, taking the last row it returns, where SQL Server assigns them during the
        ' update itself.
        If assigns.Count > 0 AndAlso _rowCount > 0 Then
            Dim w = l.FindIndex(Function(x) x.Isw("WHERE"))
            Dim q As New List(Of Tok) From {New Tok(TK.Word, "SELECT")}
            For Each a In assigns
                If q.Count > 1 Then q.Add(New Tok(TK.Op, ","))
                q.Add(New Tok(TK.QId, a.Value))
            Next
            q.Add(New Tok(TK.Word, "FROM"))
            q.AddRange(l.GetRange(1, ne))
            If w > 0 Then q.AddRange(l.GetRange(w, l.Count - w))
            Dim r = Query(q)
            If r.Rows.Count > 0 Then
                For i = 0 To assigns.Count - 1
                    Dim ty As String = Nothing
                    Frame.Types.TryGetValue(assigns(i).Key, ty)
                    Frame.Vars(assigns(i).Key) = Coerce(ty, r.Rows(r.Rows.Count - 1)(i))
                Next
            End If
        End If
    End Sub

    Private Function CoerceUpdate(l As List(Of Tok)) As List(Of Tok)
        Dim ne = NameEnd(l, 1)
        Dim ti = Store.Table(Conn, l(ne).Text)
        If ti Is Nothing OrElse ne + 1 >= l.Count OrElse Not l(ne + 1).Isw("SET") Then Return l
        Dim d = 0
        For k = ne + 2 To l.Count - 2
            If l(k).IsOp("(") Then d += 1
            If l(k).IsOp(")") Then d -= 1
            If d = 0 AndAlso l(k).Isw("WHERE", "FROM", "OUTPUT") Then Exit For
            If d = 0 AndAlso l(k).IsOp("=") AndAlso l(k - 1).IsName AndAlso l(k + 1).Kind = TK.Str AndAlso (k + 2 >= l.Count OrElse l(k + 2).IsOp(",") OrElse l(k + 2).Isw("WHERE", "FROM")) Then
                Dim col = ti.Col(l(k - 1).Text)
                If col IsNot Nothing Then l(k + 1) = CoerceLiteral(col.Decl, l(k + 1))
            End If
        Next
        Return l
    End Function

    ' ------------------------------------------------------------ DDL

    Private Sub CreateTable(toks As List(Of Tok))
        Dim ne = NameEnd(toks, 2)
        Dim name = toks(ne).Text
        Dim j = ne + 1
        If j >= toks.Count OrElse Not toks(j).IsOp("(") Then Throw New TsqlException(102, "Incorrect syntax near '" & name & "'.")
        Dim c = Close(toks, j)
        Dim parts = SplitCommas(toks, j + 1, c).Where(Function(x) x.Count > 0).Select(Function(x) TranslateTokens(x)).ToList()
        Dim defs As New List(Of ColDef)
        Dim cons As New List(Of List(Of Tok))
        For Each p In parts
            If p(0).Isw("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK", "INDEX") Then cons.Add(p) Else defs.Add(ParseColDef(p))
        Next
        Dim ident = defs.FirstOrDefault(Function(x) x.Identity)
        Dim out As New List(Of String)
        For Each d In defs
            If d.Identity AndAlso d IsNot ident Then d.Identity = False
            ' When the table has an identity column, any other PRIMARY KEY is written as UNIQUE,
            ' which in SQLite admits NULLs, whereas SQL Server's primary key makes its columns NOT
            ' NULL.
            If ident IsNot Nothing AndAlso d.PrimaryKey AndAlso d IsNot ident Then
                d.PrimaryKey = False
                d.Rest.Insert(0, New Tok(TK.Word, "UNIQUE"))
            End If
            If ident Is d Then d.PrimaryKey = False
            out.Add(RenderColDef(d, True))
        Next
        For Each p In cons
            Dim l = p.Where(Function(x) Not x.Isw("CLUSTERED", "NONCLUSTERED")).ToList()
            ' Table-level INDEX clauses are skipped, so no index is made for them here, unlike SQL
            ' Server, which creates such inline indexes.
            If l.Any(Function(x) x.Isw("INDEX")) Then Continue For
            Dim pk = l.FindIndex(Function(x) x.Isw("PRIMARY"))
            If pk >= 0 AndAlso ident IsNot Nothing Then
                Dim op = l.FindIndex(pk, Function(x) x.IsOp("("))
                Dim keyCols = SplitCommas(l, op + 1, Close(l, op)).Select(Function(x) x(0).Text).ToList()
                If keyCols.Count = 1 AndAlso keyCols(0).Equals(ident.Name, StringComparison.OrdinalIgnoreCase) Then Continue For
                l(pk) = New Tok(TK.Word, "UNIQUE")
                l.RemoveAt(pk + 1)
            End If
            out.Add(Render(l))
        Next
        Dim temp = name.StartsWith("#")
        If Store.Table(Conn, name) IsNot Nothing Then Throw New TsqlException(2714, "There is already an object named '" & name & "' in the database.")
        Run("CREATE " & If(temp, "TEMP ", "") & "TABLE " & Q(name) & " (" & String.Join(", ", out) & ")")
        Store.Invalidate(Conn.DataSource)
    End Sub

    Private Sub CreateView(toks As List(Of Tok), isAlter As Boolean)
        Dim ne = NameEnd(toks, 2)
        Dim name = toks(ne).Text
        Dim j = ne + 1
        Dim colList = ""
        If j < toks.Count AndAlso toks(j).IsOp("(") Then
            Dim c = Close(toks, j)
            colList = " " & Render(toks.GetRange(j, c - j + 1))
            j = c + 1
        End If
        While j < toks.Count AndAlso Not toks(j).Isw("AS") : j += 1 : End While
        Dim body = toks.GetRange(j + 1, toks.Count - j - 1)
        ' WITH CHECK OPTION is dropped and has no effect in this stub.
        If body.Count >= 2 AndAlso body(body.Count - 2).Isw("CHECK") AndAlso body(body.Count - 3).Isw("WITH") Then body.RemoveRange(body.Count - 3, 3)
        While body.Count >= 2 AndAlso body(0).IsOp("(") AndAlso Close(body, 0) = body.Count - 1
            body = body.GetRange(1, body.Count - 2)
        End While
        Dim sel = TranslateTokens(ExpandPivot(body))
        Dim existing = Store.Table(Conn, name)
        If isAlter Then
            If existing Is Nothing OrElse Not existing.IsView Then Throw New TsqlException(208, "Invalid object name '" & name & "'.")
            Run("DROP VIEW " & Q(existing.Name))
        ElseIf existing IsNot Nothing Then
            Throw New TsqlException(2714, "There is already an object named '" & name & "' in the database.")
        End If
        Try
            Run("CREATE VIEW " & Q(name) & colList & " AS " & Render(sel))
        Finally
            Store.Invalidate(Conn.DataSource)
        End Try
        ' SQL Server checks the view's objects when it is created; SQLite only when it is used
        Try
            Run("SELECT * FROM " & Q(name) & " LIMIT 0", Nothing, True)
        Catch ex As Exception
            Run("DROP VIEW " & Q(name))
            Store.Invalidate(Conn.DataSource)
            Throw
        End Try
    End Sub

    Private Sub CreateIndex(toks As List(Of Tok))
        Dim l = toks.Where(Function(x) Not x.Isw("CLUSTERED", "NONCLUSTERED")).ToList()
        Dim onAt = l.FindIndex(Function(x) x.Isw("ON"))
        Dim op = l.FindIndex(onAt, Function(x) x.IsOp("("))
        Dim c = Close(l, op)
        Dim table = LastName(l, onAt + 1)
        Dim uniq = l(1).Isw("UNIQUE")
        Dim name = l(onAt - 1).Text
        Dim cols = Render(l.GetRange(op, c - op + 1))
        Run("CREATE " & If(uniq, "UNIQUE ", "") & "INDEX " & Q(table & "_" & name) & " ON " & Q(table) & " " & cols)
    End Sub

    Private Sub DropObjects(toks As List(Of Tok))
        Dim kind = toks(1).Text.ToUpperInvariant()
        Dim i = 2
        Dim ifExists = False
        If i + 1 < toks.Count AndAlso toks(i).Isw("IF") AndAlso toks(i + 1).Isw("EXISTS") Then ifExists = True : i += 2
        For Each part In SplitCommas(toks, i, toks.Count)
            If part.Count = 0 Then Continue For
            If kind = "INDEX" Then
                Dim onAt = part.FindIndex(Function(x) x.Isw("ON"))
                Dim iname, tname As String
                If onAt > 0 Then
                    iname = part(onAt - 1).Text : tname = LastName(part, onAt + 1)
                Else
                    iname = part(part.Count - 1).Text : tname = part(Math.Max(0, part.Count - 3)).Text
                End If
                Run("DROP INDEX " & If(ifExists, "IF EXISTS ", "") & Q(tname & "_" & iname))
                Continue For
            End If
            Dim name = LastName(part, 0)
            Dim ti = Store.Table(Conn, name)
            If ti Is Nothing OrElse ti.IsView <> (kind = "VIEW") Then
                If ifExists AndAlso ti Is Nothing Then Continue For
                If ti IsNot Nothing Then Throw New TsqlException(3705, "Cannot use DROP " & kind & " with '" & name & "' because '" & name & "' is a " & If(ti.IsView, "view", "table") & ". Use DROP " & If(ti.IsView, "VIEW", "TABLE") & ".")
                Throw New TsqlException(3701, "Cannot drop the " & kind.ToLowerInvariant() & " '" & name & "', because it does not exist or you do not have permission.", 11)
            End If
            Run("DROP " & kind & " " & If(name.StartsWith("#"), "temp.", "") & Q(ti.Name))
            Store.Invalidate(Conn.DataSource)
        Next
    End Sub

    Private Sub AlterTable(toks As List(Of Tok))
        Dim ne = NameEnd(toks, 2)
        Dim ti = Store.Table(Conn, toks(ne).Text)
        If ti Is Nothing OrElse ti.IsView Then Throw New TsqlException(4902, "Cannot find the object """ & toks(ne).Text & """ because it does not exist or you do not have permissions.")
        Dim j = ne + 1
        If j < toks.Count AndAlso toks(j).Isw("WITH") Then j += 2
        Dim act = toks(j)
        Try
            If act.Isw("ADD") Then
                For Each p In SplitCommas(toks, j + 1, toks.Count)
                    If p.Count = 0 Then Continue For
                    ' ADD of constraints or defaults, DROP CONSTRAINT, and the CHECK, NOCHECK,
                    ' ENABLE, DISABLE and SET forms return without any change in this stub. SQL
                    ' Server applies them, so such a constraint is never enforced here.
                    If p(0).Isw("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK", "INDEX", "DEFAULT") Then Continue For
                    If p(0).Isw("COLUMN") Then p.RemoveAt(0)
                    AddColumn(ti, ParseColDef(TranslateTokens(p)))
                    Store.Invalidate(Conn.DataSource)
                    ti = Store.Table(Conn, ti.Name)
                Next
            ElseIf act.Isw("ALTER") AndAlso toks(j + 1).Isw("COLUMN") Then
                Dim cd = ParseColDef(TranslateTokens(toks.GetRange(j + 2, toks.Count - j - 2)))
                Dim col = ti.Col(cd.Name)
                If col Is Nothing Then Throw New TsqlException(4924, "ALTER TABLE ALTER COLUMN failed because column '" & cd.Name & "' does not exist in table '" & ti.Name & "'.")
                Dim oldC = ClassOf(col.Decl), newC = ClassOf(cd.TypeText)
                ' When the old and new types fall in the same class, and for decimals share the
                ' same scale, nothing is rebuilt and the declared type stays as it was. So after
                ' changing varchar(10) to varchar(50), COL_LENGTH and the catalog views still
                ' report the old type.
                Dim same = oldC = newC AndAlso (oldC <> TypeClass.Dec OrElse DecOf(col.Decl)(1) = DecOf(cd.TypeText)(1))
                If Not same AndAlso Not (ti.Identity IsNot Nothing AndAlso ti.Identity.Equals(col.Name, StringComparison.OrdinalIgnoreCase)) Then
                    Rebuild(ti, Function(parts)
                                    For k = 0 To parts.Count - 1
                                        If parts(k)(0).IsName AndAlso parts(k)(0).Text.Equals(col.Name, StringComparison.OrdinalIgnoreCase) Then
                                            Dim old = ParseColDef(parts(k))
                                            old.TypeText = cd.TypeText
                                            old.Rest.RemoveAll(Function(x) x.Isw("COLLATE", "NOCASE", "BINARY", "RTRIM"))
                                            parts(k) = Tokenize(RenderColDef(old, False))
                                        End If
                                    Next
                                    Return parts
                                End Function)
                End If
            ElseIf act.Isw("DROP") Then
                Dim k = j + 1
                If toks(k).Isw("CONSTRAINT") Then Return
                If toks(k).Isw("COLUMN") Then k += 1
                For Each p In SplitCommas(toks, k, toks.Count)
                    If p.Count > 0 Then Run("ALTER TABLE " & Q(ti.Name) & " DROP COLUMN " & Q(p(p.Count - 1).Text))
                Next
            ElseIf act.Isw("NOCHECK", "CHECK", "ENABLE", "DISABLE", "SET") Then
                Return
            Else
                Throw New TsqlException(102, "Incorrect syntax near '" & act.Text & "'.")
            End If
        Finally
            Store.Invalidate(Conn.DataSource)
        End Try
    End Sub

    Private Sub AddColumn(ti As TableInfo, cd As ColDef)
        If ti.Col(cd.Name) IsNot Nothing Then
            Throw New TsqlException(2705, "Column names in each table must be unique. Column name '" & cd.Name & "' in table '" & ti.Name & "' is specified more than once.")
        End If
        Dim constDefault = If(cd.DefaultToks Is Nothing, Nothing, ConstantDefault(cd.DefaultToks))
        If cd.Identity OrElse cd.PrimaryKey OrElse (cd.DefaultToks IsNot Nothing AndAlso constDefault Is Nothing) OrElse (cd.NotNull AndAlso cd.DefaultToks Is Nothing) OrElse cd.Rest.Any(Function(x) x.Isw("UNIQUE")) Then
            If cd.NotNull AndAlso cd.DefaultToks Is Nothing AndAlso Run("SELECT count(*) FROM " & Q(ti.Name), Nothing, True) > 0 Then
                Throw New TsqlException(4901, "ALTER TABLE only allows columns to be added that can contain nulls, or have a DEFAULT definition specified, or the column being added is an identity or timestamp column.")
            End If
            Rebuild(ti, Function(parts)
                            parts.Add(Tokenize(RenderColDef(cd, ti.Identity Is Nothing)))
                            Return parts
                        End Function)
            Return
        End If
        cd.DefaultToks = constDefault
        Run("ALTER TABLE " & Q(ti.Name) & " ADD COLUMN " & RenderColDef(cd, False))
        ' SQL Server fills a new nullable column with NULL even when it has a default
        If constDefault IsNot Nothing AndAlso Not cd.NotNull AndAlso Not (constDefault.Count = 1 AndAlso constDefault(0).Isw("NULL")) Then
            Run("UPDATE " & Q(ti.Name) & " SET " & Q(cd.Name) & " = NULL")
        End If
    End Sub

    ''' <summary>Builds the table anew from its CREATE text changed by edit, keeping rows and indexes.</summary>
    Private Sub Rebuild(ti As TableInfo, edit As Func(Of List(Of List(Of Tok)), List(Of List(Of Tok))))
        Dim sql = CStr(RunScalar("SELECT sql FROM main.sqlite_master WHERE type = 'table' AND name = @n", New Dictionary(Of String, Object) From {{"@n", ti.Name}}))
        Dim t = Tokenize(sql)
        Dim op = t.FindIndex(Function(x) x.IsOp("("))
        Dim c = Close(t, op)
        Dim parts = edit(SplitCommas(t, op + 1, c))
        Dim tmp = "__tsql_rebuild"
        Dim idx As New List(Of String)
        Using cmd = Conn.CreateCommand()
            cmd.CommandText = "SELECT sql FROM main.sqlite_master WHERE type = 'index' AND tbl_name = $n AND sql IS NOT NULL"
            cmd.Parameters.AddWithValue("$n", ti.Name)
            Using r = cmd.ExecuteReader()
                While r.Read() : idx.Add(r.GetString(0)) : End While
            End Using
        End Using
        Dim newCols = parts.Where(Function(p) p.Count > 0 AndAlso p(0).IsName AndAlso Not p(0).Isw("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK")).Select(Function(p) p(0).Text).ToList()
        Dim common = String.Join(", ", ti.Columns.Where(Function(x) newCols.Contains(x.Name, StringComparer.OrdinalIgnoreCase)).Select(Function(x) Q(x.Name)))
        Run("PRAGMA legacy_alter_table = ON")
        Run("SAVEPOINT tsql_rebuild")
        Try
            Run("DROP TABLE IF EXISTS " & tmp)
            Run("CREATE TABLE " & tmp & " (" & String.Join(", ", parts.Select(Function(p) Render(p))) & ")")
            Run("INSERT INTO " & tmp & " (" & common & ") SELECT " & common & " FROM " & Q(ti.Name))
            Run("DROP TABLE " & Q(ti.Name))
            Run("ALTER TABLE " & tmp & " RENAME TO " & Q(ti.Name))
            For Each s In idx : Run(s) : Next
            Run("RELEASE tsql_rebuild")
        Catch
            Run("ROLLBACK TO tsql_rebuild")
            Run("RELEASE tsql_rebuild")
            Throw
        Finally
            Run("PRAGMA legacy_alter_table = OFF")
            Store.Invalidate(Conn.DataSource)
        End Try
    End Sub

    ''' <summary>FROM src [AS] a PIVOT (agg(v) FOR col IN (x, y)) [AS] p: a GROUP BY over the other columns of src.</summary>
    Private Function ExpandPivot(src As List(Of Tok)) As List(Of Tok)
        Dim l = New List(Of Tok)(src)
        Dim p = l.FindIndex(Function(x) x.Isw("PIVOT"))
        While p > 0
            Dim aliasAt = p - 1
            Dim srcEnd = If(aliasAt > 0 AndAlso l(aliasAt - 1).Isw("AS"), aliasAt - 2, aliasAt - 1)
            Dim srcStart As Integer
            If l(srcEnd).IsOp(")") Then
                Dim d = 0
                srcStart = srcEnd
                For k = srcEnd To 0 Step -1
                    If l(k).IsOp(")") Then d += 1
                    If l(k).IsOp("(") Then d -= 1
                    If d = 0 Then srcStart = k : Exit For
                Next
            Else
                srcStart = srcEnd
            End If
            Dim source = l.GetRange(srcStart, srcEnd - srcStart + 1)
            Dim pc = Close(l, p + 1)
            Dim spec = l.GetRange(p + 2, pc - p - 2)
            Dim aggEnd = Close(spec, 1)
            Dim agg = spec(0).Text
            Dim valExpr = spec.GetRange(2, aggEnd - 2)
            Dim forAt = spec.FindIndex(Function(x) x.Isw("FOR"))
            Dim inAt = spec.FindIndex(Function(x) x.Isw("IN"))
            Dim pivCol = spec.GetRange(forAt + 1, inAt - forAt - 1)
            Dim values = SplitCommas(spec, inAt + 2, Close(spec, inAt + 1)).Select(Function(x) x(0).Text).ToList()
            Dim probe As New List(Of Tok) From {New Tok(TK.Word, "SELECT"), New Tok(TK.Op, "*"), New Tok(TK.Word, "FROM")}
            probe.AddRange(source)
            probe.Add(New Tok(TK.Word, "AS")) : probe.Add(New Tok(TK.Word, "__p"))
            Dim srcCols = Query(probe).Cols.Select(Function(x) x.Name).ToList()
            Dim used = New HashSet(Of String)(valExpr.Concat(pivCol).Where(Function(x) x.IsName).Select(Function(x) x.Text), StringComparer.OrdinalIgnoreCase)
            Dim groups = srcCols.Where(Function(x) Not used.Contains(x)).ToList()
            Dim sb As New StringBuilder("( SELECT ")
            sb.Append(String.Join(", ", groups.Select(Function(g) Q(g))))
            For Each v In values
                If sb.Length > 9 Then sb.Append(", ")
                sb.Append(agg).Append("(CASE WHEN ").Append(Render(pivCol)).Append(" = '").Append(v.Replace("'", "''")).Append("' THEN ").Append(Render(valExpr)).Append(" END) AS ").Append(Q(v))
            Next
            sb.Append(" FROM ").Append(Render(source)).Append(" AS ").Append(Q(l(aliasAt).Text))
            If groups.Count > 0 Then sb.Append(" GROUP BY ").Append(String.Join(", ", groups.Select(Function(g) Q(g))))
            sb.Append(" )")
            Dim after = pc + 1
            If after < l.Count AndAlso l(after).Isw("AS") Then after += 1
            l.RemoveRange(srcStart, pc - srcStart + 1)
            l.InsertRange(srcStart, Tokenize(sb.ToString()))
            p = l.FindIndex(Function(x) x.Isw("PIVOT"))
        End While
        Return l
    End Function

    ' ------------------------------------------------------------ SQLite calls

    Private Function VarsIn(l As List(Of Tok)) As Dictionary(Of String, Object)
        Dim r As Dictionary(Of String, Object) = Nothing
        For Each t In l
            If t.Kind <> TK.Var Then Continue For
            If r Is Nothing Then r = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            If r.ContainsKey(t.Text) Then Continue For
            Dim v As Object = Nothing
            If Not Frame.Vars.TryGetValue(t.Text, v) Then Throw New TsqlException(137, "Must declare the scalar variable """ & t.Text & """.", 15)
            r(t.Text) = v
        Next
        Return r
    End Function

    Private Function NewCmd(sql As String, vars As Dictionary(Of String, Object)) As SqliteCommand
        If Log Then Console.WriteLine("  sqlite> " & sql)
        Dim cmd = Conn.CreateCommand()
        cmd.CommandText = sql
        If vars IsNot Nothing Then
            For Each kv In vars
                cmd.Parameters.AddWithValue(kv.Key, ToDb(kv.Value))
            Next
        End If
        Return cmd
    End Function

    ''' <summary>Runs one SQLite statement; the changed row count, or the first value when scalar.</summary>
    Private Function Run(sql As String, Optional vars As Dictionary(Of String, Object) = Nothing, Optional scalar As Boolean = False) As Long
        Using cmd = NewCmd(sql, vars)
            If scalar Then
                Dim v = cmd.ExecuteScalar()
                Return If(v Is Nothing OrElse v Is DBNull.Value, 0, CLng(TsqlFunctions.ToNum(v)))
            End If
            Return Math.Max(0, cmd.ExecuteNonQuery())
        End Using
    End Function

    Private Function RunScalar(sql As String, vars As Dictionary(Of String, Object)) As Object
        Using cmd = NewCmd(sql, vars)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>A SELECT: its rows and, for each column, the SQL Server type its declared type or values call for.</summary>
    Private Function Query(raw As List(Of Tok)) As Result
        Dim l = TranslateTokens(ResolveSession(raw))
        Dim sql = Render(l)
        If sql.IndexOf("sys_databases", StringComparison.OrdinalIgnoreCase) >= 0 Then Store.FillDatabases(Conn)
        Dim res As New Result With {.Kind = RK.Rows, .Cols = New List(Of OutCol), .Rows = New List(Of Object()), .CurCmd = &HC1}
        Dim decls As String()
        Using cmd = NewCmd(sql, VarsIn(l))
            Using r = cmd.ExecuteReader()
                Dim n = r.FieldCount
                decls = New String(n - 1) {}
                For i = 0 To n - 1
                    res.Cols.Add(New OutCol With {.Name = ColumnName(r.GetName(i))})
                    Try
                        decls(i) = r.GetDataTypeName(i)
                    Catch
                        decls(i) = ""
                    End Try
                    If decls(i) = "INTEGER" OrElse decls(i) = "REAL" OrElse decls(i) = "TEXT" OrElse decls(i) = "BLOB" Then decls(i) = ""
                Next
                If decls.Any(Function(d) ClassOf(d) = TypeClass.Dec) Then
                    Try
                        Dim st = r.GetSchemaTable()
                        For i = 0 To n - 1
                            If ClassOf(decls(i)) <> TypeClass.Dec Then Continue For
                            Dim bt = st.Rows(i)("BaseTableName").ToString(), bc = st.Rows(i)("BaseColumnName").ToString()
                            Dim ti = Store.Table(Conn, bt)
                            Dim col = If(ti Is Nothing, Nothing, ti.Col(bc))
                            If col IsNot Nothing Then decls(i) = col.Decl
                        Next
                    Catch
                    End Try
                End If
                While r.Read()
                    Dim row(n - 1) As Object
                    For i = 0 To n - 1
                        row(i) = r.GetValue(i)
                    Next
                    res.Rows.Add(row)
                End While
            End Using
        End Using
        Dim itemDecl = ItemDecls(l)
        For i = 0 To res.Cols.Count - 1
            Dim col = res.Cols(i)
            If decls(i) = "" AndAlso itemDecl.ContainsKey(i) Then decls(i) = itemDecl(i)
            Dim cls = ClassOf(decls(i))
            Dim hasL = False, hasD = False, hasS = False, hasB = False, big = False, maxLen = 0
            For Each row In res.Rows
                Dim v = row(i)
                If TypeOf v Is Long Then
                    hasL = True
                    If CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue Then big = True
                ElseIf TypeOf v Is Double Then
                    hasD = True
                ElseIf TypeOf v Is String Then
                    hasS = True : maxLen = Math.Max(maxLen, CStr(v).Length)
                ElseIf TypeOf v Is Byte() Then
                    hasB = True : maxLen = Math.Max(maxLen, CType(v, Byte()).Length)
                End If
            Next
            If cls = TypeClass.Unknown Then
                cls = If(hasS, TypeClass.Text, If(hasB, TypeClass.Bin, If(hasD, TypeClass.Float, If(hasL, TypeClass.Int, TypeClass.Text))))
            End If
            If cls = TypeClass.Int AndAlso big Then cls = TypeClass.BigInt
            col.Kind = cls
            If cls = TypeClass.Dec Then col.Scale = DecOf(decls(i))(1)
            If cls = TypeClass.Text Then col.IsMax = maxLen > 4000
            If cls = TypeClass.Bin Then col.IsMax = maxLen > 8000 OrElse hasS
        Next
        Return res
    End Function

    Private Shared ReadOnly DateFuncs As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {"tsql_getdate", "tsql_getutcdate", "tsql_dateadd", "tsql_eomonth"}
    Private Shared ReadOnly SameTypeFuncs As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {"sum", "min", "max", "avg", "IFNULL", "coalesce", "tsql_round", "abs"}

    ''' <summary>
    ''' Declared types for select-list expressions that SQLite leaves untyped: datetime functions,
    ''' CONVERT / CAST, and SUM / MIN / MAX / AVG / ISNULL / ROUND over a column (typed as that column,
    ''' as SQL Server does), found from the tables and views of the FROM clause.
    ''' </summary>
    Private Function ItemDecls(l As List(Of Tok)) As Dictionary(Of Integer, String)
        Dim r As New Dictionary(Of Integer, String)
        If l.Count = 0 OrElse Not l(0).Isw("SELECT") Then Return r
        Dim le = 0
        Dim items = SelectItems(l, 0, le)
        Dim tables As New Dictionary(Of String, TableInfo)(StringComparer.OrdinalIgnoreCase)
        Dim d = 0
        For k = le To l.Count - 2
            If l(k).IsOp("(") Then d += 1
            If l(k).IsOp(")") Then d -= 1
            If d <> 0 OrElse Not (l(k).Isw("FROM", "JOIN") OrElse (l(k).IsOp(",") AndAlso tables.Count > 0)) OrElse Not l(k + 1).IsName Then Continue For
            Dim ti As TableInfo = Nothing
            Try
                ti = Store.Table(Conn, l(k + 1).Text)
            Catch
            End Try
            If ti Is Nothing Then Continue For
            tables(ti.Name) = ti
            Dim a = k + 2
            If a < l.Count AndAlso l(a).Isw("AS") Then a += 1
            If a < l.Count AndAlso l(a).IsName AndAlso Not Keywords.Contains(l(a).Text) Then tables(l(a).Text) = ti
        Next
        For k = 0 To items.Count - 1
            Dim a = items(k)(0), b = items(k)(1)
            If b <= a OrElse l(b - 1).IsOp("*") Then Exit For
            If b - a >= 2 AndAlso l(b - 2).Isw("AS") Then
                b -= 2
            ElseIf b - a >= 2 AndAlso l(b - 1).IsName AndAlso (l(b - 2).IsOp(")") OrElse l(b - 2).IsName) Then
                b -= 1
            End If
            Dim t = ExprDecl(l, a, b, tables)
            If t IsNot Nothing Then r(k) = t
        Next
        Return r
    End Function

    Private Shared Function ExprDecl(l As List(Of Tok), a As Integer, b As Integer, tables As Dictionary(Of String, TableInfo)) As String
        If b - a = 1 AndAlso l(a).IsName OrElse b - a = 3 AndAlso l(a).IsName AndAlso l(a + 1).IsOp(".") AndAlso l(a + 2).IsName Then
            Dim colName = l(b - 1).Text
            Dim ti As TableInfo = Nothing
            If b - a = 3 Then
                tables.TryGetValue(l(a).Text, ti)
                Dim c = If(ti Is Nothing, Nothing, ti.Col(colName))
                Return If(c Is Nothing, Nothing, c.Decl)
            End If
            For Each t In tables.Values.Distinct()
                Dim c = t.Col(colName)
                If c IsNot Nothing Then Return c.Decl
            Next
            Return Nothing
        End If
        If b - a >= 3 AndAlso l(a).Kind = TK.Word AndAlso l(a + 1).IsOp("(") AndAlso Close(l, a + 1) = b - 1 Then
            Dim f = l(a).Text
            If DateFuncs.Contains(f) Then Return "datetime"
            If f.Equals("tsql_convert", StringComparison.OrdinalIgnoreCase) AndAlso l(a + 2).Kind = TK.Str Then Return l(a + 2).Text
            If SameTypeFuncs.Contains(f) Then
                Dim args = SplitCommas(l, a + 2, b - 1)
                Dim st = a + 2
                If args.Count > 0 AndAlso args(0).Count > 0 AndAlso args(0)(0).Isw("DISTINCT") Then st += 1
                Return If(args.Count = 0, Nothing, ExprDecl(l, st, a + 2 + args(0).Count, tables))
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>SQL Server gives no name to a column that is an expression without an alias.</summary>
    Private Shared Function ColumnName(n As String) As String
        If n.Contains(" ( ") OrElse n.Contains(" || ") OrElse n.Contains(" + ") OrElse n.StartsWith("'") OrElse Regex.IsMatch(n, "^-?[\d.]+$") OrElse n.Equals("NULL", StringComparison.OrdinalIgnoreCase) Then Return ""
        Return n
    End Function

    ''' <summary>Any failure as the SQL Server error the client would get.</summary>
    Public Shared Function ToTsql(ex As Exception) As TsqlException
        If TypeOf ex Is TsqlException Then Return CType(ex, TsqlException)
        Dim msg = ex.Message
        Dim m = Regex.Match(msg, "^SQLite Error \d+: '(.*)'\.?$", RegexOptions.Singleline)
        If m.Success Then msg = m.Groups(1).Value
        m = Regex.Match(msg, "^no such table: (?:main\.|temp\.)?(.+)$")
        If m.Success Then Return New TsqlException(208, "Invalid object name '" & m.Groups(1).Value & "'.")
        m = Regex.Match(msg, "^no such column: (.+)$")
        If m.Success Then Return New TsqlException(207, "Invalid column name '" & m.Groups(1).Value.Split("."c).Last() & "'.")
        m = Regex.Match(msg, "^(?:table|view|index) ""?([^""]+)""? already exists$")
        If m.Success Then Return New TsqlException(2714, "There is already an object named '" & m.Groups(1).Value & "' in the database.")
        m = Regex.Match(msg, "^UNIQUE constraint failed: ([^.,]+)\.")
        ' Every UNIQUE failure, including one from a unique constraint or index, is reported as
        ' error 2627 on a primary key named PK_ plus the table. SQL Server names the actual
        ' constraint and uses 2601 for a unique index.
        If m.Success Then Return New TsqlException(2627, "Violation of PRIMARY KEY constraint 'PK_" & m.Groups(1).Value & "'. Cannot insert duplicate key in object 'dbo." & m.Groups(1).Value & "'.", 14)
        m = Regex.Match(msg, "^NOT NULL constraint failed: ([^.]+)\.(.+)$")
        ' The text always ends with "INSERT fails", even when an UPDATE set the NULL, where SQL
        ' Server says "UPDATE fails".
        If m.Success Then Return New TsqlException(515, "Cannot insert the value NULL into column '" & m.Groups(2).Value & "', table '" & m.Groups(1).Value & "'; column does not allow nulls. INSERT fails.")
        m = Regex.Match(msg, "^no such function: (.+)$")
        If m.Success Then Return New TsqlException(195, "'" & m.Groups(1).Value & "' is not a recognized built-in function name.", 15)
        m = Regex.Match(msg, "^near ""(.*)"": syntax error$")
        If m.Success Then Return New TsqlException(102, "Incorrect syntax near '" & m.Groups(1).Value & "'.", 15)
        If msg.Contains("has no column named") Then
            Return New TsqlException(207, "Invalid column name '" & msg.Substring(msg.LastIndexOf(" "c) + 1) & "'.")
        End If
        If msg.Contains("values were supplied") OrElse msg.Contains("values for") Then Return New TsqlException(213, "Column name or number of supplied values does not match table definition.")
        If msg.StartsWith("Conversion failed") Then Return New TsqlException(245, msg)
        If msg.Contains("database is locked") Then Return New TsqlException(1222, "Lock request time out period exceeded.")
        ' Any SQLite message matched by none of the patterns above comes back unchanged as error
        ' 50000, the number SQL Server uses for RAISERROR messages without an id rather than for
        ' engine errors.
        Return New TsqlException(50000, msg)
    End Function

End Class

