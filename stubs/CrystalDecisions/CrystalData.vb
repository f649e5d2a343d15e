' Shared by the Crystal Reports stand-ins (CrystalDecisions and CRAXDDRT). A .rpt template is a
' binary file these stand-ins cannot read, so the page they make holds what the program hands
' the report: the report's name, its heading formulas and its records: the data the program
' set as the report's data source, or else the records its selection formula picks, read over
' ODBC from the data source the program logs on to. A text template written for the stand-in
' (first line CrystalStandIn) names the columns shown and adds the report footer: totals and a
' record count.
Imports System.Data.Odbc
Imports System.Linq
Imports System.Text.RegularExpressions

Namespace ReportStandIn

    Friend Class CrystalSource
        Public Server As String = ""
        Public Database As String = ""
        Public User As String = ""
        Public Password As String = ""
        Public Integrated As Boolean
    End Class

    Friend Module CrystalData
        Private ReadOnly HeadingFormulas As String() = {"CoName", "MainHeading", "SubHeading"}
        Private Const MaxRows As Integer = 500

        ''' <summary>
        ''' The lines of the page: report name, the heading formulas (their text without the
        ''' quotes Crystal needs), then the records: one record as "Column : value" lines, more
        ''' as a table (cells split by tabs). A database that cannot be reached fails as
        ''' Crystal's logon does.
        ''' </summary>
        Public Function Lines(reportFile As String, formulas As IDictionary(Of String, String), selection As String, source As CrystalSource, Optional data As DataTable = Nothing) As List(Of String)
            Dim result As New List(Of String)
            result.Add(Path.GetFileNameWithoutExtension(reportFile))
            For Each name As String In HeadingFormulas
                Dim text As String = Nothing
                If formulas.TryGetValue(name, text) Then result.Add(Unquote(text))
            Next
            result.Add("")
            Dim table As DataTable = If(data, Fetch(selection, source))
            If table Is Nothing Then Return result
            Dim fields As String() = TemplateList(reportFile, "Fields")
            If fields.Length > 0 Then table = table.DefaultView.ToTable(False, fields.Where(Function(f) table.Columns.Contains(f)).ToArray())
            Dim sums As String() = TemplateList(reportFile, "Sum")
            Dim counts As String() = TemplateList(reportFile, "Count")
            If table.Rows.Count = 1 AndAlso sums.Length = 0 AndAlso counts.Length = 0 Then
                For Each col As DataColumn In table.Columns
                    result.Add(col.ColumnName & " : " & Convert.ToString(table.Rows(0)(col)))
                Next
                Return result
            End If
            Dim cells As New List(Of String)
            For Each col As DataColumn In table.Columns
                cells.Add(col.ColumnName)
            Next
            result.Add(String.Join(vbTab, cells))
            For Each row As DataRow In table.Rows
                ' A value of several lines (a deletion audit's text) goes on under its column, one line each.
                Dim parts As List(Of String()) = table.Columns.Cast(Of DataColumn)().Select(Function(col) Convert.ToString(row(col)).Replace(vbCr, "").Split(CChar(vbLf))).ToList()
                For k As Integer = 0 To parts.Max(Function(p) p.Length) - 1
                    result.Add(String.Join(vbTab, parts.Select(Function(p) If(k < p.Length, p(k), ""))))
                Next
            Next
            If sums.Length > 0 Then
                ' The report footer: each summed column's total under it, "Total" in the first.
                result.Add("")
                cells.Clear()
                For Each col As DataColumn In table.Columns
                    Dim total As Decimal = 0
                    If Array.IndexOf(sums, col.ColumnName) >= 0 Then
                        For Each row As DataRow In table.Rows
                            If Not IsDBNull(row(col)) Then total += Convert.ToDecimal(row(col))
                        Next
                    End If
                    cells.Add(If(Array.IndexOf(sums, col.ColumnName) >= 0, total.ToString(Globalization.CultureInfo.InvariantCulture), If(cells.Count = 0, "Total", "")))
                Next
                result.Add(String.Join(vbTab, cells))
            End If
            For Each name As String In counts
                If table.Columns.Contains(name) Then result.Add("No Of Count : " & table.DefaultView.ToTable(True, name).Select("[" & name & "] Is Not Null").Length)
            Next
            Return result
        End Function

        ''' <summary>
        ''' A template written for this stand-in (a text file whose first line is CrystalStandIn)
        ''' names the columns shown, in order, in a line such as "Fields=Ticket_No,NetWt" (else all),
        ''' and its report footer in lines such as "Sum=GrossWt,NetWt" (columns totalled) and
        ''' "Count=Ticket_No" (its distinct values counted: a ticket on several lines counts once). A real, binary .rpt gives nothing.
        ''' </summary>
        Private Function TemplateList(reportFile As String, key As String) As String()
            If Not File.Exists(reportFile) Then Return New String() {}
            Dim text As String() = File.ReadAllLines(reportFile)
            If text.Length = 0 OrElse text(0).Trim() <> "CrystalStandIn" Then Return New String() {}
            For Each line As String In text
                Dim kv As String() = line.Split({"="c}, 2)
                If kv.Length = 2 AndAlso kv(0).Trim().Equals(key, StringComparison.OrdinalIgnoreCase) Then
                    Return kv(1).Split(","c).Select(Function(x) x.Trim()).Where(Function(x) x <> "").ToArray()
                End If
            Next
            Return New String() {}
        End Function

        ''' <summary>A formula's text is a Crystal literal such as 'ABC' or "ABC"; inside it a doubled
        ''' quote stands for one, as in 'Ram''s'.</summary>
        Public Function Unquote(text As String) As String
            Dim t As String = If(text, "").Trim()
            If t.Length >= 2 AndAlso (t.StartsWith("'") AndAlso t.EndsWith("'") OrElse t.StartsWith("""") AndAlso t.EndsWith("""")) Then
                Return t.Substring(1, t.Length - 2).Replace(t(0) & t(0), t(0)).Trim()
            End If
            Return t
        End Function

        ''' <summary>
        ''' Turns a selection formula such as {View_Slip_ALL.Ticket_No}=12 into a query on its
        ''' table. Nothing when the formula names no table.
        ''' </summary>
        Public Function SelectionToSql(selection As String) As String
            If String.IsNullOrEmpty(selection) Then Return Nothing
            Dim tables As New List(Of String)
            Dim where As String = Regex.Replace(selection, "\{([^.{}]+)\.([^{}]+)\}",
                Function(m As Match)
                    If Not tables.Contains(m.Groups(1).Value) Then tables.Add(m.Groups(1).Value)
                    Return "[" & m.Groups(2).Value & "]"
                End Function)
            If tables.Count = 0 Then Return Nothing
            where = Regex.Replace(where, "Date\s*\(\s*(\d+)\s*,\s*(\d+)\s*,\s*(\d+)\s*\)",
                                  Function(m As Match) String.Format("'{0:0000}-{1:00}-{2:00}'", CInt(m.Groups(1).Value), CInt(m.Groups(2).Value), CInt(m.Groups(3).Value)))
            where = Regex.Replace(where, """([^""]*)""", Function(m As Match) "'" & m.Groups(1).Value.Replace("'", "''") & "'")
            Return "SELECT * FROM [" & tables(0) & "] WHERE " & where
        End Function

        Private Function Fetch(selection As String, source As CrystalSource) As DataTable
            Dim sql As String = SelectionToSql(selection)
            If sql Is Nothing Then Return Nothing
            If source Is Nothing OrElse source.Server = "" Then
                Throw New InvalidOperationException("Database logon failed: the report has no data source to log on to.")
            End If
            Dim cs As String = "DSN=" & source.Server & ";Database=" & source.Database & ";" &
                If(source.Integrated, "Trusted_Connection=Yes;", "UID=" & source.User & ";PWD=" & source.Password & ";")
            Dim table As New DataTable("Records")
            Try
                Using cn As New OdbcConnection(cs), cmd As New OdbcCommand(sql, cn)
                    cn.Open()
                    Using rd As OdbcDataReader = cmd.ExecuteReader()
                        For i As Integer = 0 To rd.FieldCount - 1
                            table.Columns.Add(rd.GetName(i), GetType(Object))
                        Next
                        While table.Rows.Count < MaxRows AndAlso rd.Read()
                            Dim values(rd.FieldCount - 1) As Object
                            rd.GetValues(values)
                            table.Rows.Add(values)
                        End While
                    End Using
                End Using
            Catch ex As Exception When TypeOf ex Is OdbcException OrElse TypeOf ex Is DllNotFoundException OrElse TypeOf ex Is InvalidOperationException
                Throw New InvalidOperationException("Database logon failed (" & source.Server & "): " & ex.Message, ex)
            End Try
            Return table
        End Function
    End Module

End Namespace
