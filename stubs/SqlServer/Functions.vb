' Part of the SQL Server stand-in (see Program.vb): the T-SQL built-in functions that SQLite lacks,
' registered on every SQLite connection under tsql_* names, and the date text format shared by all parts.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite


Public Module DateText
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly Months As String() = {"JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC"}
    Private Const TimePart As String = "(?:[ T]+(\d{1,2}):(\d{1,2})(?::(\d{1,2})(?:[.:](\d{1,7}))?)?\s*([AaPp][Mm])?)?"
    Private ReadOnly RxYmd As New Regex("^\s*(\d{4})[-/.](\d{1,2})[-/.](\d{1,2})" & TimePart & "\s*$", RegexOptions.Compiled)
    Private ReadOnly RxMdy As New Regex("^\s*(\d{1,2})[-/.](\d{1,2})[-/.](\d{4})" & TimePart & "\s*$", RegexOptions.Compiled)
    Private ReadOnly RxDMonY As New Regex("^\s*(\d{1,2})[- ]([A-Za-z]{3})[A-Za-z]*[- ,]+(\d{4})" & TimePart & "\s*$", RegexOptions.Compiled)
    Private ReadOnly RxMonDY As New Regex("^\s*([A-Za-z]{3})[A-Za-z]*\s+(\d{1,2}),?\s+(\d{4})" & TimePart & "\s*$", RegexOptions.Compiled)
    Private ReadOnly RxCompact As New Regex("^\s*(\d{4})(\d{2})(\d{2})(?:\s+(\d{1,2}):(\d{1,2})(?::(\d{1,2})(?:[.:](\d{1,7}))?)?)?\s*$", RegexOptions.Compiled)
    Private ReadOnly RxTime As New Regex("^\s*(\d{1,2}):(\d{1,2})(?::(\d{1,2})(?:[.:](\d{1,7}))?)?\s*([AaPp][Mm])?\s*$", RegexOptions.Compiled)

    ''' <summary>
    ''' The one text form every datetime is stored in: yyyy/MM/dd, with " HH:mm:ss" when the time is
    ''' not midnight and ".fff" when there are milliseconds. Compared as text these sort in time order,
    ''' and the program's own literals ('yyyy/MM/dd', 'yyyy/MM/dd HH:mm:ss') are already in this form.
    ''' </summary>
    Public Function Canon(d As DateTime) As String
        If d.TimeOfDay.Ticks = 0 Then Return d.ToString("yyyy/MM/dd", Inv)
        If d.Millisecond = 0 Then Return d.ToString("yyyy/MM/dd HH:mm:ss", Inv)
        Return d.ToString("yyyy/MM/dd HH:mm:ss.fff", Inv)
    End Function

    ''' <summary>Reads a date literal the way SQL Server (us_english, mdy) reads it.</summary>
    Public Function TryParseLiteral(s As String, ByRef d As DateTime) As Boolean
        Dim m = RxYmd.Match(s)
        If m.Success Then Return Build(m.Groups(1).Value, m.Groups(2).Value, m.Groups(3).Value, m, 4, d)
        m = RxMdy.Match(s)
        If m.Success Then Return Build(m.Groups(3).Value, m.Groups(1).Value, m.Groups(2).Value, m, 4, d)
        m = RxDMonY.Match(s)
        If m.Success Then Return Build(m.Groups(3).Value, MonthNo(m.Groups(2).Value), m.Groups(1).Value, m, 4, d)
        m = RxMonDY.Match(s)
        If m.Success Then Return Build(m.Groups(3).Value, MonthNo(m.Groups(1).Value), m.Groups(2).Value, m, 4, d)
        Return False
    End Function

    ''' <summary>Any value to a date: literals, yyyyMMdd, a bare time (on 1900-01-01), or a day number.</summary>
    Public Function TryToDate(v As Object, ByRef d As DateTime) As Boolean
        If v Is Nothing OrElse v Is DBNull.Value Then Return False
        If TypeOf v Is DateTime Then d = CDate(v) : Return True
        If TypeOf v Is Long OrElse TypeOf v Is Double OrElse TypeOf v Is Integer Then
            d = New DateTime(1900, 1, 1).AddDays(Convert.ToDouble(v)) : Return True
        End If
        Dim s = Convert.ToString(v, Inv)
        If TryParseLiteral(s, d) Then Return True
        Dim m = RxCompact.Match(s)
        If m.Success Then Return Build(m.Groups(1).Value, m.Groups(2).Value, m.Groups(3).Value, m, 4, d)
        m = RxTime.Match(s)
        If m.Success Then
            Dim g = m.Groups
            Return Build("1900", "1", "1", m, 1, d)
        End If
        Return False
    End Function

    Private Function MonthNo(s As String) As String
        Return CStr(Array.IndexOf(Months, s.Substring(0, 3).ToUpperInvariant()) + 1)
    End Function

    Private Function Build(y As String, mo As String, dd As String, m As Match, tg As Integer, ByRef d As DateTime) As Boolean
        Try
            Dim yy = CInt(y), mm = CInt(mo), da = CInt(dd)
            If mm < 1 OrElse mm > 12 OrElse da < 1 OrElse da > DateTime.DaysInMonth(yy, mm) Then Return False
            Dim h = 0, mi = 0, se = 0, ms = 0.0
            If m.Groups(tg).Success Then
                h = CInt(m.Groups(tg).Value) : mi = CInt(m.Groups(tg + 1).Value)
                If m.Groups(tg + 2).Success Then se = CInt(m.Groups(tg + 2).Value)
                ' A fraction after a colon is read here the same as one after a period, so
                ' '10:00:00:5' gives 500 ms, while SQL Server reads digits after a colon as
                ' milliseconds (5 ms).
                If m.Groups(tg + 3).Success Then ms = CDbl("0." & m.Groups(tg + 3).Value) * 1000
                If m.Groups(tg + 4).Success Then
                    Dim pm = m.Groups(tg + 4).Value.ToUpperInvariant() = "PM"
                    If h = 12 Then h = 0
                    If pm Then h += 12
                End If
                If h > 23 OrElse mi > 59 OrElse se > 59 Then Return False
            End If
            ' The time is rounded to the nearest millisecond, while SQL Server's datetime type
            ' rounds to steps of .000, .003 and .007 seconds.
            d = New DateTime(yy, mm, da, h, mi, se).AddMilliseconds(Math.Round(ms))
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>Canonical text for a string literal that reads as a date, else Nothing.</summary>
    Public Function NormalizeLiteral(s As String) As String
        Dim d As DateTime
        If s.Length >= 8 AndAlso s.Length <= 30 AndAlso Char.IsDigit(s(0)) OrElse s.Length >= 10 AndAlso s.Length <= 30 AndAlso Char.IsLetter(s(0)) Then
            If TryParseLiteral(s, d) Then Return Canon(d)
        End If
        Return Nothing
    End Function
End Module

''' <summary>T-SQL functions, registered on each SQLite connection.</summary>
Public Module TsqlFunctions
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    Private Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse v Is DBNull.Value
    End Function

    Public Function ToText(v As Object) As String
        If IsNull(v) Then Return Nothing
        If TypeOf v Is Double Then Return CDbl(v).ToString("R", Inv)
        If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(CType(v, Byte()))
        Return Convert.ToString(v, Inv)
    End Function

    Public Function ToNum(v As Object) As Double
        If IsNull(v) Then Return 0
        If TypeOf v Is Long OrElse TypeOf v Is Double OrElse TypeOf v Is Integer Then Return Convert.ToDouble(v)
        Dim r As Double
        If Double.TryParse(Convert.ToString(v, Inv).Trim(), NumberStyles.Float, Inv, r) Then Return r
        Throw New FormatException("Conversion failed when converting the value '" & Convert.ToString(v, Inv) & "' to data type numeric.")
    End Function

    Private Function Arg(a As Object(), i As Integer) As Object
        If a Is Nothing OrElse i >= a.Length Then Return Nothing
        Return a(i)
    End Function

    Private Function AnyNull(a As Object(), n As Integer) As Boolean
        For i = 0 To Math.Min(n, a.Length) - 1
            If IsNull(a(i)) Then Return True
        Next
        Return False
    End Function

    Private Sub Reg(c As SqliteConnection, name As String, f As Func(Of Object(), Object), Optional det As Boolean = True)
        c.CreateFunction(Of Object)(name, f, det)
    End Sub

    Public Sub Register(c As SqliteConnection)
        Reg(c, "tsql_getdate", Function(a) Canon(DateTime.Now), False)
        Reg(c, "tsql_getutcdate", Function(a) Canon(DateTime.UtcNow), False)
        Reg(c, "tsql_newid", Function(a) Guid.NewGuid().ToString().ToUpperInvariant(), False)
        Reg(c, "tsql_len", Function(a) If(IsNull(Arg(a, 0)), DBNull.Value, CObj(CLng(ToText(a(0)).TrimEnd(" "c).Length))))
        ' Every string counts two bytes per character and every other non-binary value counts
        ' eight. SQL Server gives one byte per character for varchar and the size of the actual
        ' type for numbers, such as 4 for int.
        Reg(c, "tsql_datalength", Function(a) If(IsNull(Arg(a, 0)), DBNull.Value, CObj(CLng(If(TypeOf a(0) Is Byte(), CType(a(0), Byte()).Length, If(TypeOf a(0) Is String, ToText(a(0)).Length * 2, 8))))))
        Reg(c, "tsql_left", Function(a)
                                If AnyNull(a, 2) Then Return DBNull.Value
                                Dim s = ToText(a(0)), n = CInt(ToNum(a(1)))
                                If n < 0 Then Throw New ArgumentException("Invalid length parameter passed to the left function.")
                                Return s.Substring(0, Math.Min(n, s.Length))
                            End Function)
        Reg(c, "tsql_right", Function(a)
                                 If AnyNull(a, 2) Then Return DBNull.Value
                                 Dim s = ToText(a(0)), n = CInt(ToNum(a(1)))
                                 If n < 0 Then Throw New ArgumentException("Invalid length parameter passed to the right function.")
                                 Return s.Substring(s.Length - Math.Min(n, s.Length))
                             End Function)
        Reg(c, "tsql_charindex", Function(a)
                                     If AnyNull(a, 2) Then Return DBNull.Value
                                     Dim st = If(a.Length > 2 AndAlso Not IsNull(a(2)), Math.Max(1, CInt(ToNum(a(2)))), 1)
                                     Dim s = ToText(a(1))
                                     If st > s.Length + 1 Then Return 0L
                                     Return CLng(s.IndexOf(ToText(a(0)), st - 1, StringComparison.OrdinalIgnoreCase) + 1)
                                 End Function)
        Reg(c, "tsql_dateadd", Function(a)
                                   Dim d As DateTime
                                   If AnyNull(a, 3) OrElse Not TryToDate(a(2), d) Then Return DBNull.Value
                                   Return Canon(DateAdd(ToText(a(0)), ToNum(a(1)), d))
                               End Function)
        Reg(c, "tsql_datediff", Function(a)
                                    Dim d1, d2 As DateTime
                                    If AnyNull(a, 3) OrElse Not TryToDate(a(1), d1) OrElse Not TryToDate(a(2), d2) Then Return DBNull.Value
                                    Return DateDiff(ToText(a(0)), d1, d2)
                                End Function)
        Reg(c, "tsql_datepart", Function(a)
                                    Dim d As DateTime
                                    If AnyNull(a, 2) OrElse Not TryToDate(a(1), d) Then Return DBNull.Value
                                    Return DatePart(ToText(a(0)), d)
                                End Function)
        Reg(c, "tsql_datename", Function(a)
                                    Dim d As DateTime
                                    If AnyNull(a, 2) OrElse Not TryToDate(a(1), d) Then Return DBNull.Value
                                    Select Case DatePartName(ToText(a(0)))
                                        Case "month" : Return d.ToString("MMMM", Inv)
                                        Case "weekday" : Return d.ToString("dddd", Inv)
                                        Case Else : Return CStr(DatePart(ToText(a(0)), d))
                                    End Select
                                End Function)
        Reg(c, "tsql_year", Function(a) DatePartOf(a, "year"))
        Reg(c, "tsql_month", Function(a) DatePartOf(a, "month"))
        Reg(c, "tsql_day", Function(a) DatePartOf(a, "day"))
        Reg(c, "tsql_eomonth", Function(a)
                                   Dim d As DateTime
                                   If AnyNull(a, 1) OrElse Not TryToDate(a(0), d) Then Return DBNull.Value
                                   d = New DateTime(d.Year, d.Month, 1).AddMonths(1 + If(a.Length > 1 AndAlso Not IsNull(a(1)), CInt(ToNum(a(1))), 0)).AddDays(-1)
                                   Return Canon(d)
                               End Function)
        Reg(c, "tsql_isdate", Function(a)
                                  Dim d As DateTime
                                  Return If(Not AnyNull(a, 1) AndAlso TryToDate(a(0), d), 1L, 0L)
                              End Function)
        Reg(c, "tsql_isnumeric", Function(a)
                                     If AnyNull(a, 1) Then Return 0L
                                     If TypeOf a(0) Is Long OrElse TypeOf a(0) Is Double Then Return 1L
                                     Dim r As Double
                                     ' Under the invariant culture the only currency sign accepted
                                     ' is ¤, so '$12' gives 0 here, while SQL Server's ISNUMERIC
                                     ' gives 1 for it.
                                     Return If(Double.TryParse(ToText(a(0)).Trim(), NumberStyles.Float Or NumberStyles.AllowThousands Or NumberStyles.AllowCurrencySymbol, Inv, r), 1L, 0L)
                                 End Function)
        Reg(c, "tsql_convert", Function(a) ConvertTo(ToText(a(0)), Arg(a, 1), If(a.Length > 2 AndAlso Not IsNull(a(2)), CInt(ToNum(a(2))), -1)))
        Reg(c, "tsql_str", Function(a)
                               If AnyNull(a, 1) Then Return DBNull.Value
                               Dim len = If(a.Length > 1, CInt(ToNum(a(1))), 10), dec = If(a.Length > 2, CInt(ToNum(a(2))), 0)
                               Dim s = Math.Round(ToNum(a(0)), dec, MidpointRounding.AwayFromZero).ToString("F" & dec, Inv)
                               Return If(s.Length > len, New String("*"c, len), s.PadLeft(len))
                           End Function)
        ' A negative count gives an empty string here, while SQL Server's SPACE returns NULL for
        ' it.
        Reg(c, "tsql_space", Function(a) If(AnyNull(a, 1), DBNull.Value, CObj(New String(" "c, Math.Max(0, CInt(ToNum(a(0))))))))
        Reg(c, "tsql_replicate", Function(a)
                                     If AnyNull(a, 2) Then Return DBNull.Value
                                     Dim sb As New StringBuilder()
                                     ' A negative count skips the loop and gives an empty string,
                                     ' while SQL Server's REPLICATE returns NULL for it.
                                     For i = 1 To CInt(ToNum(a(1))) : sb.Append(ToText(a(0))) : Next
                                     Return sb.ToString()
                                 End Function)
        Reg(c, "tsql_stuff", Function(a)
                                 If AnyNull(a, 3) Then Return DBNull.Value
                                 Dim s = ToText(a(0)), st = CInt(ToNum(a(1))), ln = CInt(ToNum(a(2)))
                                 If st < 1 OrElse st > s.Length OrElse ln < 0 Then Return DBNull.Value
                                 Return s.Substring(0, st - 1) & If(ToText(Arg(a, 3)), "") & s.Substring(Math.Min(s.Length, st - 1 + ln))
                             End Function)
        Reg(c, "tsql_reverse", Function(a) If(AnyNull(a, 1), DBNull.Value, CObj(StrReverse(ToText(a(0))))))
        Reg(c, "tsql_ceiling", Function(a) If(AnyNull(a, 1), DBNull.Value, NumOut(Math.Ceiling(ToNum(a(0))), a(0))))
        Reg(c, "tsql_floor", Function(a) If(AnyNull(a, 1), DBNull.Value, NumOut(Math.Floor(ToNum(a(0))), a(0))))
        ' A non-integral result comes back as a float even for an integer base, so POWER(2, -1)
        ' gives 0.5 here. SQL Server keeps the base's integer type and gives 0.
        Reg(c, "tsql_power", Function(a) If(AnyNull(a, 2), DBNull.Value, NumOut(Math.Pow(ToNum(a(0)), ToNum(a(1))), a(0))))
        Reg(c, "tsql_square", Function(a) If(AnyNull(a, 1), DBNull.Value, CObj(ToNum(a(0)) * ToNum(a(0)))))
        Reg(c, "tsql_round", Function(a)
                                 If AnyNull(a, 2) Then Return DBNull.Value
                                 Dim x = ToNum(a(0)), n = CInt(ToNum(a(1))), p = Math.Pow(10, n)
                                 Dim r = If(a.Length > 2 AndAlso Not IsNull(a(2)) AndAlso ToNum(a(2)) <> 0, Math.Truncate(x * p) / p, Math.Round(x * p, MidpointRounding.AwayFromZero) / p)
                                 Return NumOut(r, a(0))
                             End Function)
        Reg(c, "tsql_format", Function(a)
                                  If AnyNull(a, 2) Then Return DBNull.Value
                                  Dim d As DateTime, f = ToText(a(1))
                                  If TypeOf a(0) Is String AndAlso TryToDate(a(0), d) Then Return d.ToString(f, Inv)
                                  Return ToNum(a(0)).ToString(f, Inv)
                              End Function)
    End Sub

    Private Function NumOut(r As Double, orig As Object) As Object
        If TypeOf orig Is Long AndAlso r = Math.Truncate(r) AndAlso Math.Abs(r) < 9.2E+18 Then Return CLng(r)
        Return r
    End Function

    Private Function DatePartOf(a As Object(), p As String) As Object
        Dim d As DateTime
        If AnyNull(a, 1) OrElse Not TryToDate(a(0), d) Then Return DBNull.Value
        Return DatePart(p, d)
    End Function

    Public Function DatePartName(p As String) As String
        Select Case p.Trim().Trim("'"c).ToLowerInvariant()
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
            Case Else : Throw New ArgumentException("'" & p & "' is not a recognized datepart option.")
        End Select
    End Function

    Public Function DateAdd(p As String, n As Double, d As DateTime) As DateTime
        Dim k = CInt(Math.Truncate(n))
        Select Case DatePartName(p)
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

    ''' <summary>Counts the boundaries crossed, as DATEDIFF does.</summary>
    Public Function DateDiff(p As String, a As DateTime, b As DateTime) As Long
        ' The count comes back as a 64-bit number with no range check. SQL Server's DATEDIFF
        ' returns int and raises an overflow error past that range, for example for milliseconds
        ' across more than about 25 days.
        Select Case DatePartName(p)
            Case "year" : Return b.Year - a.Year
            Case "quarter" : Return (b.Year - a.Year) * 4 + (b.Month - 1) \ 3 - (a.Month - 1) \ 3
            Case "month" : Return (b.Year - a.Year) * 12 + b.Month - a.Month
            Case "dayofyear", "day", "weekday" : Return CLng((b.Date - a.Date).TotalDays)
            Case "week" : Return CLng((b.Date.AddDays(-CInt(b.DayOfWeek)) - a.Date.AddDays(-CInt(a.DayOfWeek))).TotalDays) \ 7
            Case "hour" : Return CLng(Math.Floor((b.Ticks \ TimeSpan.TicksPerHour) - (a.Ticks \ TimeSpan.TicksPerHour)))
            Case "minute" : Return (b.Ticks \ TimeSpan.TicksPerMinute) - (a.Ticks \ TimeSpan.TicksPerMinute)
            Case "second" : Return (b.Ticks \ TimeSpan.TicksPerSecond) - (a.Ticks \ TimeSpan.TicksPerSecond)
            Case Else : Return (b.Ticks \ TimeSpan.TicksPerMillisecond) - (a.Ticks \ TimeSpan.TicksPerMillisecond)
        End Select
    End Function

    Public Function DatePart(p As String, d As DateTime) As Long
        Select Case DatePartName(p)
            Case "year" : Return d.Year
            Case "quarter" : Return (d.Month - 1) \ 3 + 1
            Case "month" : Return d.Month
            Case "dayofyear" : Return d.DayOfYear
            Case "day" : Return d.Day
            Case "week" : Return (d.DayOfYear + CInt(New DateTime(d.Year, 1, 1).DayOfWeek) - 1) \ 7 + 1
            Case "weekday" : Return CInt(d.DayOfWeek) + 1
            Case "hour" : Return d.Hour
            Case "minute" : Return d.Minute
            Case "second" : Return d.Second
            Case Else : Return d.Millisecond
        End Select
    End Function

    ''' <summary>CONVERT(type, value, style) and CAST(value AS type).</summary>
    Public Function ConvertTo(typeText As String, v As Object, style As Integer) As Object
        If IsNull(v) Then Return DBNull.Value
        Dim t = typeText.Trim().ToLowerInvariant()
        Dim baseT = t, len = -1
        Dim p = t.IndexOf("("c)
        If p >= 0 Then
            baseT = t.Substring(0, p).Trim()
            Dim inner = t.Substring(p + 1).TrimEnd(")"c).Split(","c)(0).Trim()
            If inner <> "max" Then Integer.TryParse(inner, len)
        End If
        Select Case baseT
            Case "varchar", "nvarchar", "char", "nchar", "text", "ntext", "sysname"
                Dim s As String
                Dim d As DateTime
                If TypeOf v Is String AndAlso style >= 0 AndAlso TryToDate(v, d) Then
                    s = FormatDate(d, style)
                ElseIf TypeOf v Is Double AndAlso style < 0 Then
                    ' Floats are written with up to ten decimals here. SQL Server's default style
                    ' for float to varchar keeps at most six significant digits and switches to
                    ' scientific notation, so 1234567.89 gives '1.23457e+006' there.
                    s = CDbl(v).ToString("0.##########", Inv)
                Else
                    s = ToText(v)
                End If
                If len < 0 AndAlso p < 0 AndAlso (baseT = "varchar" OrElse baseT = "nvarchar") Then len = 30
                If len < 0 AndAlso p < 0 AndAlso (baseT = "char" OrElse baseT = "nchar") Then len = 1
                If len >= 0 AndAlso s.Length > len Then s = s.Substring(0, len)
                If (baseT = "char" OrElse baseT = "nchar") AndAlso len > 0 Then s = s.PadRight(len)
                Return s
            Case "int", "bigint", "smallint", "tinyint"
                ' No range check is made for the target width, so CAST(300 AS tinyint) returns 300
                ' here, while SQL Server raises an arithmetic overflow error.
                If TypeOf v Is Long Then Return v
                If TypeOf v Is Double Then Return CLng(Math.Truncate(CDbl(v)))
                Dim s = ToText(v).Trim()
                If s = "" Then Return 0L
                Dim r As Long
                If Long.TryParse(s, NumberStyles.AllowLeadingSign, Inv, r) Then Return r
                Throw New FormatException("Conversion failed when converting the nvarchar value '" & s & "' to data type int.")
            Case "bit"
                Dim s = ToText(v).Trim().ToLowerInvariant()
                If s = "true" Then Return 1L
                If s = "false" Then Return 0L
                Return If(ToNum(v) <> 0, 1L, 0L)
            Case "float", "real", "double"
                Return ToNum(v)
            Case "decimal", "numeric", "money", "smallmoney"
                Dim sc = If(baseT.EndsWith("money"), 4, 0)
                If p >= 0 Then
                    Dim parts = t.Substring(p + 1).TrimEnd(")"c).Split(","c)
                    If parts.Length > 1 Then Integer.TryParse(parts(1).Trim(), sc)
                End If
                Dim x = Math.Round(ToNum(v), sc, MidpointRounding.AwayFromZero)
                If sc = 0 AndAlso Math.Abs(x) < 9.2E+18 Then Return CLng(x)
                Return x
            Case "datetime", "smalldatetime", "datetime2", "datetimeoffset"
                Dim d As DateTime
                If style >= 0 AndAlso TypeOf v Is String AndAlso TryParseStyled(CStr(v), style, d) Then Return Canon(d)
                If TryToDate(v, d) Then Return Canon(d)
                Throw New FormatException("Conversion failed when converting date and/or time from character string.")
            Case "date"
                Dim d As DateTime
                If style >= 0 AndAlso TypeOf v Is String AndAlso TryParseStyled(CStr(v), style, d) Then Return Canon(d.Date)
                If TryToDate(v, d) Then Return Canon(d.Date)
                Throw New FormatException("Conversion failed when converting date and/or time from character string.")
            Case "time"
                Dim d As DateTime
                ' Fractional seconds are dropped, and a value that does not read as a time gives
                ' NULL. SQL Server keeps seven fractional digits for time and raises a conversion
                ' error on bad input.
                If TryToDate(v, d) Then Return d.ToString("HH:mm:ss", Inv)
                Return DBNull.Value
            Case "varbinary", "binary", "image"
                If TypeOf v Is Byte() Then Return v
                Return Encoding.Unicode.GetBytes(ToText(v))
            Case Else
                Return v
        End Select
    End Function

    Private Function TryParseStyled(s As String, style As Integer, ByRef d As DateTime) As Boolean
        Dim f As String = Nothing
        Select Case style Mod 100
            Case 3 : f = "dd/MM/yyyy"
            Case 4 : f = "dd.MM.yyyy"
            Case 5 : f = "dd-MM-yyyy"
        End Select
        If f IsNot Nothing Then
            Dim dp = s.Trim().Split(" "c)(0)
            If DateTime.TryParseExact(dp, {f, f.Replace("dd", "d").Replace("MM", "M")}, Inv, DateTimeStyles.None, d) Then
                Dim rest = s.Trim().Substring(dp.Length).Trim()
                If rest <> "" Then
                    Dim t As DateTime
                    If TryToDate(rest, t) Then d = d.Add(t.TimeOfDay)
                End If
                Return True
            End If
        End If
        Return False
    End Function

    Public Function FormatDate(d As DateTime, style As Integer) As String
        Select Case style
            Case 1 : Return d.ToString("MM/dd/yy", Inv)
            Case 101 : Return d.ToString("MM/dd/yyyy", Inv)
            Case 2 : Return d.ToString("yy.MM.dd", Inv)
            Case 102 : Return d.ToString("yyyy.MM.dd", Inv)
            Case 3 : Return d.ToString("dd/MM/yy", Inv)
            Case 103 : Return d.ToString("dd/MM/yyyy", Inv)
            Case 4 : Return d.ToString("dd.MM.yy", Inv)
            Case 104 : Return d.ToString("dd.MM.yyyy", Inv)
            Case 5 : Return d.ToString("dd-MM-yy", Inv)
            Case 105 : Return d.ToString("dd-MM-yyyy", Inv)
            Case 6 : Return d.ToString("dd MMM yy", Inv)
            Case 106 : Return d.ToString("dd MMM yyyy", Inv)
            Case 7 : Return d.ToString("MMM dd, yy", Inv)
            Case 107 : Return d.ToString("MMM dd, yyyy", Inv)
            Case 8, 108 : Return d.ToString("HH:mm:ss", Inv)
            Case 10 : Return d.ToString("MM-dd-yy", Inv)
            Case 110 : Return d.ToString("MM-dd-yyyy", Inv)
            Case 11 : Return d.ToString("yy/MM/dd", Inv)
            Case 111 : Return d.ToString("yyyy/MM/dd", Inv)
            Case 12 : Return d.ToString("yyMMdd", Inv)
            Case 112 : Return d.ToString("yyyyMMdd", Inv)
            Case 13, 113 : Return d.ToString("dd MMM yyyy HH:mm:ss:fff", Inv)
            Case 14, 114 : Return d.ToString("HH:mm:ss:fff", Inv)
            Case 20, 120 : Return d.ToString("yyyy-MM-dd HH:mm:ss", Inv)
            Case 21, 121, 25 : Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
            Case 23 : Return d.ToString("yyyy-MM-dd", Inv)
            ' Milliseconds are always written here, while SQL Server leaves the fraction out in
            ' styles 126 and 127 when it is zero.
            Case 126, 127 : Return d.ToString("yyyy-MM-ddTHH:mm:ss.fff", Inv)
            ' The day is not padded, giving 'Jan 1 2024 12:00AM', while SQL Server's default style
            ' pads a one-digit day with a space, giving 'Jan  1 2024 12:00AM'.
            Case Else : Return d.ToString("MMM d yyyy h:mmtt", Inv)
        End Select
    End Function
End Module

