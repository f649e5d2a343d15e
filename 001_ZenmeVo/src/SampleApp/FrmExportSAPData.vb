' Lets the user export weighing slip rows from tblSlip for the current CoCode to a file, filtered
' either by a GrossDate range or by a Ticket_No range. On load, Get_Lable_Text reads captions and
' visibility flags from tblField_Setting, and the load handler builds a SELECT column list from
' them in lblField. The Export_Format setting is kept in iFormat_Type. That value decides which
' save-file filter the browse button offers and whether the export button writes through Excel
' automation or a comma-separated text writer. The Excel paths always quit Excel and release every
' COM reference in a Finally block, whether or not the export succeeds.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Math
Imports System.Runtime.InteropServices
Namespace ZenmeVo
Public Class FrmExportSAPData

    ''' <summary>
    ''' Key value copied into the shared FormKey each time the form is activated.
    ''' </summary>
    Dim iFormKey As Object = 604
    ''' <summary>
    ''' Query text used by Get_Lable_Text; Exports_In_CSV declares its own local of the same name,
    ''' which hides this one there.
    ''' </summary>
    Dim sQry As String

    ''' <summary>
    ''' Visibility flags filled by Get_Lable_Text from the IsVisible column; each one decides
    ''' whether its column goes into the lblField list.
    ''' </summary>
    Dim bln_Pcs_IsVisible As Boolean
    Dim bln_Field04_IsVisible As Boolean
    Dim bln_Field05_IsVisible As Boolean
    Dim bln_Field06_IsVisible As Boolean
    Dim blnDateIsVisible As Boolean
    Dim bln_Party_IsVisible As Boolean
    Dim bln_Vehicle_IsVisible As Boolean
    Dim bln_Item_IsVisible As Boolean
    Dim bln_Field01_IsVisible As Boolean
    Dim bln_Field02_IsVisible As Boolean
    Dim bln_Field03_IsVisible As Boolean


    ''' <summary>
    ''' Captions from Field_Text, used as bracketed column aliases, so they become the header text
    ''' of the exported file.
    ''' </summary>
    Dim sParty_Text As String
    Dim sVehicle_Text As String
    Dim sItem_Text As String
    Dim sField01_Text As String
    Dim sField02_Text As String
    Dim sField03_Text As String

    Dim sPcsText As String
    Dim sField04_Text As String
    Dim sField05_Text As String
    Dim sField06_Text As String

    Dim sCharges_Text As String

    Dim bln_Charges_IsVisible As Boolean

    ''' <summary>
    ''' Export_Format setting: 0 writes through Excel, 1 and 2 both use the CSV writer and differ
    ''' only in the file filter offered when browsing.
    ''' </summary>
    Dim iFormat_Type As Integer

#Region " Form Activated "

    ''' <summary>
    ''' Runs on every activation, not just the first, so FormKey points back at this form whenever
    ''' the user returns to it.
    ''' </summary>
    Private Sub FrmExportSAPData_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        FormKey = iFormKey
    End Sub

#End Region

#Region " Form KeyDown "

    ''' <summary>
    ''' Enter becomes a Tab keystroke so focus moves to the next control; Escape closes the form.
    ''' </summary>
    Private Sub FrmExportSAPData_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                SendKeys.Send(vbTab)
            ElseIf e.KeyCode = Keys.Escape Then
                Me.Close()
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

#End Region

