' Part of the SQL Server stand-in (see Program.vb): cuts a TL-SQL batch into statements, with the
' control-of-flow forms (BEGIN...END, IF/ELSE, WHILE, DECLARE, SET, EXEC, TRY/CATCH, CREATE PROCEDURE).


Public Enum SK
    Simple
    Block
    IfS
    WhileS
    DeclareS
    SetVar
    SetOpt
    Exec
    ExecSql
    CreateProc
    DropProc
    Use
    CreateDb
    DropDb
    BeginTran
    CommitTran
    RollbackTran
    Print
    Ret
    Raise
    SelectAssign
    BreakS
    ContinueS
    TryCatch
    Nop
    Unsupported
End Enum

Public Class ExecArg
    Public Name As String
    Public Value As List(Of Tok)
    Public IsOutput As Boolean
End Class

Public Class VarDecl
    Public Name As String
    Public Type As String
    Public Init As List(Of Tok)
End Class

Public Class Stmt
    Public Kind As SK
    Public Toks As List(Of Tok)
    Public Body As List(Of Stmt)
    Public CatchBody As List(Of Stmt)
    Public Cond As List(Of Tok)
    Public ThenS As Stmt
    Public ElseS As Stmt
    Public Name As String
    Public Op As String
    Public Text As String
    Public Args As List(Of ExecArg)
    Public Decls As List(Of VarDecl)
    Public Names As List(Of String)
End Class

