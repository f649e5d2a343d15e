' Stand-in for Microsoft.Office.Interop.Excel: there is no Excel (and no COM) here. It keeps the
' workbook the program builds in memory (sheets, cell values, bold cells, column widths) and
' SaveAs writes a real workbook file with NPOI: .xls (BIFF8) for xlWorkbookNormal, .xlsx when the
' file name ends in .xlsx and no format is given. Only the members the program calls.
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices
Imports NPOI.SS.UserModel

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlFileFormat
        xlWorkbookNormal = -4143
    End Enum

    Public Enum XlSaveAsAccessMode
        xlNoChange = 1
    End Enum

    <ComVisible(True), ProgId("Excel.Application")>
    Public Class Application
        Private ReadOnly mWorkbooks As New Workbooks(Me)

        Public Property Visible As Boolean
        ''' <summary>
        ''' DisplayAlerts is only stored here, and nothing in this stub reads it. In Excel it
        ''' decides whether Quit and SaveAs ask the user before discarding or overwriting.
        ''' </summary>
        Public Property DisplayAlerts As Boolean = True

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return mWorkbooks
            End Get
        End Property

        ''' <summary>Closes every workbook without saving, as Excel does with alerts off.</summary>
        Public Sub Quit()
            mWorkbooks.CloseAll()
        End Sub
    End Class

    <ComVisible(True)>
    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Private ReadOnly mApp As Application
        Private ReadOnly mList As New List(Of Workbook)

        Friend Sub New(app As Application)
            mApp = app
        End Sub

        ''' <summary>A new workbook with one empty sheet, "Sheet1".</summary>
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            ' The Template argument is ignored here. Excel uses it to base the new workbook on a
            ' sheet type or a template file.
            Dim wb As New Workbook(mApp)
            mList.Add(wb)
            Return wb
        End Function

        ''' <summary>Workbook by 1-based position.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Workbook
            Get
                Return mList(CInt(Index) - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Friend Sub CloseAll()
            mList.Clear()
        End Sub
    End Class

    Public Class Workbook
        Private ReadOnly mApp As Application
        Private ReadOnly mSheets As Sheets
        Private mFileName As String
        Private mFormat As Object
        Private mPassword As String = ""

        Friend Sub New(app As Application)
            mApp = app
            mSheets = New Sheets(Me)
            mSheets.AddSheet("Sheet1")
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return mSheets
            End Get
        End Property

        ''' <summary>
        ''' Writes the workbook to Filename. FileFormat xlWorkbookNormal writes .xls; with no
        ''' format the earlier format is kept, or the file name's extension decides. A
        ''' password is kept for later saves; this stand-in cannot encrypt a workbook, so a
        ''' save with a password fails rather than write an open file.
        ''' </summary>
        Public Sub SaveAs(Optional Filename As Object = Nothing, Optional FileFormat As Object = Nothing,
                          Optional Password As Object = Nothing, Optional WriteResPassword As Object = Nothing,
                          Optional ReadOnlyRecommended As Object = Nothing, Optional CreateBackup As Object = Nothing,
                          Optional AccessMode As XlSaveAsAccessMode = XlSaveAsAccessMode.xlNoChange,
                          Optional ConflictResolution As Object = Nothing, Optional AddToMru As Object = Nothing,
                          Optional TextCodepage As Object = Nothing, Optional TextVisualLayout As Object = Nothing,
                          Optional Local As Object = Nothing)
            If Given(Filename) Then mFileName = CStr(Filename)
            If Given(FileFormat) Then mFormat = FileFormat
            If Given(Password) Then mPassword = CStr(Password)
            If String.IsNullOrEmpty(mFileName) Then Throw New ArgumentException("No file name to save the workbook to.")
            If mPassword <> "" Then
                Throw New NotSupportedException("The Excel stand-in cannot save a workbook with a password: " & mFileName)
            End If
            Write(mFileName)
        End Sub

        Friend Shared Function Given(o As Object) As Boolean
            Return o IsNot Nothing AndAlso Not TypeOf o Is System.Reflection.Missing AndAlso Not TypeOf o Is DBNull
        End Function

        Private Function IsXlsx(fileName As String) As Boolean
            If mFormat IsNot Nothing AndAlso CInt(mFormat) = XlFileFormat.xlWorkbookNormal Then Return False
            Return Path.GetExtension(fileName).Equals(".xlsx", StringComparison.OrdinalIgnoreCase)
        End Function

        Private Sub Write(fileName As String)
            Dim wb As IWorkbook
            If IsXlsx(fileName) Then wb = New NPOI.XSSF.UserModel.XSSFWorkbook() Else wb = New NPOI.HSSF.UserModel.HSSFWorkbook()
            Dim boldStyle As ICellStyle = wb.CreateCellStyle()
            Dim boldFont As IFont = wb.CreateFont()
            boldFont.IsBold = True
            boldStyle.SetFont(boldFont)
            For Each ws As Worksheet In mSheets.All
                ws.WriteTo(wb.CreateSheet(ws.Name), boldStyle)
            Next
            Using fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                wb.Write(fs)
            End Using
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly mBook As Workbook
        Private ReadOnly mList As New List(Of Worksheet)

        Friend Sub New(book As Workbook)
            mBook = book
        End Sub

        Friend Sub AddSheet(name As String)
            mList.Add(New Worksheet(mBook, name))
        End Sub

        Friend ReadOnly Property All As List(Of Worksheet)
            Get
                Return mList
            End Get
        End Property

        ''' <summary>Sheet by 1-based position or by name.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Worksheet
            Get
                ' A name that matches no sheet gives Nothing here, unlike Excel, which raises an
                ' error for an unknown sheet name.
                If TypeOf Index Is String Then Return mList.Find(Function(s) s.Name.Equals(CStr(Index), StringComparison.OrdinalIgnoreCase))
                Return mList(CInt(Index) - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly mBook As Workbook
        Friend ReadOnly Values As New Dictionary(Of Long, Object)
        Friend ReadOnly BoldCells As New HashSet(Of Long)
        Friend ReadOnly ColumnWidths As New Dictionary(Of Integer, Integer)

        Public Property Name As String

        Friend Sub New(book As Workbook, sheetName As String)
            mBook = book
            Name = sheetName
        End Sub

        Friend Shared Function Key(row As Integer, col As Integer) As Long
            Return CLng(row) * 100000L + col
        End Function

        ''' <summary>All cells of the sheet; Cells(row, column) is one cell, from 1.</summary>
        Public ReadOnly Property Cells As Range
            Get
                ' Cells spans 65536 rows and 256 columns, the .xls grid, even when the workbook is
                ' saved as .xlsx. Excel's .xlsx sheets reach 1048576 rows and 16384 columns.
                Return New Global.Microsoft.Office.Interop.Excel.Range(Me, 1, 1, Global.Microsoft.Office.Interop.Excel.Range.MaxRow, Global.Microsoft.Office.Interop.Excel.Range.MaxCol)
            End Get
        End Property

        ''' <summary>Range("A1") or Range("A1", "Z1").</summary>
        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                Dim r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer
                Global.Microsoft.Office.Interop.Excel.Range.ParseA1(CStr(Cell1), r1, c1)
                If Workbook.Given(Cell2) Then Global.Microsoft.Office.Interop.Excel.Range.ParseA1(CStr(Cell2), r2, c2) Else r2 = r1 : c2 = c1
                Return New Global.Microsoft.Office.Interop.Excel.Range(Me, Math.Min(r1, r2), Math.Min(c1, c2), Math.Max(r1, r2), Math.Max(c1, c2))
            End Get
        End Property

        ''' <summary>Saves the workbook this sheet belongs to.</summary>
        Public Sub SaveAs(Filename As String, Optional FileFormat As Object = Nothing, Optional Password As Object = Nothing,
                          Optional WriteResPassword As Object = Nothing, Optional ReadOnlyRecommended As Object = Nothing,
                          Optional CreateBackup As Object = Nothing, Optional AddToMru As Object = Nothing,
                          Optional TextCodepage As Object = Nothing, Optional TextVisualLayout As Object = Nothing,
                          Optional Local As Object = Nothing)
            mBook.SaveAs(Filename, FileFormat, Password, WriteResPassword, ReadOnlyRecommended, CreateBackup)
        End Sub

        Friend Sub WriteTo(sheet As ISheet, boldStyle As ICellStyle)
            Dim keys As New List(Of Long)(Values.Keys)
            For Each k As Long In BoldCells
                If Not Values.ContainsKey(k) Then keys.Add(k)
            Next
            keys.Sort()
            For Each k As Long In keys
                Dim r As Integer = CInt(k \ 100000L) - 1
                Dim c As Integer = CInt(k Mod 100000L) - 1
                Dim row As IRow = If(sheet.GetRow(r), sheet.CreateRow(r))
                Dim cell As ICell = row.CreateCell(c)
                Dim v As Object = Nothing
                If Values.TryGetValue(k, v) Then SetCell(cell, v)
                If BoldCells.Contains(k) Then cell.CellStyle = boldStyle
            Next
            For Each kv As KeyValuePair(Of Integer, Integer) In ColumnWidths
                sheet.SetColumnWidth(kv.Key - 1, kv.Value)
            Next
        End Sub

        ''' <summary>
        ''' Numbers and text as Excel stores them when a value is assigned: a string that reads
        ''' as a plain number becomes a number; dates become dates.
        ''' </summary>
        Private Shared Sub SetCell(cell As ICell, v As Object)
            If v Is Nothing OrElse TypeOf v Is DBNull Then Exit Sub
            Dim d As Double
            If TypeOf v Is Boolean Then
                cell.SetCellValue(CBool(v))
            ElseIf TypeOf v Is DateTime Then
                cell.SetCellValue(CDate(v).ToOADate())
            ElseIf TypeOf v Is String Then
                Dim s As String = CStr(v)
                ' Only digits with an optional leading sign and decimal point, read in the
                ' invariant culture, become a number here. Excel also reads text in the user's
                ' locale and can turn it into dates or percentages.
                If s.Trim() <> "" AndAlso Double.TryParse(s, NumberStyles.AllowLeadingSign Or NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, d) Then
                    cell.SetCellValue(d)
                Else
                    cell.SetCellValue(s)
                End If
            ElseIf Double.TryParse(Convert.ToString(v, CultureInfo.InvariantCulture), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then
                cell.SetCellValue(d)
            Else
                cell.SetCellValue(Convert.ToString(v, CultureInfo.InvariantCulture))
            End If
        End Sub
    End Class

    Public Class Range
        Friend Const MaxRow As Integer = 65536
        Friend Const MaxCol As Integer = 256
        Private ReadOnly mSheet As Worksheet
        Private ReadOnly mR1 As Integer, mC1 As Integer, mR2 As Integer, mC2 As Integer

        Friend Sub New(sheet As Worksheet, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            mSheet = sheet : mR1 = r1 : mC1 = c1 : mR2 = r2 : mC2 = c2
        End Sub

        Friend Shared Sub ParseA1(ref As String, ByRef row As Integer, ByRef col As Integer)
            Dim s As String = ref.Replace("$", "").Trim().ToUpperInvariant()
            Dim i As Integer = 0
            col = 0
            While i < s.Length AndAlso Char.IsLetter(s(i))
                col = col * 26 + (AscW(s(i)) - AscW("A"c) + 1)
                i += 1
            End While
            If col = 0 OrElse i = s.Length OrElse Not Integer.TryParse(s.Substring(i), row) Then
                Throw New ArgumentException("Not a cell reference: " & ref)
            End If
        End Sub

        ''' <summary>
        ''' The cell at RowIndex, ColumnIndex counted from this range's first cell (from 1).
        ''' Assigning to it sets the cell's value: Cells(2, 3) = "x".
        ''' </summary>
        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Dim r As Integer, c As Integer
                Locate(RowIndex, ColumnIndex, r, c)
                Return New Range(mSheet, r, c, r, c)
            End Get
            Set(value As Object)
                Dim r As Integer, c As Integer
                Locate(RowIndex, ColumnIndex, r, c)
                Dim cell As New Range(mSheet, r, c, r, c)
                cell.Value = value
            End Set
        End Property

        Private Sub Locate(rowIndex As Object, columnIndex As Object, ByRef r As Integer, ByRef c As Integer)
            If Workbook.Given(columnIndex) Then
                r = mR1 + CInt(rowIndex) - 1
                c = mC1 + CInt(columnIndex) - 1
            Else
                ' One index counts cells across the rows of the range.
                Dim width As Integer = mC2 - mC1 + 1
                Dim n As Integer = CInt(rowIndex) - 1
                r = mR1 + n \ width
                c = mC1 + n Mod width
            End If
            If r < 1 OrElse c < 1 OrElse r > MaxRow OrElse c > MaxCol Then Throw New ArgumentOutOfRangeException(NameOf(rowIndex))
        End Sub

        ''' <summary>Value of the first cell; setting it sets every cell of the range.</summary>
        Public Property Value As Object
            Get
                ' For a range of more than one cell this returns only the first cell's value,
                ' whereas Excel returns a two-dimensional array of all the values.
                Dim v As Object = Nothing
                mSheet.Values.TryGetValue(Worksheet.Key(mR1, mC1), v)
                Return v
            End Get
            Set(value As Object)
                For r As Integer = mR1 To mR2
                    For c As Integer = mC1 To mC2
                        If value Is Nothing OrElse TypeOf value Is DBNull Then
                            mSheet.Values.Remove(Worksheet.Key(r, c))
                        Else
                            mSheet.Values(Worksheet.Key(r, c)) = value
                        End If
                    Next
                Next
            End Set
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        ''' <summary>The whole columns of this range.</summary>
        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(mSheet, 1, mC1, MaxRow, mC2)
            End Get
        End Property

        ''' <summary>Sets each column of the range as wide as its longest value.</summary>
        Public Function AutoFit() As Object
            ' Width here is the character count of the longest stored value plus two, capped at
            ' 255 characters. Excel measures the displayed text in the cell's font and accepts
            ' AutoFit only on whole rows or columns, which this stub does not check.
            Dim longest As New Dictionary(Of Integer, Integer)
            For Each kv As KeyValuePair(Of Long, Object) In mSheet.Values
                Dim r As Integer = CInt(kv.Key \ 100000L)
                Dim c As Integer = CInt(kv.Key Mod 100000L)
                If r < mR1 OrElse r > mR2 OrElse c < mC1 OrElse c > mC2 Then Continue For
                Dim len As Integer = Convert.ToString(kv.Value, CultureInfo.InvariantCulture).Length
                Dim cur As Integer = 0
                If Not longest.TryGetValue(c, cur) OrElse len > cur Then longest(c) = len
            Next
            For Each kv As KeyValuePair(Of Integer, Integer) In longest
                mSheet.ColumnWidths(kv.Key) = Math.Min(255, kv.Value + 2) * 256
            Next
            Return True
        End Function

        Friend Sub SetBold(bold As Boolean)
            Dim lastRow As Integer = mR2
            Dim lastCol As Integer = mC2
            ' Here only cells that already hold values are marked, so a value written afterwards
            ' is not bold. In Excel the format covers the whole columns or rows and so applies to
            ' later entries.
            If lastRow = MaxRow OrElse lastCol = MaxCol Then
                ' Whole rows or columns: only cells that hold values.
                For Each k As Long In New List(Of Long)(mSheet.Values.Keys)
                    Dim r As Integer = CInt(k \ 100000L), c As Integer = CInt(k Mod 100000L)
                    If r >= mR1 AndAlso r <= mR2 AndAlso c >= mC1 AndAlso c <= mC2 Then
                        If bold Then mSheet.BoldCells.Add(k) Else mSheet.BoldCells.Remove(k)
                    End If
                Next
                Exit Sub
            End If
            For r As Integer = mR1 To lastRow
                For c As Integer = mC1 To lastCol
                    If bold Then mSheet.BoldCells.Add(Worksheet.Key(r, c)) Else mSheet.BoldCells.Remove(Worksheet.Key(r, c))
                Next
            Next
        End Sub

        Friend ReadOnly Property FirstIsBold As Boolean
            Get
                Return mSheet.BoldCells.Contains(Worksheet.Key(mR1, mC1))
            End Get
        End Property
    End Class

    Public Class Font
        Private ReadOnly mRange As Range

        Friend Sub New(range As Range)
            mRange = range
        End Sub

        Public Property Bold As Object
            Get
                ' Reports only the first cell's boldness, whereas Excel gives Null when a range
                ' mixes bold and non-bold cells.
                Return mRange.FirstIsBold
            End Get
            Set(value As Object)
                mRange.SetBold(CBool(value))
            End Set
        End Property
    End Class

End Namespace