#Region " Form Load "

    ''' <summary>
    ''' Captions must be loaded before the column list is built, because the list embeds them as
    ''' aliases.
    ''' </summary>
    Private Sub FrmExportSAPData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call Get_Lable_Text()

            ' For this company name lblField keeps its existing text, and the export handler skips
            ' exporting altogether.
            If InStr(1, clsComp.pCompNm, "RENNETEC RALRENIA", CompareMethod.Text) > 0 Then

            Else
                ' Builds the column list passed to the export functions. When Slip_No_Hide is 1,
                ' Ticket_No is left out. Each optional column is added only when its flag is set.
                ' For example, if only Party_Name is visible with caption Customer, the list ends
                ' with ", Party_Name as [Customer]".
                lblField.Text = IIf(IIf(GetSettingValues("Slip_No_Hide", 0) = 1, True, False), "", " Ticket_No, ") & " GrossWt, TareWt, NetWt, " _
                                                & " Format(GrossDate, 'dd/MM/yyyy') as GrossDate, GrossTime, Format(TareDate, 'dd/MM/yyyy') as TareDate " _
                                                & IIf(bln_Party_IsVisible = True, ", Party_Name as [" & sParty_Text & "] ", "") _
                                                & " " & IIf(bln_Item_IsVisible = True, ", Item_Name as [" & sItem_Text & "] ", "") _
                                                & " " & IIf(bln_Vehicle_IsVisible = True, ", Vehicle_No as [" & sVehicle_Text & "] ", "") _
                                                & " " & IIf(bln_Field01_IsVisible = True, ", Field01_Name as [" & sField01_Text & "] ", "") _
                                                & " " & IIf(bln_Field02_IsVisible = True, ", Field02_Name as [" & sField02_Text & "] ", "") _
                                                & " " & IIf(bln_Field03_IsVisible = True, ", Field03_Name as [" & sField03_Text & "] ", "") _
                                                & " " & IIf(bln_Field04_IsVisible = True, ", Field04_Name as [" & sField04_Text & "] ", "") _
                                                & " " & IIf(bln_Field05_IsVisible = True, ", Field05_Name as [" & sField05_Text & "] ", "") _
                                                & " " & IIf(bln_Field06_IsVisible = True, ", Field06_Name as [" & sField06_Text & "] ", "") _
                                                & " " & IIf(bln_Pcs_IsVisible = True, ", Pcs as [" & sPcsText & "] ", "") _
                                                & " " & IIf(bln_Charges_IsVisible = True, ", Charges as [" & sCharges_Text & "] ", "")
            End If

            ' Read after the column list is built; the browse and export handlers both depend on
            ' this value.
            iFormat_Type = GetSettingValues("Export_Format", "0")

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

#End Region

