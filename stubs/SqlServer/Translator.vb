' Part of the SQL Server stand-in (see Program.vb): splits T-SQL into tokens and rewrites the T-SQL
' forms into SQLite's dialect (names, functions, TOP, string +, alias = expr, FOR XML PATH, dates).
Imports System.Globalization


Public Enum TK
    Word
    QId
    Str
    Num
    Var
    SysVar
    Op
    Blob
End Enum

Public Class Tok
    Public Kind As TK
    Public Text As String
    Public Pos As Integer
    Public EndPos As Integer

    Public Sub New(k As TK, t As String, Optional p As Integer = -1, Optional e As Integer = -1)
        Kind = k : Text = t : Pos = p : EndPos = e
    End Sub

    Public ReadOnly Property U As String
        Get
            Return If(Kind = TK.Word OrElse Kind = TK.Op, Text.ToUpperInvariant(), "")
        End Get
    End Property

    Public Function Isw(ParamArray words As String()) As Boolean
        If Kind <> TK.Word Then Return False
        Dim u = Text.ToUpperInvariant()
        For Each w In words
            If u = w Then Return True
        Next
        Return False
    End Function

    Public Function IsOp(o As String) As Boolean
        Return Kind = TK.Op AndAlso Text = o
    End Function

    Public ReadOnly Property IsName As Boolean
        Get
            Return Kind = TK.Word OrElse Kind = TK.QId
        End Get
    End Property

    ''' <summary>The name a Word or QId stands for.</summary>
    Public ReadOnly Property Name As String
        Get
            Return Text
        End Get
    End Property

    Public Function Render() As String
        Select Case Kind
            Case TK.QId : Return """" & Text.Replace("""", """""") & """"
            Case TK.Word : Return If(Text.StartsWith("#"), """" & Text & """", Text)
            Case TK.Str : Return "'" & Text.Replace("'", "''") & "'"
            Case TK.Blob : Return "X'" & Text & "'"
            Case Else : Return Text
        End Select
    End Function

    Public Overrides Function ToString() As String
        Return Render()
    End Function
End Class

Public Module Translator

    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    ''' <summary>Words that end an expression or a select list item; never operands.</summary>
    Public ReadOnly Keywords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "FROM", "WHERE", "GROUP", "ORDER", "BY", "HAVING", "UNION", "ALL", "EXCEPT", "INTERSECT", "AND", "OR", "NOT",
        "IS", "NULL", "IN", "LIKE", "BETWEEN", "EXISTS", "CASE", "WHEN", "THEN", "ELSE", "END", "AS", "ON", "JOIN", "INNER",
        "LEFT", "RIGHT", "OUTER", "FULL", "CROSS", "INTO", "VALUES", "SET", "INSERT", "UPDATE", "DELETE", "CREATE", "ALTER",
        "DROP", "TABLE", "VIEW", "DISTINCT", "TOP", "FOR", "WITH", "DECLARE", "IF", "BEGIN", "WHILE", "RETURN", "EXEC",
        "EXECUTE", "PRINT", "USE", "LIMIT", "ASC", "DESC", "PIVOT", "UNPIVOT", "OPTION", "COLLATE", "ESCAPE"}

    ' ---------------------------------------------------------------- tokens

    Public Function Tokenize(sql As String) As List(Of Tok)
        Dim r As New List(Of Tok)
        Dim i = 0, n = sql.Length
        While i < n
            Dim c = sql(i)
            If Char.IsWhiteSpace(c) Then i += 1 : Continue While
            Dim st = i
            If c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                While i < n AndAlso sql(i) <> vbLf : i += 1 : End While
                Continue While
            End If
            ' An unclosed block comment ends silently at the end of the text, where SQL Server
            ' raises error 113 for a missing end comment mark.
            If c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                Dim depth = 0
                Do
                    If i + 1 < n AndAlso sql(i) = "/"c AndAlso sql(i + 1) = "*"c Then
                        depth += 1 : i += 2
                    ElseIf i + 1 < n AndAlso sql(i) = "*"c AndAlso sql(i + 1) = "/"c Then
                        depth -= 1 : i += 2
                    Else
                        i += 1
                    End If
                Loop While depth > 0 AndAlso i < n
                Continue While
            End If
            ' The N prefix is dropped, so N'...' and '...' become the same string token, while SQL
            ' Server gives the first an nvarchar type and the second a varchar type.
            If (c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c Then i += 1 : c = "'"c
            If c = "'"c Then
                Dim sb As New StringBuilder()
                i += 1
                While i < n
                    If sql(i) = "'"c Then
                        If i + 1 < n AndAlso sql(i + 1) = "'"c Then sb.Append("'"c) : i += 2 : Continue While
                        Exit While
                    End If
                    sb.Append(sql(i)) : i += 1
                End While
                If i >= n Then Throw New TsqlException(105, "Unclosed quotation mark after the character string '" & sb.ToString() & "'.")
                i += 1
                r.Add(New Tok(TK.Str, sb.ToString(), st, i)) : Continue While
            End If
            ' Double-quoted text is always read as an identifier, as SQL Server does only with
            ' QUOTED_IDENTIFIER ON; with it OFF, SQL Server reads double quotes as string
            ' delimiters.
            If c = "["c OrElse c = """"c Then
                Dim close = If(c = "["c, "]"c, """"c)
                Dim sb As New StringBuilder()
                i += 1
                While i < n
                    If sql(i) = close Then
                        If i + 1 < n AndAlso sql(i + 1) = close Then sb.Append(close) : i += 2 : Continue While
                        Exit While
                    End If
                    sb.Append(sql(i)) : i += 1
                End While
                If i >= n Then Throw New TsqlException(105, "Unclosed quotation mark after the character string '" & sb.ToString() & "'.")
                i += 1
                r.Add(New Tok(TK.QId, sb.ToString(), st, i)) : Continue While
            End If
            If c = "0"c AndAlso i + 1 < n AndAlso (sql(i + 1) = "x"c OrElse sql(i + 1) = "X"c) Then
                i += 2
                While i < n AndAlso Uri.IsHexDigit(sql(i)) : i += 1 : End While
                Dim hx = sql.Substring(st + 2, i - st - 2)
                If hx.Length Mod 2 = 1 Then hx = "0" & hx
                r.Add(New Tok(TK.Blob, hx, st, i)) : Continue While
            End If
            If Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1)) AndAlso Not (r.Count > 0 AndAlso (r(r.Count - 1).IsName))) Then
                While i < n AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c) : i += 1 : End While
                If i < n AndAlso (sql(i) = "e"c OrElse sql(i) = "E"c) AndAlso i + 1 < n AndAlso (Char.IsDigit(sql(i + 1)) OrElse ((sql(i + 1) = "-"c OrElse sql(i + 1) = "+"c) AndAlso i + 2 < n AndAlso Char.IsDigit(sql(i + 2)))) Then
                    i += 2
                    While i < n AndAlso Char.IsDigit(sql(i)) : i += 1 : End While
                End If
                r.Add(New Tok(TK.Num, sql.Substring(st, i - st), st, i)) : Continue While
            End If
            If c = "@"c OrElse c = "#"c OrElse Char.IsLetter(c) OrElse c = "_"c Then
                Dim kind = TK.Word
                If c = "@"c Then
                    kind = TK.Var : i += 1
                    If i < n AndAlso sql(i) = "@"c Then kind = TK.SysVar : i += 1
                Else
                    i += 1
                End If
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c OrElse sql(i) = "#"c OrElse sql(i) = "@"c OrElse sql(i) = "$"c) : i += 1 : End While
                r.Add(New Tok(kind, sql.Substring(st, i - st), st, i)) : Continue While
            End If
            Dim two = If(i + 1 < n, sql.Substring(i, 2), "")
            If two = "<=" OrElse two = ">=" OrElse two = "<>" OrElse two = "!=" OrElse two = "!<" OrElse two = "!>" OrElse two = "||" OrElse
               two = "+=" OrElse two = "-=" OrElse two = "*=" OrElse two = "/=" OrElse two = "::" Then
                Dim o = two
                If o = "!<" Then o = ">="
                If o = "!>" Then o = "<="
                r.Add(New Tok(TK.Op, o, st, i + 2)) : i += 2 : Continue While
            End If
            r.Add(New Tok(TK.Op, c.ToString(), st, i + 1)) : i += 1
        End While
        Return r
    End Function

    Public Function Render(l As IEnumerable(Of Tok)) As String
        Return String.Join(" ", l.Select(Function(t) t.Render()))
    End Function

    ''' <summary>Index of the ")" matching the "(" at i.</summary>
    Public Function Close(l As List(Of Tok), i As Integer) As Integer
        Dim d = 0
        For j = i To l.Count - 1
            If l(j).IsOp("(") Then d += 1
            If l(j).IsOp(")") Then
                d -= 1
                If d = 0 Then Return j
            End If
        Next
        Throw New TsqlException(102, "Incorrect syntax near '('.")
    End Function

    ''' <summary>Splits l(a..b-1) at commas of depth 0.</summary>
    Public Function SplitCommas(l As List(Of Tok), a As Integer, b As Integer) As List(Of List(Of Tok))
        Dim r As New List(Of List(Of Tok)) From {New List(Of Tok)}
        Dim d = 0
        For j = a To b - 1
            Dim t = l(j)
            If t.IsOp("(") Then d += 1
            If t.IsOp(")") Then d -= 1
            If d = 0 AndAlso t.IsOp(",") Then r.Add(New List(Of Tok)) : Continue For
            r(r.Count - 1).Add(t)
        Next
        Return r
    End Function

    Private Function W(s As String) As Tok
        Return New Tok(TK.Word, s)
    End Function

    Private Function O(s As String) As Tok
        Return New Tok(TK.Op, s)
    End Function

    Private Function S(v As String) As Tok
        Return New Tok(TK.Str, v)
    End Function

    ' ---------------------------------------------------------------- expression passes

    ''' <summary>All token-level rewrites that apply to any statement or expression.</summary>
    Public Function TranslateTokens(src As List(Of Tok)) As List(Of Tok)
        Dim l = New List(Of Tok)(src)
        PassNames(l)
        PassForXml(l)
        PassFunctions(l)
        PassPlus(l)
        PassSelectAlias(l)
        PassTop(l)
        PassDates(l)
        Return l
    End Function

    Private ReadOnly Hints As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "NOLOCK", "READUNCOMMITTED", "ROWLOCK", "UPDLOCK", "HOLDLOCK", "TABLOCK", "TABLOCKX", "NOWAIT", "READPAST", "XLOCK", "PAGLOCK", "READCOMMITTED", "SERIALIZABLE", "REPEATABLEREAD", "INDEX", "FORCESEEK"}

    Private Sub PassNames(l As List(Of Tok))
        Dim i = 0
        While i < l.Count
            Dim t = l(i)
            Dim nx = If(i + 1 < l.Count, l(i + 1), Nothing)
            ' Database and dbo qualifiers are simply removed, so db.dbo.t, otherdb..t and t all
            ' name the same table here, whereas SQL Server resolves them in the named database or
            ' schema.
            If t.IsName AndAlso nx IsNot Nothing AndAlso nx.IsOp(".") AndAlso Not (i > 0 AndAlso l(i - 1).IsOp(".")) Then
                ' db..name
                If i + 2 < l.Count AndAlso l(i + 2).IsOp(".") Then l.RemoveRange(i, 3) : Continue While
                ' db.dbo.name
                If i + 3 < l.Count AndAlso l(i + 2).IsName AndAlso l(i + 2).Text.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso l(i + 3).IsOp(".") Then
                    l.RemoveRange(i, 4) : Continue While
                End If
                If t.Text.Equals("dbo", StringComparison.OrdinalIgnoreCase) Then l.RemoveRange(i, 2) : Continue While
                If i + 2 < l.Count AndAlso l(i + 2).IsName AndAlso (t.Text.Equals("sys", StringComparison.OrdinalIgnoreCase) OrElse t.Text.Equals("information_schema", StringComparison.OrdinalIgnoreCase)) Then
                    l(i) = W(t.Text.ToLowerInvariant() & "_" & l(i + 2).Text.ToLowerInvariant())
                    l.RemoveRange(i + 1, 2)
                    Continue While
                End If
            End If
            If t.IsName AndAlso Not (i > 0 AndAlso l(i - 1).IsOp(".")) Then
                Select Case t.Text.ToUpperInvariant()
                    Case "SYSDATABASES" : l(i) = W("sys_databases")
                    Case "SYSOBJECTS" : l(i) = W("sys_sysobjects")
                    Case "SYSCOLUMNS" : l(i) = W("sys_syscolumns")
                End Select
            End If
            ' table hints: WITH (NOLOCK) and (NOLOCK)
            If t.Isw("WITH") AndAlso nx IsNot Nothing AndAlso nx.IsOp("(") AndAlso i + 2 < l.Count AndAlso Hints.Contains(l(i + 2).Text) Then
                ' Table hints are discarded, so NOLOCK, UPDLOCK, INDEX(...) and the rest change
                ' neither locking nor plan here, unlike SQL Server, which honors them.
                l.RemoveRange(i, Close(l, i + 1) - i + 1) : Continue While
            End If
            If t.IsOp("(") AndAlso nx IsNot Nothing AndAlso nx.Kind = TK.Word AndAlso Hints.Contains(nx.Text) AndAlso i > 0 AndAlso l(i - 1).IsName AndAlso Not Keywords.Contains(l(i - 1).Text) Then
                Dim c = Close(l, i)
                If c = i + 2 Then l.RemoveRange(i, 3) : Continue While
            End If
            i += 1
        End While
    End Sub

    ''' <summary>(SELECT expr FROM ... FOR XML PATH('')) becomes a group_concat over the same rows.</summary>
    Private Sub PassForXml(l As List(Of Tok))
        For i = l.Count - 1 To 0 Step -1
            ' Only FOR XML is checked, and every token from FOR to the closing parenthesis is
            ' dropped. PATH('row'), TYPE and ROOT are therefore ignored, and characters such as &
            ' are not escaped to &amp;. SQL Server wraps each row in the named element and escapes
            ' XML characters.
            If Not (l(i).Isw("FOR") AndAlso i + 1 < l.Count AndAlso l(i + 1).Isw("XML")) Then Continue For
            ' find the enclosing "(" SELECT
            Dim d = 0, st = -1
            For j = i - 1 To 0 Step -1
                If l(j).IsOp(")") Then d += 1
                If l(j).IsOp("(") Then
                    If d = 0 Then st = j : Exit For
                    d -= 1
                End If
            Next
            If st < 0 OrElse Not l(st + 1).Isw("SELECT") Then Continue For
            Dim en = Close(l, st)
            Dim sel = st + 1
            Dim listStart = sel + 1
            If l(listStart).Isw("TOP") Then listStart += If(l(listStart + 1).IsOp("("), Close(l, listStart + 1) - listStart + 1, 2)
            Dim fromAt = -1
            d = 0
            For j = listStart To i - 1
                If l(j).IsOp("(") Then d += 1
                If l(j).IsOp(")") Then d -= 1
                If d = 0 AndAlso l(j).Isw("FROM") Then fromAt = j : Exit For
            Next
            Dim expr = l.GetRange(listStart, If(fromAt < 0, i, fromAt) - listStart)
            If expr.Count > 2 AndAlso expr(expr.Count - 2).Isw("AS") Then expr.RemoveRange(expr.Count - 2, 2)
            Dim inner As New List(Of Tok)
            inner.AddRange(l.GetRange(sel, listStart - sel))
            inner.AddRange(expr)
            inner.Add(W("AS")) : inner.Add(W("__x"))
            If fromAt >= 0 Then inner.AddRange(l.GetRange(fromAt, i - fromAt))
            Dim repl As New List(Of Tok) From {O("("), W("SELECT"), W("group_concat"), O("("), W("__x"), O(","), S(""), O(")"), W("FROM"), O("(")}
            repl.AddRange(inner)
            repl.Add(O(")")) : repl.Add(O(")"))
            l.RemoveRange(st, en - st + 1)
            l.InsertRange(st, repl)
        Next
    End Sub

    ''' <summary>
    ''' ISNULL becomes IFNULL, so the result no longer takes the first argument's type and length as
    ''' in SQL Server. SUBSTRING becomes substr, which counts a negative start from the right end.
    ''' SQL Server instead counts positions before the first character and rejects a negative
    ''' length.
    ''' </summary>
    Private ReadOnly Renames As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"ISNULL", "IFNULL"}, {"LEN", "tsql_len"}, {"DATALENGTH", "tsql_datalength"}, {"LEFT", "tsql_left"}, {"RIGHT", "tsql_right"},
        {"SUBSTRING", "substr"}, {"CHARINDEX", "tsql_charindex"}, {"YEAR", "tsql_year"}, {"MONTH", "tsql_month"}, {"DAY", "tsql_day"},
        {"ISNUMERIC", "tsql_isnumeric"}, {"ISDATE", "tsql_isdate"}, {"STR", "tsql_str"}, {"SPACE", "tsql_space"},
        {"REPLICATE", "tsql_replicate"}, {"STUFF", "tsql_stuff"}, {"REVERSE", "tsql_reverse"}, {"CEILING", "tsql_ceiling"},
        {"FLOOR", "tsql_floor"}, {"POWER", "tsql_power"}, {"SQUARE", "tsql_square"}, {"ROUND", "tsql_round"}, {"FORMAT", "tsql_format"},
        {"NEWID", "tsql_newid"}, {"EOMONTH", "tsql_eomonth"}, {"GETDATE", "tsql_getdate"}, {"SYSDATETIME", "tsql_getdate"},
        {"GETUTCDATE", "tsql_getutcdate"}, {"SYSUTCDATETIME", "tsql_getutcdate"}, {"ASCII", "unicode"}, {"NCHAR", "char"},
        {"COUNT_BIG", "count"}, {"STRING_AGG", "group_concat"}, {"DATEADD", "tsql_dateadd"}, {"DATEDIFF", "tsql_datediff"},
        {"DATEPART", "tsql_datepart"}, {"DATENAME", "tsql_datename"}}

    ''' <summary>Functions whose result is text, for the string + rewrite.</summary>
    Private ReadOnly TextFuncs As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "tsql_left", "tsql_right", "substr", "ltrim", "rtrim", "trim", "upper", "lower", "replace", "tsql_str", "tsql_space",
        "tsql_replicate", "tsql_stuff", "tsql_reverse", "char", "tsql_format", "tsql_datename", "concat", "tsql_newid", "group_concat"}

    Private Sub PassFunctions(l As List(Of Tok))
        Dim i = 0
        While i < l.Count
            Dim t = l(i)
            If t.Kind = TK.Word AndAlso t.Isw("CURRENT_TIMESTAMP") Then
                l(i) = W("tsql_getdate") : l.InsertRange(i + 1, {O("("), O(")")})
            ElseIf t.Kind = TK.Word AndAlso i + 1 < l.Count AndAlso l(i + 1).IsOp("(") AndAlso Not (i > 0 AndAlso l(i - 1).IsOp(".")) Then
                Dim u = t.Text.ToUpperInvariant()
                If (u = "LEFT" OrElse u = "RIGHT") AndAlso i > 0 AndAlso l(i - 1).Isw("NATURAL") Then i += 1 : Continue While
                Dim nm As String = Nothing
                If Renames.TryGetValue(u, nm) Then l(i) = W(nm)
                Select Case u
                    Case "DATEADD", "DATEDIFF", "DATEPART", "DATENAME"
                        If i + 2 < l.Count AndAlso l(i + 2).IsName Then l(i + 2) = S(l(i + 2).Text)
                    Case "CONVERT", "TRY_CONVERT"
                        Dim c = Close(l, i + 1)
                        Dim parts = SplitCommas(l, i + 2, c)
                        If parts.Count >= 2 Then
                            Dim repl As New List(Of Tok) From {W("tsql_convert"), O("("), S(Render(parts(0)).Replace(" ", "")), O(",")}
                            repl.AddRange(parts(1))
                            If parts.Count > 2 Then repl.Add(O(",")) : repl.AddRange(parts(2))
                            repl.Add(O(")"))
                            l.RemoveRange(i, c - i + 1) : l.InsertRange(i, repl)
                        End If
                    Case "CAST", "TRY_CAST"
                        Dim c = Close(l, i + 1)
                        Dim d = 0, asAt = -1
                        For j = i + 2 To c - 1
                            If l(j).IsOp("(") Then d += 1
                            If l(j).IsOp(")") Then d -= 1
                            If d = 0 AndAlso l(j).Isw("AS") Then asAt = j
                        Next
                        If asAt > 0 Then
                            Dim repl As New List(Of Tok) From {W("tsql_convert"), O("("), S(Render(l.GetRange(asAt + 1, c - asAt - 1)).Replace(" ", "")), O(",")}
                            repl.AddRange(l.GetRange(i + 2, asAt - i - 2))
                            repl.Add(O(")"))
                            l.RemoveRange(i, c - i + 1) : l.InsertRange(i, repl)
                        End If
                End Select
            End If
            i += 1
        End While
    End Sub

    Private Function IsStringTyped(l As List(Of Tok), a As Integer, b As Integer) As Boolean
        ' atom l(a..b)
        If a = b Then Return l(a).Kind = TK.Str
        If l(a).Kind = TK.Word AndAlso l(a + 1).IsOp("(") Then
            If TextFuncs.Contains(l(a).Text) Then Return True
            If l(a).Text.Equals("tsql_convert", StringComparison.OrdinalIgnoreCase) AndAlso l(a + 2).Kind = TK.Str Then
                Dim ty = l(a + 2).Text.ToLowerInvariant()
                Return ty.Contains("char") OrElse ty.Contains("text") OrElse ty = "sysname"
            End If
            If l(a).Isw("IFNULL", "COALESCE") Then
                For j = a + 2 To b - 1
                    If l(j).Kind = TK.Str Then Return True
                Next
            End If
        End If
        If l(a).IsOp("(") Then
            For j = a + 1 To b - 1
                If l(j).IsOp("||") Then Return True
            Next
        End If
        Return False
    End Function

    ''' <summary>Ends (inclusive) of the operand that starts at i, or -1.</summary>
    Private Function AtomEnd(l As List(Of Tok), i As Integer) As Integer
        If i >= l.Count Then Return -1
        Dim t = l(i)
        Select Case t.Kind
            Case TK.Str, TK.Num, TK.Var, TK.SysVar, TK.Blob : Return i
            Case TK.Op
                If t.IsOp("(") Then Return Close(l, i)
                If (t.IsOp("-") OrElse t.IsOp("+")) Then Return AtomEnd(l, i + 1)
                Return -1
            Case Else
                If t.Kind = TK.Word AndAlso Keywords.Contains(t.Text) Then
                    If t.Isw("CASE") Then
                        Dim d = 0
                        For j = i To l.Count - 1
                            If l(j).Isw("CASE") Then d += 1
                            If l(j).Isw("END") Then
                                d -= 1
                                If d = 0 Then Return j
                            End If
                        Next
                    End If
                    If t.Isw("NULL") Then Return i
                    Return -1
                End If
                Dim j2 = i
                While j2 + 2 < l.Count AndAlso l(j2 + 1).IsOp(".") AndAlso (l(j2 + 2).IsName OrElse l(j2 + 2).IsOp("*"))
                    j2 += 2
                End While
                If j2 + 1 < l.Count AndAlso l(j2 + 1).IsOp("(") AndAlso j2 = i Then Return Close(l, j2 + 1)
                Return j2
        End Select
    End Function

    ''' <summary>A chain a + b + c where any operand is text becomes a || b || c.</summary>
    Private Sub PassPlus(l As List(Of Tok))
        Dim i = 0
        While i < l.Count
            Dim e = AtomEnd(l, i)
            If e < 0 OrElse e + 1 >= l.Count OrElse Not l(e + 1).IsOp("+") OrElse (i > 0 AndAlso (l(i - 1).IsOp("+") OrElse l(i - 1).IsOp("||") OrElse l(i - 1).IsOp("-") OrElse l(i - 1).IsOp("*") OrElse l(i - 1).IsOp("/"))) Then
                i += 1 : Continue While
            End If
            Dim atoms As New List(Of Integer()) From {New Integer() {i, e}}
            Dim pluses As New List(Of Integer)
            Dim k = e
            While k + 1 < l.Count AndAlso l(k + 1).IsOp("+")
                Dim e2 = AtomEnd(l, k + 2)
                If e2 < 0 Then Exit While
                pluses.Add(k + 1)
                atoms.Add(New Integer() {k + 2, e2})
                k = e2
            End While
            If k + 1 < l.Count AndAlso (l(k + 1).IsOp("*") OrElse l(k + 1).IsOp("/") OrElse l(k + 1).IsOp("%")) Then i += 1 : Continue While
            ' Only operands recognized as text trigger ||, so a chain of plain text columns stays
            ' +, which SQLite evaluates numerically. A literal such as 'a' + 1 becomes 'a' || 1,
            ' giving 'a1', where SQL Server fails converting 'a' to int.
            If atoms.Any(Function(a) IsStringTyped(l, a(0), a(1))) Then
                For Each p In pluses : l(p) = O("||") : Next
            End If
            i += 1
        End While
    End Sub

    Private ReadOnly ListEnd As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "FROM", "INTO", "WHERE", "GROUP", "HAVING", "ORDER", "UNION", "EXCEPT", "INTERSECT", "FOR", "OPTION", "LIMIT"}

    ''' <summary>Select-list items l(a..b-1) of the SELECT at index sel, split at depth-0 commas.</summary>
    Public Function SelectItems(l As List(Of Tok), sel As Integer, ByRef listEndAt As Integer) As List(Of Integer())
        Dim a = sel + 1
        If a < l.Count AndAlso l(a).Isw("DISTINCT", "ALL") Then a += 1
        If a < l.Count AndAlso l(a).Isw("TOP") Then
            a += If(a + 1 < l.Count AndAlso l(a + 1).IsOp("("), Close(l, a + 1) - a + 1, 2)
            If a < l.Count AndAlso l(a).Isw("PERCENT") Then a += 1
            If a + 1 < l.Count AndAlso l(a).Isw("WITH") AndAlso l(a + 1).Isw("TIES") Then a += 2
        End If
        Dim r As New List(Of Integer())
        Dim d = 0, st = a, j = a, cased = 0
        While j < l.Count
            Dim t = l(j)
            If t.IsOp("(") Then d += 1
            If t.IsOp(")") Then
                If d = 0 Then Exit While
                d -= 1
            End If
            If t.Isw("CASE") Then cased += 1
            If t.Isw("END") AndAlso cased > 0 Then cased -= 1
            If d = 0 AndAlso cased = 0 Then
                If t.IsOp(";") OrElse (t.Kind = TK.Word AndAlso ListEnd.Contains(t.Text)) Then Exit While
                If t.IsOp(",") Then r.Add(New Integer() {st, j}) : st = j + 1
            End If
            j += 1
        End While
        r.Add(New Integer() {st, j})
        listEndAt = j
        Return r
    End Function

    ''' <summary>SELECT name = expr becomes SELECT expr AS name.</summary>
    Private Sub PassSelectAlias(l As List(Of Tok))
        For i = l.Count - 1 To 0 Step -1
            If Not l(i).Isw("SELECT") Then Continue For
            Dim le = 0
            Dim items = SelectItems(l, i, le)
            For k = items.Count - 1 To 0 Step -1
                Dim a = items(k)(0), b = items(k)(1)
                If b - a >= 3 AndAlso (l(a).IsName OrElse l(a).Kind = TK.Str) AndAlso l(a + 1).IsOp("=") Then
                    Dim nm = New Tok(TK.QId, l(a).Text)
                    l.InsertRange(b, {W("AS"), nm})
                    l.RemoveRange(a, 2)
                End If
            Next
        Next
    End Sub

    ''' <summary>SELECT TOP n ... becomes SELECT ... LIMIT n (TOP 100 PERCENT is dropped).</summary>
    Private Sub PassTop(l As List(Of Tok))
        For i = l.Count - 1 To 0 Step -1
            If Not l(i).Isw("SELECT") Then Continue For
            Dim a = i + 1
            If a < l.Count AndAlso l(a).Isw("DISTINCT", "ALL") Then a += 1
            If a >= l.Count OrElse Not l(a).Isw("TOP") Then Continue For
            Dim nTok As List(Of Tok)
            Dim e As Integer
            If l(a + 1).IsOp("(") Then
                e = Close(l, a + 1)
                nTok = l.GetRange(a + 1, e - a)
            Else
                e = a + 1
                nTok = New List(Of Tok) From {l(a + 1)}
            End If
            ' TOP n PERCENT is removed and no LIMIT is added, so all rows are returned. SQL Server
            ' returns that percentage of the rows instead.
            Dim percent = e + 1 < l.Count AndAlso l(e + 1).Isw("PERCENT")
            If percent Then e += 1
            ' WITH TIES is dropped, so rows tied with the last one on the ORDER BY keys are cut
            ' off at n, which SQL Server would include.
            If e + 2 < l.Count AndAlso l(e + 1).Isw("WITH") AndAlso l(e + 2).Isw("TIES") Then e += 2
            l.RemoveRange(a, e - a + 1)
            If percent Then Continue For
            ' end of this select: the closing paren of its level, a ";" or the end
            Dim d = 0, j = a
            While j < l.Count
                If l(j).IsOp("(") Then d += 1
                If l(j).IsOp(")") Then
                    If d = 0 Then Exit While
                    d -= 1
                End If
                If d = 0 AndAlso l(j).IsOp(";") Then Exit While
                j += 1
            End While
            ' LIMIT goes at the end of the statement or parenthesis level, past any UNION, so it
            ' caps the whole compound result. In SQL Server, TOP limits only the SELECT it belongs
            ' to.
            Dim ins As New List(Of Tok) From {W("LIMIT")}
            ins.AddRange(nTok)
            l.InsertRange(j, ins)
        Next
    End Sub

    Private Sub PassDates(l As List(Of Tok))
        For i = 0 To l.Count - 1
            If l(i).Kind = TK.Str Then
                Dim n = NormalizeLiteral(l(i).Text)
                If n IsNot Nothing AndAlso n <> l(i).Text Then l(i) = S(n)
            End If
        Next
    End Sub

    ' ---------------------------------------------------------------- column definitions

    Public Enum TypeClass
        Int
        BigInt
        Bit
        Float
        Dec
        DateT
        Text
        Bin
        Unknown
    End Enum

    Public Function ClassOf(decl As String) As TypeClass
        If String.IsNullOrEmpty(decl) Then Return TypeClass.Unknown
        Dim u = decl.ToUpperInvariant()
        If u.StartsWith("BIGINT") Then Return TypeClass.BigInt
        If u.Contains("INT") Then Return TypeClass.Int
        If u.StartsWith("BIT") OrElse u.StartsWith("BOOL") OrElse u = "YESNO" Then Return TypeClass.Bit
        If u.StartsWith("TIME") AndAlso Not u.StartsWith("TIMESTAMP") Then Return TypeClass.Text
        If u.Contains("DATE") Then Return TypeClass.DateT
        If u.StartsWith("DEC") OrElse u.StartsWith("NUMERIC") OrElse u.Contains("MONEY") OrElse u = "NUMBER" OrElse u.StartsWith("NUMBER(") Then Return TypeClass.Dec
        If u.StartsWith("FLOAT") OrElse u.StartsWith("REAL") OrElse u.StartsWith("DOUBLE") OrElse u = "SINGLE" Then Return TypeClass.Float
        If u.Contains("CHAR") OrElse u.Contains("TEXT") OrElse u.Contains("CLOB") OrElse u = "XML" OrElse u = "SYSNAME" OrElse u = "UNIQUEIDENTIFIER" OrElse u = "MEMO" Then Return TypeClass.Text
        If u.Contains("BINARY") OrElse u.Contains("IMAGE") OrElse u.Contains("BLOB") OrElse u = "TIMESTAMP" OrElse u = "ROWVERSION" Then Return TypeClass.Bin
        Return TypeClass.Unknown
    End Function

    ''' <summary>(precision, scale) of a decimal declaration; money is (19,4), bare numeric is (18,0).</summary>
    Public Function DecOf(decl As String) As Integer()
        Dim u = decl.ToUpperInvariant()
        If u.Contains("SMALLMONEY") Then Return {10, 4}
        If u.Contains("MONEY") Then Return {19, 4}
        Dim p = u.IndexOf("("c)
        If p < 0 Then Return {18, 0}
        Dim parts = u.Substring(p + 1).TrimEnd(")"c, " "c).Split(","c)
        Dim pr = 18, sc = 0
        Integer.TryParse(parts(0).Trim(), pr)
        If parts.Length > 1 Then Integer.TryParse(parts(1).Trim(), sc)
        ' Out-of-range values are clamped silently, so decimal(50,60) becomes (38,38). SQL Server
        ' rejects a precision above 38 or a scale above the precision.
        Return {Math.Max(1, Math.Min(38, pr)), Math.Max(0, Math.Min(sc, 38))}
    End Function

    ''' <summary>One column definition: name, type, the rest (constraints). Identity and primary key are noted.</summary>
    Public Class ColDef
        Public Name As String
        Public TypeText As String = ""
        Public Rest As New List(Of Tok)
        Public Identity As Boolean
        Public PrimaryKey As Boolean
        Public HasCollate As Boolean
        Public DefaultToks As List(Of Tok)
        Public NotNull As Boolean
    End Class

    Public Function ParseColDef(c As List(Of Tok)) As ColDef
        Dim cd As New ColDef With {.Name = c(0).Text}
        Dim j = 1
        If j < c.Count AndAlso (c(j).IsName AndAlso Not c(j).Isw("CONSTRAINT", "PRIMARY", "NOT", "NULL", "DEFAULT", "IDENTITY", "UNIQUE", "REFERENCES", "CHECK", "COLLATE")) Then
            Dim ty As New StringBuilder(c(j).Text)
            j += 1
            While j < c.Count AndAlso c(j).Kind = TK.Word AndAlso c(j).Isw("VARYING", "PRECISION")
                ty.Append(" ").Append(c(j).Text) : j += 1
            End While
            If j < c.Count AndAlso c(j).IsOp("(") Then
                Dim e = Close(c, j)
                Dim args = Render(c.GetRange(j + 1, e - j - 1)).Replace(" ", "")
                If Not args.Equals("max", StringComparison.OrdinalIgnoreCase) Then ty.Append("(").Append(args.Replace(",", ", ")).Append(")")
                j = e + 1
            End If
            cd.TypeText = ty.ToString()
        ElseIf j < c.Count AndAlso c(j).Isw("AS") Then
            cd.TypeText = ""
        End If
        While j < c.Count
            Dim t = c(j)
            If t.Isw("IDENTITY") Then
                cd.Identity = True
                j += 1
                ' Seed and increment are skipped, so the column later numbers from 1 by 1 whatever
                ' IDENTITY(seed, step) said, unlike SQL Server.
                If j < c.Count AndAlso c(j).IsOp("(") Then j = Close(c, j) + 1
                Continue While
            End If
            If t.Isw("PRIMARY") AndAlso j + 1 < c.Count AndAlso c(j + 1).Isw("KEY") Then
                cd.PrimaryKey = True : j += 2
                If j < c.Count AndAlso c(j).Isw("CLUSTERED", "NONCLUSTERED") Then j += 1
                Continue While
            End If
            If t.Isw("CLUSTERED", "NONCLUSTERED", "ROWGUIDCOL", "SPARSE", "FILESTREAM") Then j += 1 : Continue While
            If t.Isw("NOT") AndAlso j + 1 < c.Count AndAlso c(j + 1).Isw("FOR") Then j += 3 : Continue While
            If t.Isw("NOT") AndAlso j + 1 < c.Count AndAlso c(j + 1).Isw("NULL") Then cd.NotNull = True
            If t.Isw("COLLATE") AndAlso j + 1 < c.Count Then
                cd.HasCollate = True
                cd.Rest.Add(W("COLLATE"))
                ' Any collation name containing _CS maps to BINARY and every other one to NOCASE.
                ' Accent, width and language ordering rules of SQL Server collations are lost, and
                ' SQLite NOCASE folds only ASCII letters.
                cd.Rest.Add(W(If(c(j + 1).Text.ToUpperInvariant().Contains("_CS"), "BINARY", "NOCASE")))
                j += 2 : Continue While
            End If
            If t.Isw("DEFAULT") Then
                Dim e = j + 1
                If e < c.Count AndAlso c(e).IsOp("(") Then
                    e = Close(c, e)
                ElseIf e < c.Count AndAlso (c(e).IsOp("-") OrElse c(e).IsOp("+")) Then
                    e += 1
                End If
                cd.DefaultToks = c.GetRange(j + 1, e - j)
                j = e + 1 : Continue While
            End If
            cd.Rest.Add(t)
            j += 1
        End While
        Return cd
    End Function

    ''' <summary>The SQLite text for a column (an identity column becomes the rowid key when identityAsPk).</summary>
    Public Function RenderColDef(cd As ColDef, identityAsPk As Boolean) As String
        Dim sb As New StringBuilder("""" & cd.Name.Replace("""", """""") & """")
        If cd.Identity AndAlso identityAsPk Then
            sb.Append(" INTEGER PRIMARY KEY AUTOINCREMENT")
        Else
            If cd.TypeText <> "" Then sb.Append(" ").Append(cd.TypeText)
            If cd.PrimaryKey Then sb.Append(" PRIMARY KEY")
        End If
        If cd.Rest.Count > 0 Then sb.Append(" ").Append(Render(cd.Rest))
        If cd.DefaultToks IsNot Nothing Then sb.Append(" DEFAULT ").Append(Render(cd.DefaultToks))
        If Not cd.HasCollate AndAlso ClassOf(cd.TypeText) = TypeClass.Text Then sb.Append(" COLLATE NOCASE")
        Return sb.ToString()
    End Function

    ''' <summary>A default that SQLite takes in ALTER TABLE ADD COLUMN: a constant, without parentheses.</summary>
    Public Function ConstantDefault(toks As List(Of Tok)) As List(Of Tok)
        Dim l = New List(Of Tok)(toks)
        While l.Count >= 2 AndAlso l(0).IsOp("(") AndAlso Close(l, 0) = l.Count - 1
            l = l.GetRange(1, l.Count - 2)
        End While
        If l.Count = 1 AndAlso (l(0).Kind = TK.Str OrElse l(0).Kind = TK.Num OrElse l(0).Isw("NULL") OrElse l(0).Kind = TK.Blob) Then Return l
        If l.Count = 2 AndAlso (l(0).IsOp("-") OrElse l(0).IsOp("+")) AndAlso l(1).Kind = TK.Num Then Return New List(Of Tok) From {New Tok(TK.Num, l(0).Text & l(1).Text)}
        Return Nothing
    End Function

End Module

''' <summary>An error with a SQL Server error number, sent to the client as an ERROR token.</summary>
Public Class TsqlException
    Inherits Exception
    Public ReadOnly Number As Integer
    Public ReadOnly Severity As Byte

    Public Sub New(number As Integer, message As String, Optional severity As Byte = 16)
        MyBase.New(message)
        Me.Number = number
        Me.Severity = severity
    End Sub
End Class