Public Class Parser
    Private ReadOnly TL As List(Of Tok)
    Private ReadOnly Src As String
    Private P As Integer

    Public Shared ReadOnly StartWords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "INSERT", "UPDATE", "DELETE", "CREATE", "ALTER", "DROP", "DECLARE", "SET", "IF", "ELSE", "BEGIN", "END",
        "WHILE", "EXEC", "EXECUTE", "PRINT", "RETURN", "USE", "TRUNCATE", "COMMIT", "ROLLBACK", "SAVE", "GRANT", "REVOKE",
        "DENY", "RAISERROR", "THROW", "GO", "BREAK", "CONTINUE", "MERGE", "WAITFOR", "DBCC", "CHECKPOINT", "OPEN", "CLOSE",
        "FETCH", "DEALLOCATE", "GOTO"}

    Public Sub New(src As String)
        Me.Src = src
        TL = Tokenize(src)
    End Sub

    Public Function ParseAll() As List(Of Stmt)
        Dim r As New List(Of Stmt)
        While True
            SkipSemis()
            If P >= TL.Count Then Exit While
            If TL(P).Isw("END") Then Throw Syntax(TL(P))
            r.Add(ParseOne())
        End While
        Return r
    End Function

    Private Shared Function Syntax(t As Tok) As TsqlException
        If t Is Nothing Then Return New TsqlException(102, "Incorrect syntax near the end of the batch.")
        If t.Kind = TK.Word AndAlso Keywords.Contains(t.Text) Then Return New TsqlException(156, "Incorrect syntax near the keyword '" & t.Text & "'.")
        Return New TsqlException(102, "Incorrect syntax near '" & t.Text & "'.")
    End Function

    Private Sub SkipSemis()
        While P < TL.Count AndAlso TL(P).IsOp(";") : P += 1 : End While
    End Sub

    Private Function Cur(Optional k As Integer = 0) As Tok
        Return If(P + k < TL.Count, TL(P + k), Nothing)
    End Function

    Private Function CurIsw(ParamArray w As String()) As Boolean
        Return Cur() IsNot Nothing AndAlso Cur().Isw(w)
    End Function

    Private Function ParseBlockUntilEnd(Optional second As String = Nothing) As List(Of Stmt)
        Dim r As New List(Of Stmt)
        While True
            SkipSemis()
            If P >= TL.Count Then Throw Syntax(Nothing)
            If CurIsw("END") AndAlso (second Is Nothing OrElse (Cur(1) IsNot Nothing AndAlso Cur(1).Isw(second))) Then
                P += If(second Is Nothing, 1, 2)
                Return r
            End If
            r.Add(ParseOne())
        End While
        Return r
    End Function

    Public Function ParseOne() As Stmt
        SkipSemis()
        Dim t = Cur()
        If t Is Nothing Then Return New Stmt With {.Kind = SK.Nop}
        If t.Kind <> TK.Word Then
            If t.IsOp("(") Then Return New Stmt With {.Kind = SK.Simple, .Toks = ReadSimple()}
            Throw Syntax(t)
        End If
        Select Case t.Text.ToUpperInvariant()
            Case "BEGIN"
                If Cur(1) IsNot Nothing AndAlso Cur(1).Isw("TRAN", "TRANSACTION", "DISTRIBUTED") Then
                    P += If(Cur(1).Isw("DISTRIBUTED"), 3, 2)
                    SkipTranName()
                    Return New Stmt With {.Kind = SK.BeginTran}
                End If
                If Cur(1) IsNot Nothing AndAlso Cur(1).Isw("TRY") Then
                    P += 2
                    Dim body = ParseBlockUntilEnd("TRY")
                    SkipSemis()
                    If Not (CurIsw("BEGIN") AndAlso Cur(1) IsNot Nothing AndAlso Cur(1).Isw("CATCH")) Then Throw Syntax(Cur())
                    P += 2
                    Return New Stmt With {.Kind = SK.TryCatch, .Body = body, .CatchBody = ParseBlockUntilEnd("CATCH")}
                End If
                P += 1
                Return New Stmt With {.Kind = SK.Block, .Body = ParseBlockUntilEnd()}
            Case "IF"
                P += 1
                Dim s As New Stmt With {.Kind = SK.IfS, .Cond = ReadExpr(False)}
                If s.Cond.Count = 0 Then Throw Syntax(Cur())
                s.ThenS = ParseOne()
                Dim save = P
                SkipSemis()
                If CurIsw("ELSE") Then
                    P += 1
                    s.ElseS = ParseOne()
                Else
                    P = save
                End If
                Return s
            Case "WHILE"
                P += 1
                Dim s As New Stmt With {.Kind = SK.WhileS, .Cond = ReadExpr(False)}
                s.ThenS = ParseOne()
                Return s
            Case "DECLARE" : Return ParseDeclare()
            Case "SET"
                If Cur(1) IsNot Nothing AndAlso Cur(1).Kind = TK.Var AndAlso Cur(2) IsNot Nothing AndAlso Cur(2).Kind = TK.Op AndAlso Cur(2).Text.EndsWith("=") Then
                    Dim s As New Stmt With {.Kind = SK.SetVar, .Name = Cur(1).Text, .Op = Cur(2).Text}
                    P += 3
                    s.Cond = ReadExpr(False)
                    Return s
                End If
                P += 1
                Return New Stmt With {.Kind = SK.SetOpt, .Toks = ReadExpr(False)}
            Case "EXEC", "EXECUTE" : Return ParseExec()
            Case "PRINT"
                P += 1
                Return New Stmt With {.Kind = SK.Print, .Cond = ReadExpr(False)}
            Case "RETURN"
                P += 1
                Return New Stmt With {.Kind = SK.Ret, .Cond = ReadExpr(False)}
            Case "RAISERROR", "THROW"
                Dim s As New Stmt With {.Kind = SK.Raise, .Name = t.Text.ToUpperInvariant()}
                P += 1
                s.Cond = ReadExpr(False)
                Return s
            Case "USE"
                P += 1
                Dim s As New Stmt With {.Kind = SK.Use, .Name = Cur().Text}
                P += 1
                Return s
            Case "COMMIT", "ROLLBACK"
                P += 1
                If CurIsw("TRAN", "TRANSACTION", "WORK") Then P += 1
                SkipTranName()
                Return New Stmt With {.Kind = If(t.Isw("COMMIT"), SK.CommitTran, SK.RollbackTran)}
            Case "SAVE"
                ' The savepoint is not kept, and SkipTranName drops the name given to a later
                ' ROLLBACK. So that rollback undoes the whole transaction, while SQL Server rolls
                ' back only to the savepoint.
                P += 2
                SkipTranName()
                Return New Stmt With {.Kind = SK.Nop}
            ' GO is skipped as a statement here. SQL Server itself rejects GO with a syntax error,
            ' since only client tools treat it as a batch separator.
            Case "GO", "CHECKPOINT"
                P += 1
                Return New Stmt With {.Kind = SK.Nop}
            Case "BREAK", "CONTINUE"
                P += 1
                Return New Stmt With {.Kind = If(t.Isw("BREAK"), SK.BreakS, SK.ContinueS)}
            Case "CREATE", "ALTER"
                Dim w = Cur(1)
                If w IsNot Nothing AndAlso w.Isw("PROC", "PROCEDURE") Then
                    ' The procedure text runs to the end of the batch even when other statements
                    ' come before it. SQL Server rejects that with error 111, because CREATE or
                    ' ALTER PROCEDURE must be the first statement in a batch.
                    Dim s As New Stmt With {.Kind = SK.CreateProc, .Text = Src.Substring(t.Pos), .Op = t.Text.ToUpperInvariant()}
                    P = TL.Count
                    Return s
                End If
                If w IsNot Nothing AndAlso w.Isw("FUNCTION", "TRIGGER", "TYPE", "ASSEMBLY", "SCHEMA", "LOGIN", "USER", "ROLE", "SYNONYM", "SEQUENCE") Then
                    ' These object kinds are only recognised and reported as unsupported, with the
                    ' rest of the batch consumed, while SQL Server creates or alters them.
                    Dim s As New Stmt With {.Kind = SK.Unsupported, .Name = t.Text.ToUpperInvariant() & " " & w.Text.ToUpperInvariant()}
                    P = TL.Count
                    Return s
                End If
                If t.Isw("CREATE") AndAlso w IsNot Nothing AndAlso w.Isw("DATABASE") Then
                    Dim s As New Stmt With {.Kind = SK.CreateDb, .Name = Cur(2).Text}
                    P += 3
                    ReadExpr(False)
                    Return s
                End If
                If t.Isw("ALTER") AndAlso w IsNot Nothing AndAlso w.Isw("DATABASE") Then
                    ' The options of ALTER DATABASE are read and ignored, while SQL Server applies
                    ' them.
                    P += 2
                    ReadExpr(False)
                    Return New Stmt With {.Kind = SK.Nop}
                End If
            Case "DROP"
                Dim w = Cur(1)
                If w IsNot Nothing AndAlso w.Isw("PROC", "PROCEDURE", "DATABASE") Then
                    Dim s As New Stmt With {.Kind = If(w.Isw("DATABASE"), SK.DropDb, SK.DropProc), .Names = New List(Of String)}
                    P += 2
                    If CurIsw("IF") AndAlso Cur(1) IsNot Nothing AndAlso Cur(1).Isw("EXISTS") Then P += 2 : s.Op = "IF EXISTS"
                    Dim ex = ReadExpr(False)
                    For Each part In SplitCommas(ex, 0, ex.Count)
                        If part.Count > 0 Then s.Names.Add(part(part.Count - 1).Text)
                    Next
                    Return s
                End If
            Case "SELECT"
                If Cur(1) IsNot Nothing AndAlso Cur(1).Kind = TK.Var AndAlso Cur(2) IsNot Nothing AndAlso Cur(2).Kind = TK.Op AndAlso Cur(2).Text.EndsWith("=") Then
                    Return New Stmt With {.Kind = SK.SelectAssign, .Toks = ReadSimple()}
                End If
            Case "ELSE", "END" : Throw Syntax(t)
            ' These statements are read and dropped, so WAITFOR DELAY does not pause and GRANT,
            ' REVOKE and DENY change no permissions, unlike in SQL Server.
            Case "GRANT", "REVOKE", "DENY", "DBCC", "WAITFOR"
                P += 1
                ReadExpr(False)
                Return New Stmt With {.Kind = SK.Nop}
        End Select
        Return New Stmt With {.Kind = SK.Simple, .Toks = ReadSimple()}
    End Function

    Private Sub SkipTranName()
        If Cur() IsNot Nothing AndAlso (Cur().Kind = TK.Var OrElse (Cur().IsName AndAlso Not StartWords.Contains(Cur().Text))) Then P += 1
    End Sub

    ''' <summary>Tokens up to the next statement at depth 0 (or a comma at depth 0 when stopAtComma).</summary>
    Private Function ReadExpr(stopAtComma As Boolean) As List(Of Tok)
        Dim st = P, d = 0, cased = 0
        While P < TL.Count
            Dim k = TL(P)
            If k.IsOp("(") Then d += 1
            If k.IsOp(")") Then
                If d = 0 Then Exit While
                d -= 1
            End If
            If k.Isw("CASE") Then cased += 1
            If d = 0 AndAlso k.Isw("END") AndAlso cased > 0 Then cased -= 1 : P += 1 : Continue While
            If d = 0 AndAlso cased = 0 Then
                If k.IsOp(";") OrElse (stopAtComma AndAlso k.IsOp(",")) Then Exit While
                If k.Kind = TK.Word AndAlso StartWords.Contains(k.Text) AndAlso P > st Then Exit While
                If k.Kind = TK.Word AndAlso StartWords.Contains(k.Text) AndAlso P = st AndAlso Not k.Isw("SELECT") Then Exit While
            End If
            P += 1
        End While
        Return TL.GetRange(st, P - st)
    End Function

    ''' <summary>One plain statement: SELECT / INSERT / UPDATE / DELETE / CREATE / ALTER / DROP / TRUNCATE / WITH.</summary>
    Private Function ReadSimple() As List(Of Tok)
        Dim st = P
        Dim head = TL(P)
        Dim isView = (head.Isw("CREATE", "ALTER")) AndAlso Cur(1) IsNot Nothing AndAlso Cur(1).Isw("VIEW")
        Dim selAllowed = head.Isw("INSERT", "WITH") OrElse isView
        Dim setAllowed = head.Isw("UPDATE")
        Dim dmlAllowed = head.Isw("WITH")
        Dim alterAllowed = head.Isw("ALTER") AndAlso Cur(1) IsNot Nothing AndAlso Cur(1).Isw("TABLE")
        P += 1
        Dim d = 0, cased = 0
        While P < TL.Count
            Dim k = TL(P)
            If k.IsOp("(") Then d += 1
            If k.IsOp(")") Then
                If d = 0 Then Throw Syntax(k)
                d -= 1
            End If
            If k.Isw("CASE") Then cased += 1
            If d = 0 AndAlso k.Isw("END") AndAlso cased > 0 Then cased -= 1 : P += 1 : Continue While
            If d = 0 AndAlso cased = 0 Then
                If k.IsOp(";") Then Exit While
                If head.Isw("INSERT") AndAlso k.Isw("VALUES") Then selAllowed = False
                If k.Kind = TK.Word AndAlso StartWords.Contains(k.Text) Then
                    Dim prev = TL(P - 1)
                    Dim part = False
                    Select Case k.Text.ToUpperInvariant()
                        Case "ALTER", "DROP"
                            If alterAllowed Then part = True : alterAllowed = False
                        Case "SELECT"
                            If prev.Isw("UNION", "ALL", "EXCEPT", "INTERSECT") Then
                                part = True
                            ElseIf selAllowed Then
                                part = True : selAllowed = False : dmlAllowed = False
                            End If
                        Case "SET"
                            If setAllowed Then
                                part = True : setAllowed = False
                            ElseIf prev.Isw("DELETE", "UPDATE") Then
                                part = True
                            End If
                        Case "DELETE", "UPDATE", "INSERT"
                            If prev.Isw("ON", "FOR", "INSTEAD", "OF") Then
                                part = True
                            ElseIf dmlAllowed Then
                                part = True : dmlAllowed = False : selAllowed = False
                                If k.Isw("UPDATE") Then setAllowed = True
                                If k.Isw("INSERT") Then selAllowed = True
                            End If
                    End Select
                    If Not part Then Exit While
                End If
            End If
            P += 1
        End While
        If d > 0 Then Throw Syntax(Nothing)
        Return TL.GetRange(st, P - st)
    End Function

    Private Function ParseDeclare() As Stmt
        P += 1
        Dim s As New Stmt With {.Kind = SK.DeclareS, .Decls = New List(Of VarDecl)}
        While True
            Dim v = Cur()
            If v Is Nothing OrElse v.Kind <> TK.Var Then Throw Syntax(v)
            P += 1
            If CurIsw("AS") Then P += 1
            If CurIsw("TABLE", "CURSOR") Then
                Dim kind = Cur().Text
                ReadExpr(False)
                ' Table variables and cursors are reported as unsupported here, while SQL Server
                ' supports both.
                Return New Stmt With {.Kind = SK.Unsupported, .Name = "DECLARE " & kind.ToUpperInvariant()}
            End If
            Dim ty = Cur()
            If ty Is Nothing OrElse Not ty.IsName Then Throw Syntax(ty)
            Dim tyText = ty.Text
            P += 1
            If Cur() IsNot Nothing AndAlso Cur().IsOp("(") Then
                Dim c = Close(TL, P)
                tyText &= Render(TL.GetRange(P, c - P + 1)).Replace(" ", "")
                P = c + 1
            End If
            Dim dcl As New VarDecl With {.Name = v.Text, .Type = tyText}
            If Cur() IsNot Nothing AndAlso Cur().IsOp("=") Then
                P += 1
                dcl.Init = ReadExpr(True)
            End If
            s.Decls.Add(dcl)
            If Cur() IsNot Nothing AndAlso Cur().IsOp(",") Then P += 1 Else Exit While
        End While
        Return s
    End Function

    Private Function ParseExec() As Stmt
        P += 1
        If Cur() IsNot Nothing AndAlso Cur().IsOp("(") Then
            Dim c = Close(TL, P)
            Dim s As New Stmt With {.Kind = SK.ExecSql, .Cond = TL.GetRange(P + 1, c - P - 1)}
            P = c + 1
            Return s
        End If
        Dim st As New Stmt With {.Kind = SK.Exec, .Args = New List(Of ExecArg)}
        If Cur() IsNot Nothing AndAlso Cur().Kind = TK.Var AndAlso Cur(1) IsNot Nothing AndAlso Cur(1).IsOp("=") Then
            st.Op = Cur().Text
            P += 2
        End If
        ' procedure name, perhaps qualified: db.dbo.name or db..name
        While Cur(1) IsNot Nothing AndAlso Cur(1).IsOp(".")
            P += 2
            If Cur() IsNot Nothing AndAlso Cur().IsOp(".") Then P += 1
        End While
        If Cur() Is Nothing OrElse Not (Cur().IsName OrElse Cur().Kind = TK.Var) Then Throw Syntax(Cur())
        st.Name = Cur().Text
        P += 1
        Dim argToks = ReadExpr(False)
        If argToks.Count > 0 Then
            For Each a In SplitCommas(argToks, 0, argToks.Count)
                Dim ea As New ExecArg With {.Value = a}
                If a.Count >= 2 AndAlso a(0).Kind = TK.Var AndAlso a(1).IsOp("=") Then
                    ea.Name = a(0).Text
                    ea.Value = a.GetRange(2, a.Count - 2)
                End If
                If ea.Value.Count > 1 AndAlso ea.Value(ea.Value.Count - 1).Isw("OUTPUT", "OUT") Then
                    ea.IsOutput = True
                    ea.Value = ea.Value.GetRange(0, ea.Value.Count - 1)
                End If
                st.Args.Add(ea)
            Next
        End If
        Return st
    End Function