#Region " Close "

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

    ''' <summary>
    ''' Sends lblField's column list to the writer chosen by iFormat_Type. Errors that the writers
    ''' do not catch themselves, such as query failures in Export_In_Excel, are logged here.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click

        Try
            Dim blnIsExport As Boolean = False

            ' For the matched company name, blnIsExport stays False, so no message is shown.
            If InStr(1, clsComp.pCompNm, "RENNETEC RALRENIA", CompareMethod.Text) > 0 Then

            Else

                ' Any format value other than 0, 1 or 2 exports nothing.
                If iFormat_Type = 0 Then
                    If Export_In_Excel(lblField.Text) Then
                        blnIsExport = True
                    End If
                ElseIf iFormat_Type = 1 Then
                    If Exports_In_CSV(lblField.Text) Then
                        blnIsExport = True
                    End If
                ElseIf iFormat_Type = 2 Then
                    If Exports_In_CSV(lblField.Text) Then
                        blnIsExport = True
                    End If
                End If

            End If

            ' Shown only when a writer returns True; the writers show their own message for empty
            ' results or write errors.
            If blnIsExport = True Then
                MsgBox("Data Export..")
            End If

            ' Hides the progress bar on both success and failure, because the CSV writer shows it
            ' and may leave it on if it exits early.
            Pr.Visible = False
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
            Pr.Visible = False
        End Try
    End Sub

#Region " Export In Excel "

    ''' <summary>
    ''' Queries tblSlip using the column list in sString, or a fixed full column list when sString
    ''' is empty, then writes the rows into a new workbook saved at txtFilePath. Returns True only
    ''' when the sheet is filled and saved.
    ''' </summary>
    Private Function Export_In_Excel(Optional ByVal sString As String = "") As Boolean
        Export_In_Excel = False
        Dim ds1 As New DataSet

        Dim xlApp1 As Excel.Application
        Dim xlBook1 As Excel.Workbook
        Dim xlBooks1 As Excel.Workbooks = Nothing
        Dim xlSheets1 As Excel.Sheets = Nothing
        Dim xlSheet1 As Excel.Worksheet = Nothing
        Dim xlRange1 As Excel.Range = Nothing
        Dim Val_Str As String = ""

        ' Date mode compares GrossDate with both picker values. Both ends are inclusive, and the
        ' dates are wrapped in DFStart and DFEnd after formatting with DateFormatStore.
        If ops_Date_Wise.Checked = True Then
            Val_Str = " Where CoCode =" & CoCode & _
                " And GrossDate >= " & _
                                DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & _
                         "  And GrossDate <= " & _
                                DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & "  "
        Else
            ' Ticket mode uses Val, so blank text becomes 0 and "12abc" becomes 12; both bounds
            ' are inclusive.
            Val_Str = " Where CoCode =" & CoCode & _
                " And Ticket_No >= " & Val(txtFrom_No.Text) & _
                         "  And Ticket_No <= " & Val(txtTo_No.Text) & "  "
        End If

        Dim strQry As String

        ' The fallback list includes TareTime, which the lblField list built at load does not.
        If sString = "" Then
            strQry = " Select  Ticket_No as [Ticket No], Party_Name as [" & sParty_Text & "], " & _
                    " GrossWt, TareWt, NetWt, Format(GrossDate, 'dd/MM/yyyy') as GrossDate, GrossTime, " & _
                    " Format(TareDate, 'dd/MM/yyyy') as TareDate, TareTime, Item_Name as [" & sItem_Text & "], " & _
                    " Vehicle_No as [" & sVehicle_Text & "],  Field01_Name as [" & sField01_Text & "], Field02_Name as [" & sField02_Text & "], " & _
                    " Field03_Name as [" & sField03_Text & "], Pcs as [" & sPcsText & "], Field04_Name as [" & sField04_Text & "], " & _
                    " Field05_Name as [" & sField05_Text & "],  Field06_Name as [" & sField06_Text & "], Charges as [" & sCharges_Text & "] " & _
                    " From tblSlip " & Val_Str
        Else
            strQry = " Select " & sString & " From tblSlip " & Val_Str
        End If

        ' The query runs before Excel is started, so an empty result exits without creating a COM
        ' object.
        ds1 = FillDataTable(strQry, "tbl", ds1, 3)

        If ds1.Tables(0).Rows.Count <= 0 Then
            MsgBox("Data Not Found")
            Exit Function
        End If

        xlBooks1 = Nothing
        xlSheets1 = Nothing
        xlSheet1 = Nothing
        xlRange1 = Nothing
        ' Excel is hidden and alerts are off, so SaveAs overwrites an existing file without
        ' prompting.
        xlApp1 = New Excel.Application()
        xlApp1.Visible = False
        xlApp1.DisplayAlerts = False 'suppress all alert messages 
        xlBook1 = xlApp1.Workbooks.Add
        Try
            Dim sFile As String = txtFilePath.Text
            ' The workbook is saved once in the older binary format to fix its path, then saved
            ' again after the data is written.
            xlBook1.SaveAs(sFile, Excel.XlFileFormat.xlWorkbookNormal)

            xlBooks1 = xlApp1.Workbooks

            xlBook1 = xlBooks1.Item(1)
            xlSheets1 = xlBook1.Worksheets
            xlSheet1 = xlSheets1.Item(1)
            xlSheet1.Name = "Complain List Of "

            ' Bolds the header row for columns A to Z only, which is 26 columns.
            xlSheet1.Range("A1", "Z1").Font.Bold = True

            xlRange1 = xlSheet1.Cells

            ' Writes the header and data rows cell by cell through the sheet's Cells range.
            WriteData(ds1, xlRange1)
            xlSheet1.Range("A1", "Z1").EntireColumn.AutoFit()
            xlSheet1.SaveAs(sFile)
            Export_In_Excel = True
        Catch ex1 As Exception
            MsgBox(ex1.Message)
        Finally
            'quit application
            xlApp1.Quit()
            'Release COM object
            If xlRange1 IsNot Nothing AndAlso Marshal.IsComObject(xlRange1) Then Marshal.ReleaseComObject(xlRange1)
            ' Excel has already quit at this point. References are released in reverse order of
            ' acquisition, from range to application, and each is null-checked because the Try may
            ' fail before it is assigned.
            If xlSheet1 IsNot Nothing AndAlso Marshal.IsComObject(xlSheet1) Then Marshal.ReleaseComObject(xlSheet1)
            If xlSheets1 IsNot Nothing AndAlso Marshal.IsComObject(xlSheets1) Then Marshal.ReleaseComObject(xlSheets1)
            If xlBook1 IsNot Nothing AndAlso Marshal.IsComObject(xlBook1) Then Marshal.ReleaseComObject(xlBook1)
            If xlBooks1 IsNot Nothing AndAlso Marshal.IsComObject(xlBooks1) Then Marshal.ReleaseComObject(xlBooks1)
            If Marshal.IsComObject(xlApp1) Then Marshal.ReleaseComObject(xlApp1)
            'Release object references.
            xlApp1 = Nothing
            xlBooks1 = Nothing
            xlBook1 = Nothing
            xlSheets1 = Nothing
            xlSheet1 = Nothing
            xlRange1 = Nothing
            ' Forces collection so the runtime wrappers let go of the Excel process promptly.
            GC.Collect()
        End Try
        ds1 = Nothing
    End Function

    ''' <summary>
    ''' Writes the column names into row 1 and each data row from row 2 down, converting every value
    ''' to text with ToString. Always returns an empty string.
    ''' </summary>
    Private Function WriteData(ByVal Ds As DataSet, ByVal objCells As Excel.Range) As String
        Dim dt As DataTable = Ds.Tables(0)
        Dim iCol As Integer
        Dim iRow As Integer
        Dim ColCount As Short
        Dim RowCount As Short
        iRow = 1
        iCol = 1

        ' Column indexes are 0-based in the table but 1-based in Excel, so iCol starts at 1.
        For ColCount = 0 To dt.Columns.Count - 1
            objCells(1, iCol) = dt.Columns(ColCount).ColumnName
            iCol = iCol + 1
        Next
        iCol = 1
        iRow = iRow + 1
        For RowCount = 0 To dt.Rows.Count - 1
            iCol = 1
            For ColCount = 0 To dt.Columns.Count - 1
                ' Values are written as strings, so Excel receives weights and dates as text.
                objCells(iRow, iCol) = dt.Rows(RowCount).Item(ColCount).ToString
                iCol = iCol + 1
            Next
            iRow = iRow + 1
            ' The check runs after the row is written. Indexes 0 through 20 land on sheet rows 2
            ' through 22 before the loop stops and the message is shown.
            If RowCount = 20 Then
                General_Massage(" You have Permission to Export Only 20 Ticket")
                Exit For
            End If
        Next
        dt = Nothing
        Return ""
    End Function

