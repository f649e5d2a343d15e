' Exports the rows of a query to a single-sheet Excel workbook and writes it to a file path,
' returning True only once the file is written. Rows go into a DataSet, column names may be
' translated, then the sheet gets optional title rows, a column-header row, one typed row per
' record and optional total rows. Any exception is shown in a message box and yields False.
Namespace ZenmeVo
Public Class clsNPOI_Excel_Export
    Public Function NPOI_Excel_Export(Optional ByVal sQry As String = "", Optional ByVal sFile_Path As String = "", Optional ByVal xlsx As Boolean = True, Optional ByVal IsExport_Header As Boolean = True, Optional ByVal IsTotal_Require As Boolean = True, Optional ByVal sReport_Filter As String = "") As Boolean
        Try
            ' Setting False first means the empty-data exit and the Catch both return False.
            NPOI_Excel_Export = False
            Dim ds As New DataSet
            ds = UsrRegister.clsConnection.FillDataTable(sQry, "tbl", ds, 3, True)
            ' With no rows, no workbook or file is created.
            If ds.Tables(0).Rows.Count <= 0 Then
                MsgBox("Data Not Found.")
                ds = Nothing
                Exit Function
            End If
            ' A non-empty resource lookup replaces the column name, so the header row and the
            ' total-row name checks both see translated names.
            If iLanguage_Type <> 0 Then
                For i As Integer = 0 To ds.Tables(0).Columns.Count - 1
                    Dim s As String = ResourceString(ds.Tables(0).Columns(i).ColumnName.ToString, False)
                    If s <> "" Then ds.Tables(0).Columns(i).ColumnName = s
                Next
            End If

            ' True builds an XSSF (.xlsx) workbook and False an HSSF (.xls) one; the caller's file
            ' extension should match.
            Dim objWorkBook As NPOI.SS.UserModel.IWorkbook = If(xlsx, CType(New NPOI.XSSF.UserModel.XSSFWorkbook(), NPOI.SS.UserModel.IWorkbook), New NPOI.HSSF.UserModel.HSSFWorkbook())
            Dim objSheet As NPOI.SS.UserModel.ISheet = objWorkBook.CreateSheet("Sheet1")

            ' The row index is an Integer, so header, title, data and total rows together are not
            ' limited to 32,767.
            Dim r As Integer = 0
            Dim c As Integer = 0
            ' Company name goes in A1 and the filter text in A2, so the column-header row is sheet
            ' row 2 instead of row 0.
            If IsExport_Header = True Then
                objSheet.CreateRow(r).CreateCell(0).SetCellValue(ModMain.clsComp.pCompNm)
                r += 1
                objSheet.CreateRow(r).CreateCell(0).SetCellValue(sReport_Filter)
                r += 1

            End If
            Dim objRow = objSheet.CreateRow(r)
            Dim obCell As NPOI.SS.UserModel.ICell
            For c = 0 To ds.Tables(0).Columns.Count - 1
                obCell = objRow.CreateCell(c)
                obCell.SetCellValue(ds.Tables(0).Columns(c).ColumnName)
            Next
            r += 1
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                objRow = objSheet.CreateRow(r)
                For c = 0 To ds.Tables(0).Columns.Count - 1
                    obCell = objRow.CreateCell(c)
                    ' The cell type is picked from the value's runtime type name, and Decimal
                    ' becomes Double. Any other type, including DBNull, is written as its ToString
                    ' text, which is an empty string for DBNull.
                    If ds.Tables(0).Rows(i)(c).GetType.Name = "Double" Or ds.Tables(0).Rows(i)(c).GetType.Name = "Decimal" Then
                        obCell.SetCellValue(Convert.ToDouble(ds.Tables(0).Rows(i)(c)))
                    ElseIf ds.Tables(0).Rows(i)(c).GetType.Name = "Int32" Then
                        obCell.SetCellValue(Convert.ToInt32(ds.Tables(0).Rows(i)(c)))
                    ElseIf ds.Tables(0).Rows(i)(c).GetType.Name = "String" Then
                        obCell.SetCellValue(Convert.ToString(ds.Tables(0).Rows(i)(c)))
                    ElseIf ds.Tables(0).Rows(i)(c).GetType.Name = "DateTime" Then
                        obCell.SetCellValue(Convert.ToDateTime(ds.Tables(0).Rows(i)(c)))
                    ElseIf ds.Tables(0).Rows(i)(c).GetType.Name = "Boolean" Then
                        obCell.SetCellValue(Convert.ToBoolean(ds.Tables(0).Rows(i)(c)))
                    Else
                        obCell.SetCellValue(Convert.ToString(ds.Tables(0).Rows(i)(c).ToString))
                    End If
                Next
                r += 1
            Next
            ' r is incremented before each total row, so one blank row separates the data from the
            ' totals. For example, with headers and 3 records, the data fills rows 3 to 5, r ends
            ' at 6, and the first total lands on row 7. Each matching column adds its own total
            ' row, in column order.
            If IsTotal_Require = True Then
                Dim Gross As String = Change_Gross_Tare_Label("Gross_Weight")
                Dim Tare As String = Change_Gross_Tare_Label("Tare_Weight")
                For i As Integer = 0 To ds.Tables(0).Columns.Count - 1
                    ' The fixed names are tested before the translated labels, so a column
                    ' matching both is totalled once. Convert.ToInt32 rounds a fractional sum to
                    ' the nearest even integer, so 1234.5 becomes 1234.
                    If ds.Tables(0).Columns(i).ColumnName = "GrossWt" Then
                        r += 1
                        Dim obRow = objSheet.CreateRow(r)
                        obRow.CreateCell(0).SetCellValue("Gross Total : ")
                        obRow.CreateCell(1).SetCellValue(Convert.ToInt32(ds.Tables(0).Compute("sum(GrossWt)", "")))
                    ElseIf ds.Tables(0).Columns(i).ColumnName = Gross Then
                        r += 1
                        Dim obRow = objSheet.CreateRow(r)
                        obRow.CreateCell(0).SetCellValue("Gross Total : ")
                        obRow.CreateCell(1).SetCellValue(Convert.ToInt32(ds.Tables(0).Compute("sum(" & Gross & ")", "")))
                    ElseIf ds.Tables(0).Columns(i).ColumnName = "TareWt" Then
                        r += 1
                        Dim obRow = objSheet.CreateRow(r)
                        obRow.CreateCell(0).SetCellValue("Tare Total : ")
                        obRow.CreateCell(1).SetCellValue(Convert.ToInt32(ds.Tables(0).Compute("sum(TareWt)", "")))
                    ElseIf ds.Tables(0).Columns(i).ColumnName = Tare Then
                        r += 1
                        Dim obRow = objSheet.CreateRow(r)
                        obRow.CreateCell(0).SetCellValue("Tare Total : ")
                        obRow.CreateCell(1).SetCellValue(Convert.ToInt32(ds.Tables(0).Compute("sum(" & Tare & ")", "")))
                    ElseIf ds.Tables(0).Columns(i).ColumnName = "NetWt" Then
                        r += 1
                        Dim obRow = objSheet.CreateRow(r)
                        obRow.CreateCell(0).SetCellValue("Net Total : ")
                        obRow.CreateCell(1).SetCellValue(Convert.ToInt32(ds.Tables(0).Compute("sum(NetWt)", "")))
                    ElseIf ds.Tables(0).Columns(i).ColumnName = "Ticket_No" Then
                        r += 1
                        Dim obRow = objSheet.CreateRow(r)
                        obRow.CreateCell(0).SetCellValue("No Of Ticket : ")
                        ' Count counts the non-null ticket numbers rather than summing them.
                        obRow.CreateCell(1).SetCellValue(Convert.ToInt32(ds.Tables(0).Compute("Count(Ticket_No)", "")))
                    End If
                Next
            End If
            ' File.Create overwrites an existing file at this path.
            Dim fs As System.IO.FileStream = System.IO.File.Create(sFile_Path)
            objWorkBook.Write(fs)
            fs.Close()
            ds = Nothing
            NPOI_Excel_Export = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
End Class
End Namespace