End Class

''' <summary>A stored procedure's header and body, read from its CREATE PROCEDURE text.</summary>
Public Class ProcDef
    Public Name As String
    Public Params As New List(Of ProcParam)
    Public Body As String

    Public Class ProcParam
        Public Name As String
        Public Type As String
        Public DefaultToks As List(Of Tok)
        Public IsOutput As Boolean
    End Class

    Public Shared Function Parse(source As String) As ProcDef
        Dim t = Tokenize(source)
        Dim i = 2
        While i + 1 < t.Count AndAlso t(i + 1).IsOp(".")
            i += 2
        End While
        Dim pd As New ProcDef With {.Name = t(i).Text}
        i += 1
        If i + 1 < t.Count AndAlso t(i).IsOp(";") AndAlso t(i + 1).Kind = TK.Num Then i += 2
        Dim paren = i < t.Count AndAlso t(i).IsOp("(")
        If paren Then i += 1
        While i < t.Count AndAlso t(i).Kind = TK.Var
            Dim pp As New ProcParam With {.Name = t(i).Text}
            i += 1
            If t(i).Isw("AS") Then i += 1
            pp.Type = t(i).Text
            i += 1
            If i < t.Count AndAlso t(i).IsOp("(") Then
                Dim c = Close(t, i)
                pp.Type &= Render(t.GetRange(i, c - i + 1)).Replace(" ", "")
                i = c + 1
            End If
            If i < t.Count AndAlso t(i).IsOp("=") Then
                i += 1
                Dim st = i
                If t(i).IsOp("-") Then i += 1
                i += 1
                pp.DefaultToks = t.GetRange(st, i - st)
            End If
            While i < t.Count AndAlso t(i).Isw("OUTPUT", "OUT", "READONLY")
                If Not t(i).Isw("READONLY") Then pp.IsOutput = True
                i += 1
            End While
            pd.Params.Add(pp)
            If i < t.Count AndAlso t(i).IsOp(",") Then i += 1
        End While
        If paren AndAlso i < t.Count AndAlso t(i).IsOp(")") Then i += 1
        If i < t.Count AndAlso t(i).Isw("WITH") Then
            While i < t.Count AndAlso Not t(i).Isw("AS") : i += 1 : End While
        End If
        If i >= t.Count OrElse Not t(i).Isw("AS") Then Throw New TsqlException(156, "Incorrect syntax near the keyword 'PROCEDURE'.")
        pd.Body = If(i + 1 < t.Count, source.Substring(t(i + 1).Pos), "")
        Return pd
    End Function
End Class