#End Region

#Region " Export In CSV "

    ''' <summary>
    ''' Queries tblSlip like Export_In_Excel, but writes plain text lines. Each value is followed by
    ''' ", ", and commas inside values become "-". Returns True once the file is closed.
    ''' </summary>
    Private Function Exports_In_CSV(Optional ByVal sString As String = "") As Boolean
        Exports_In_CSV = False
        Try
            Pr.Maximum = 100
            Pr.Visible = True

            Dim ds1 As DataSet
            Dim row1, col1, col_no As Integer

            ds1 = New DataSet
            Dim line As String
            ' The separator is appended after every value, including the last. For example, a row
            ' with "A,B" and 5 becomes "A-B, 5, ".
            Dim sSeperator As String = ", "
            Dim fs As System.IO.FileStream = Nothing 'the new file which is creating or opening
            Dim sFilePath As String = txtFilePath.Text
            Dim sVal_Str As String = ""

            ' Same inclusive date or ticket filter as the Excel writer.
            If ops_Date_Wise.Checked = True Then
                sVal_Str = " Where CoCode =" & CoCode & _
                    " And GrossDate >= " & _
                                    DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & _
                             "  And GrossDate <= " & _
                                    DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & "  "
            Else
                sVal_Str = " Where CoCode =" & CoCode & _
                    " And Ticket_No >= " & Val(txtFrom_No.Text) & _
                             "  And Ticket_No <= " & Val(txtTo_No.Text) & "  "
            End If

            Dim sQry As String = ""

            ' The fallback list leaves the dates unformatted, so their text comes from the
            ' ToString of the returned values.
            If sString = "" Then
                sQry = " Select  Ticket_No as [Ticket No], Party_Name as [" & sParty_Text & "], " & _
                    " GrossWt, TareWt, NetWt, GrossDate, GrossTime, TareDate, TareTime, " & _
                    " Item_Name as [" & sItem_Text & "], Vehicle_No as [" & sVehicle_Text & "], " & _
                    " Field01_Name as [" & sField01_Text & "], Field02_Name as [" & sField02_Text & "], " & _
                    " Field03_Name as [" & sField03_Text & "], Pcs as [" & sPcsText & "], " & _
                    " Field04_Name as [" & sField04_Text & "], Field05_Name as [" & sField05_Text & "], " & _
                    " Field06_Name as [" & sField06_Text & "], Charges as [" & sCharges_Text & "] " & _
                    " From tblSlip " & sVal_Str
            Else
                sQry = " Select " & sString & " From tblSlip " & sVal_Str
            End If

            ds1 = FillDataTable(sQry, "tbl", ds1, 3)

            ' Exit Function here leaves Pr visible; the export click handler hides it afterwards.
            If ds1.Tables(0).Rows.Count <= 0 Then
                MsgBox("Data Not Found")
                Exit Function
            End If

            line = ""
            fs = Nothing

            ' StreamWriter with append set to False truncates or creates the file anyway, so this
            ' step only matters for the empty-file case.
            If File.Exists(sFilePath) = False Then
                fs = File.Create(sFilePath)
                fs.Flush()
                fs.Close()
            End If

            fs = Nothing
            Using fle As New IO.StreamWriter(sFilePath, False)
                ' The header line is built from the column names and ends with the same trailing
                ' separator.
                For col1 = 0 To ds1.Tables(0).Columns.Count - 1
                    line = line + ds1.Tables(0).Columns(col1).ToString & sSeperator
                Next
                fle.Write(line & vbNewLine)
                For row1 = 0 To ds1.Tables(0).Rows.Count - 1
                    line = ""
                    For col_no = 0 To ds1.Tables(0).Columns.Count - 1
                        ' Replacing commas stops a value from splitting into extra columns,
                        ' because no quoting is done.
                        line = line + Replace((ds1.Tables(0).Rows(row1).Item(col_no).ToString), ",", "-") + sSeperator
                    Next
                    fle.WriteLine("{0}", line)
                Next
                fle.Flush()
                fle.Close()
            End Using

            ds1 = Nothing
            Pr.Visible = False
            Exports_In_CSV = True
        Catch ex As Exception
            Pr.Visible = False
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Fixed-column variant of Exports_In_CSV. It includes AutoManual and WeighType, uses raw
    ''' column names instead of captions, and formats both dates as dd/MM/yyyy in the query. The
    ''' writing loop is the same.
    ''' </summary>
    Private Function Exports_In_CSV_ObmeVan() As Boolean
        Exports_In_CSV_ObmeVan = False
        Try
            Pr.Maximum = 100
            Pr.Visible = True

            Dim ds1 As DataSet
            Dim row1, col1, col_no As Integer

            ds1 = New DataSet
            Dim line As String
            Dim sSeperator As String = ", "
            Dim fs As System.IO.FileStream = Nothing 'the new file which is creating or opening
            Dim sFilePath As String = txtFilePath.Text
            Dim sVal_Str As String = ""

            If ops_Date_Wise.Checked = True Then
                sVal_Str = " Where CoCode =" & CoCode & _
                    " And GrossDate >= " & _
                                    DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & _
                             "  And GrossDate <= " & _
                                    DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & "  "
            Else
                sVal_Str = " Where CoCode =" & CoCode & _
                    " And Ticket_No >= " & Val(txtFrom_No.Text) & _
                             "  And Ticket_No <= " & Val(txtTo_No.Text) & "  "
            End If

            ' The column list ignores the tblField_Setting flags and captions.
            Dim sQry As String = "  Select Ticket_No, GrossWt, TareWt, NetWt, " & _
                " Format(TareDate, 'dd/MM/yyyy') as TareDate, TareTime, " & _
                "Format(GrossDate, 'dd/MM/yyyy') as GrossDate, GrossTime, " & _
                "AutoManual, WeighType,  Party_Name, Item_Name, Vehicle_No, Charges, " & _
                " Field01_Name, Field02_Name, Field03_Name " & _
                " From tblSlip " & sVal_Str

            ds1 = FillDataTable(sQry, "tbl", ds1, 3)

            If ds1.Tables(0).Rows.Count <= 0 Then
                MsgBox("Data Not Found")
                Exit Function
            End If

            line = ""
            fs = Nothing

            If File.Exists(sFilePath) = False Then
                fs = File.Create(sFilePath)
                fs.Flush()
                fs.Close()
            End If

            fs = Nothing
            Using fle As New IO.StreamWriter(sFilePath, False)
                For col1 = 0 To ds1.Tables(0).Columns.Count - 1
                    line = line + ds1.Tables(0).Columns(col1).ToString & sSeperator
                Next
                fle.Write(line & vbNewLine)
                For row1 = 0 To ds1.Tables(0).Rows.Count - 1
                    line = ""
                    For col_no = 0 To ds1.Tables(0).Columns.Count - 1
                        line = line + Replace((ds1.Tables(0).Rows(row1).Item(col_no).ToString), ",", "-") + sSeperator
                    Next
                    fle.WriteLine("{0}", line)
                Next
                fle.Flush()
                fle.Close()
            End Using

            ds1 = Nothing
            Pr.Visible = False
            Exports_In_CSV_ObmeVan = True
        Catch ex As Exception
            Pr.Visible = False
            MsgBox(ex.Message)
        End Try
    End Function

#End Region

#Region " Export For Ixteto "

    ''' <summary>
    ''' Builds a workbook where each record is one row of cells. Every value is followed by a "Tab"
    ''' cell, except the last, and the row ends with a "*DN" cell. Rows are ordered by Ticket_No,
    ''' and the file is saved at txtFilePath.
    ''' </summary>
    Private Function Exports_For_Ixteto() As Boolean
        Exports_For_Ixteto = False
        Dim ds1 As DataSet

        Dim xlApp1 As Excel.Application
        Dim xlBook1 As Excel.Workbook
        Dim xlBooks1 As Excel.Workbooks = Nothing
        Dim xlSheets1 As Excel.Sheets = Nothing
        Dim xlSheet1 As Excel.Worksheet = Nothing
        Dim xlRange1 As Excel.Range = Nothing
        Dim iRow As Integer

        ' Excel starts before the query here, so every exit, including no data, must pass through
        ' the Finally below.
        xlApp1 = New Excel.Application()
        xlApp1.Visible = False
        xlApp1.DisplayAlerts = False 'suppress all alert messages 
        xlBook1 = xlApp1.Workbooks.Add

        Try
            ' Passed to the database Format function so GrossDate comes back as text such as a
            ' two-digit day, abbreviated month and four-digit year.
            Dim sDate_Format As String = "dd-mmm-yyyy"

            Dim Val_Str As String = ""

            If ops_Date_Wise.Checked = True Then
                Val_Str = " Where CoCode =" & CoCode & _
                    " And GrossDate >= " & _
                                    DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & _
                             "  And GrossDate <= " & _
                                    DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & "  "
            Else
                Val_Str = " Where CoCode =" & CoCode & _
                    " And Ticket_No >= " & Val(txtFrom_No.Text) & _
                             "  And Ticket_No <= " & Val(txtTo_No.Text) & "  "
            End If

            ' Fourteen columns with fixed English aliases for sequence, date and weights, and
            ' captions for the rest.
            Dim sQr1 As String = " Select  Ticket_No as [Sequence], " & _
                                    " Pcs as [" & sPcsText & "], Format(GrossDate, """ & sDate_Format & """) as [Date] , " & _
                                    " Field02_Name as [" & sField02_Text & "], Party_Name as [" & sParty_Text & "],  Item_Name as [" & sItem_Text & "], " & _
                                    " Field03_Name as [" & sField03_Text & "],  TareWt as [Tare Weight], GrossWt as [Gross Weight], " & _
                                    " NetWt as [Net Weight],  Field05_Name as [" & sField05_Text & "], Field01_Name as [" & sField01_Text & "], " & _
                                    " Vehicle_No as [" & sVehicle_Text & "],   " & _
                                    " Field06_Name as [" & sField06_Text & "]  " & _
                                    " From tblSlip " & Val_Str & " Order By Ticket_No "

            ds1 = New DataSet

            ds1 = FillDataTable(sQr1, "tbl", ds1, 3)

            If ds1.Tables(0).Rows.Count <= 0 Then
                MsgBox("Data Not Found")
                ' Leaving from inside the Try still runs the Finally, so Excel is quit and
                ' released.
                Exit Function
            End If

            Dim sName As String = txtFilePath.Text

            ' The workbook is saved once to set its path, then saved again after filling.
            xlBook1.SaveAs(sName, Excel.XlFileFormat.xlWorkbookNormal)

            xlBooks1 = xlApp1.Workbooks

            xlBook1 = xlBooks1.Item(1)
            xlSheets1 = xlBook1.Worksheets
            xlSheet1 = xlSheets1.Item(1)
            xlSheet1.Name = "Complain List Of "

            xlSheet1.Range("A1", "Z1").Font.Bold = True

            xlRange1 = xlSheet1.Cells

            Dim sQry1 As String = ""

            With ds1.Tables(0)
                iRow = 1
                Dim iCol As Integer = 1
                ' Each header name is followed by a blank cell so names line up with the value
                ' columns. With 3 columns, names go to A, C and E, and B, D and F stay empty.
                For ColCount = 0 To .Columns.Count - 1
                    xlRange1(1, iCol) = .Columns(ColCount).ColumnName
                    iCol = iCol + 1
                    xlRange1(1, iCol) = ""
                    iCol = iCol + 1
                Next
                iRow = 1
                iRow = iRow + 1

                For Rowcount = 0 To .Rows.Count - 1
                    iCol = 1
                    For ColCount = 0 To .Columns.Count - 1
                        ' A leading apostrophe makes Excel store the cell as text, so a code such
                        ' as 007 keeps its zeros.
                        If .Columns(ColCount).ColumnName = "Item Code" Then
                            sQry1 = "'" & .Rows(Rowcount).Item(ColCount).ToString
                        Else
                            sQry1 = .Rows(Rowcount).Item(ColCount).ToString
                        End If
                        xlRange1(iRow, iCol) = sQry1
                        iCol = iCol + 1
                        ' The "Tab" marker is skipped after the last column. With 3 columns the
                        ' data fills A, C and E, "Tab" goes in B and D, and "*DN" goes in F.
                        If .Columns.Count - 1 <> ColCount Then
                            xlRange1(iRow, iCol) = "Tab"
                            iCol = iCol + 1
                        End If
                    Next
                    ' iCol already points one past the last value, so the end marker takes the
                    ' next free cell.
                    xlRange1(iRow, iCol) = "*DN"
                    iRow = iRow + 1
                Next
            End With

            ' With 14 columns the header spans 28 cells, but bolding and AutoFit cover A to Z
            ' only.
            xlSheet1.Range("A1", "Z1").EntireColumn.AutoFit()
            xlSheet1.SaveAs(sName)

            ds1 = Nothing

            Exports_For_Ixteto = True
        Catch ex As Exception
            ' The error is swallowed with no message, so the function just returns False.
            Pr.Visible = False
        Finally
            'quit application
            xlApp1.Quit()
            'Release COM object
            If Marshal.IsComObject(xlRange1) Then Marshal.ReleaseComObject(xlRange1)
            ' These releases are not null-checked, unlike in Export_In_Excel. They run in reverse
            ' order of acquisition after Quit.
            If Marshal.IsComObject(xlSheet1) Then Marshal.ReleaseComObject(xlSheet1)
            If Marshal.IsComObject(xlSheets1) Then Marshal.ReleaseComObject(xlSheets1)
            If Marshal.IsComObject(xlBook1) Then Marshal.ReleaseComObject(xlBook1)
            If Marshal.IsComObject(xlBooks1) Then Marshal.ReleaseComObject(xlBooks1)
            If Marshal.IsComObject(xlApp1) Then Marshal.ReleaseComObject(xlApp1)
            'Release object references.
            xlApp1 = Nothing
            xlBooks1 = Nothing
            xlBook1 = Nothing
            xlSheets1 = Nothing
            xlSheet1 = Nothing
            xlRange1 = Nothing
            GC.Collect()
        End Try
    End Function

#End Region

#Region " Import Browse Click "

    ''' <summary>
    ''' Offers a save dialog whose filter matches iFormat_Type. The chosen path goes into
    ''' txtFilePath, which every writer reads. Cancel leaves the current path unchanged.
    ''' </summary>
    Private Sub btnImptBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImptBrowse.Click
        Try
            Dim sfDialog As New SaveFileDialog

            ' For any other format value no filter is set, so the dialog shows all files.
            If iFormat_Type = 0 Then
                sfDialog.Filter = "Excel Files(*.xls)|*.xls"
            ElseIf iFormat_Type = 1 Then
                sfDialog.Filter = "TEXT Files(*.txt)|*.txt"
            ElseIf iFormat_Type = 2 Then
                sfDialog.Filter = "CSV Files(*.csv)|*.csv"
            End If

            If sfDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtFilePath.Text = sfDialog.FileName
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Loads captions and visibility flags from tblField_Setting into the form fields used by the
    ''' column lists.
    ''' </summary>
    Private Sub Get_Lable_Text()
        ' Reads every row of tblField_Setting and, for each known Field_Name, stores its IsVisible
        ' flag and Field_Text caption. If a name appears twice, the later row wins. Names with no
        ' row keep their default values.
        Try
            Dim ds As New DataSet
            Dim iMaxFields As Integer = 10

            ' Uses the class-level sQry, so any previous value is overwritten.
            sQry = " select *  From tblField_Setting "
            ds = FillDataTable(sQry, "tblFld", ds, 3)
            If ds.Tables("tblFld").Rows.Count > 0 Then
                For RowCount = 0 To ds.Tables("tblFld").Rows.Count - 1

                    ' Field_Name is compared with "=" under the file's Option Compare setting, so
                    ' case-sensitivity follows that setting.
                    If ds.Tables("tblFld").Rows(RowCount)("Field_Name") = "Party_Name" Then
                        ' IsVisible is converted implicitly to Boolean, so the column must hold a
                        ' value convertible to True or False.
                        bln_Party_IsVisible = ds.Tables("tblFld").Rows(RowCount)("IsVisible")
                        sParty_Text = ds.Tables("tblFld").Rows(RowCount)("Field_Text")

                    End If
                    If ds.Tables("tblFld").Rows(RowCount)("Field_Name") = "Item_Name" Then
                        bln_Item_IsVisible = ds.Tables("tblFld").Rows(RowCount)("IsVisible")
                        sItem_Text = ds.Tables("tblFld").Rows(RowCount)("Field_Text")
                    End If

                    If ds.Tables("tblFld").Rows(RowCount)("Field_Name") = "Vehicle_No" Then
                        bln_Vehicle_IsVisible = ds.Tables("tblFld").Rows(RowCount)("IsVisible")
                        sVehicle_Text = ds.Tables("tblFld").Rows(RowCount)("Field_Text")
                    End If

                    If ds.Tables("tblFld").Rows(RowCount)("Field_Name") = "Field01_Name" Then
                        bln_Field01_IsVisible = ds.Tables("tblFld").Rows(RowCount)("IsVisible")
                        sField01_Text = ds.Tables("tblFld").Rows(RowCount)("Field_Text")
                    End If

                    If ds.Tables("tblFld").Rows(RowCount)("Field_Name") = "Field02_Name" Then
                        bln_Field02_IsVisible = ds.Tables("tblFld").Rows(RowCount)("IsVisible")
                        sField02_Text = ds.Tables("tblFld").Rows(RowCount)("Field_Text")
                    End If

                    If ds.Tables("tblFld").Rows(RowCount)("Field_Name") = "Field03_Name" Then
                        bln_Field03_IsVisible = ds.Tables("tblFld").Rows(RowCount)("IsVisible")
                        sField03_Text = ds.Tables("tblFld").Rows(RowCount)("Field_Text")
                    End If

                    If ds.Tables("tblFld").Rows(RowCount)("Field_Name") = "Pcs" Then
                        bln_Pcs_IsVisible = ds.Tables("tblFld").Rows(RowCount)("IsVisible")
                        sPcsText = ds.Tables("tblFld").Rows(RowCount)("Field_Text")
                    End If

                    If ds.Tables("tblFld").Rows(RowCount)("Field_Name") = "Field04_Name" Then
                        bln_Field04_IsVisible = ds.Tables("tblFld").Rows(RowCount)("IsVisible")
                        sField04_Text = ds.Tables("tblFld").Rows(RowCount)("Field_Text")
                    End If

                    If ds.Tables("tblFld").Rows(RowCount)("Field_Name") = "Field05_Name" Then
                        bln_Field05_IsVisible = ds.Tables("tblFld").Rows(RowCount)("IsVisible")
                        sField05_Text = ds.Tables("tblFld").Rows(RowCount)("Field_Text")
                    End If

                    If ds.Tables("tblFld").Rows(RowCount)("Field_Name") = "Field06_Name" Then
                        bln_Field06_IsVisible = ds.Tables("tblFld").Rows(RowCount)("IsVisible")
                        sField06_Text = ds.Tables("tblFld").Rows(RowCount)("Field_Text")
                    End If

                    If ds.Tables("tblFld").Rows(RowCount)("Field_Name") = "Charges" Then
                        bln_Charges_IsVisible = ds.Tables("tblFld").Rows(RowCount)("IsVisible")
                        sCharges_Text = ds.Tables("tblFld").Rows(RowCount)("Field_Text")
                    End If
                Next

            End If
            ds = Nothing

            ' SlipEntryDateVisibleInReports equal to 1 gives True; any other value gives False.
            blnDateIsVisible = IIf(GetSettingValues("SlipEntryDateVisibleInReports", 0) = 1, True, False)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Shows only the input group that matches the filter mode, so the writers, which check
    ''' ops_Date_Wise, read the fields the user can see.
    ''' </summary>
    Private Sub ops_Date_Wise_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ops_Date_Wise.CheckedChanged
        If ops_Date_Wise.Checked = True Then
            grp_Date.Visible = True
            grp_Ticket_wise.Visible = False
        Else
            grp_Date.Visible = False
            grp_Ticket_wise.Visible = True
        End If
    End Sub
End Class
End Namespace
