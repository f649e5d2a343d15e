' Exports a query result to an Excel workbook through COM automation or to a delimited text file,
' and turns slip field names into SQL alias clauses. Both exports run the given SQL through
' clsConnection.FillDataTable into a table named "tbl" and stop with a message when it has no
' rows. Each writes the company name and GetMainHrading as a title block, renames weight, date and
' time headers through Change_Gross_Tare_Label, and adds totals when sReportName is
' Rep_Slip_Register. Get_Report_Field_Setting_Value refills the shared sF0..sF7 and total strings
' from tblReport_Field_Setting using the form-level Ds and Dw, and runs again each time the field
' settings dialog closes.
Imports System.Math

Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel

Imports NPOI.HSSF.UserModel

Imports NPOI.POIFS.FileSystem


Imports System.Data.OleDb


Imports NPOI.SS.UserModel
Imports NPOI.SS.Util
Imports UserControlLibrery
Imports UsrRegister

Namespace ZenmeVo
Partial Public Class FrmAnalysisReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a "column As label" fragment for a select list, taking labels from ModField_Label or
    ''' fixed bracketed text; a name not listed, or an empty one, gives "". Example: "Vehicle_No"
    ''' gives "Vehicle_No As " followed by ModField_Label.sVehicle_Text.
    ''' </summary>
    Private Function Get_Customize_Slip_Field_Lable(ByVal sFld As String) As String


        Get_Customize_Slip_Field_Lable = ""

        If sFld = "" Then Exit Function

        If sFld = "Ticket_No" Then
            Get_Customize_Slip_Field_Lable = sFld & " As [Ticket_No] "
        ElseIf sFld = "Party_Name" Then
            Get_Customize_Slip_Field_Lable = sFld & " As " & ModField_Label.sParty_Text
        ElseIf sFld = "Supplier_Name" Then
            Get_Customize_Slip_Field_Lable = sFld & " As " & ModField_Label.sSupplier_Text
        ElseIf sFld = "Item_Name" Then
            Get_Customize_Slip_Field_Lable = sFld & " As " & ModField_Label.sItem_Text
        ElseIf sFld = "Vehicle_No" Then
            Get_Customize_Slip_Field_Lable = sFld & " As " & ModField_Label.sVehicle_Text
        ElseIf sFld = "Field01_Name" Then
            Get_Customize_Slip_Field_Lable = sFld & " As " & ModField_Label.sField01_Text
        ElseIf sFld = "Field02_Name" Then
            Get_Customize_Slip_Field_Lable = sFld & " As " & ModField_Label.sField02_Text
        ElseIf sFld = "Field03_Name" Then
            Get_Customize_Slip_Field_Lable = sFld & " As " & ModField_Label.sField03_Text
        ElseIf sFld = "Field04_Name" Then
            Get_Customize_Slip_Field_Lable = sFld & " As " & ModField_Label.sField04_Text
        ElseIf sFld = "Field05_Name" Then
            Get_Customize_Slip_Field_Lable = sFld & " As " & ModField_Label.sField05_Text
        ElseIf sFld = "Field06_Name" Then
            Get_Customize_Slip_Field_Lable = sFld & " As " & ModField_Label.sField06_Text
        ElseIf sFld = "Pcs" Then
            Get_Customize_Slip_Field_Lable = sFld & " As " & ModField_Label.sPcsText
        ElseIf sFld = "Charges" Then
            Get_Customize_Slip_Field_Lable = sFld & " As " & ModField_Label.sCharges_Text
        ElseIf sFld = "GrossDate_T" Then
            ' IIf evaluates both arguments, so ResourceString("Gross_Date") is called even when
            ' the fixed English alias is chosen; when iLanguage_Type is 0 the resource text is
            ' appended straight after the field name.
            Get_Customize_Slip_Field_Lable = sFld & IIf(iLanguage_Type <> 0, " As [Gross Date]", ResourceString("Gross_Date"))
        ElseIf sFld = "TareDate_T" Then
            Get_Customize_Slip_Field_Lable = sFld & " As [Tare Date]"
        ElseIf sFld = "Net_Date_T" Then
            Get_Customize_Slip_Field_Lable = sFld & " As [Net Date]"
        ElseIf sFld = "EntryDate" Then
            Get_Customize_Slip_Field_Lable = sFld & " As [Entry Date]"
        ElseIf sFld = "GrossWt" Then
            Get_Customize_Slip_Field_Lable = sFld & " As [Gross Weight]"
        ElseIf sFld = "TareWt" Then
            Get_Customize_Slip_Field_Lable = sFld & " As [Tare Weight]"
        ElseIf sFld = "NetWt" Then
            Get_Customize_Slip_Field_Lable = sFld & " As [Net Weight]"
        ElseIf sFld = "Deduction_wt" Then
            Get_Customize_Slip_Field_Lable = sFld & " As [Deduction Weight]"
        ElseIf sFld = "Final_Weight_After_Deduction" Then
            Get_Customize_Slip_Field_Lable = sFld & " As [Final Weight]"
        ElseIf sFld = "Price" Then
            Get_Customize_Slip_Field_Lable = sFld & " As [Price]"
        ElseIf sFld = "Amount" Then
            Get_Customize_Slip_Field_Lable = sFld & " As [Amount]"
        ElseIf sFld = "MAC_Id" Then
            Get_Customize_Slip_Field_Lable = sFld & " As [MAC Id]"
        End If

        ' For database type 2 every bracket becomes a double quote, so "[Tare Date]" turns into
        ' "Tare Date" in double quotes; any brackets inside ModField_Label texts are replaced too.
        If clsComp.pDataBase_Type = 2 Then

            If Get_Customize_Slip_Field_Lable <> "" Then
                Get_Customize_Slip_Field_Lable = Get_Customize_Slip_Field_Lable.Replace("[", """")
                Get_Customize_Slip_Field_Lable = Get_Customize_Slip_Field_Lable.Replace("]", """")
            End If
        End If

    End Function

#Region "Export Excel"

    ''' <summary>
    ''' Returns True only after the filled sheet has been saved; an empty result shows "Data Not
    ''' Found" and returns False. The workbook is saved once empty, optionally with a password, then
    ''' filled and saved again under the same name.
    ''' </summary>
    Private Function Export_In_Excel(Optional ByVal sString As String = "", Optional ByVal sFile_Path As String = "") As Boolean

        Export_In_Excel = False

        Dim Ds As New DataSet
        ' The table is named "tbl" because WriteData reads its totals from Ds.Tables("tbl").
        Ds = clsConnection.FillDataTable(sString, "tbl", Ds, 3, True)

        If Ds.Tables(0).Rows.Count <= 0 Then
            MsgBox("Data Not Found")

        Else
            Dim oExcel As Excel.Application
            Dim oBooks As Excel.Workbooks = Nothing
            Dim oBook As Excel.Workbook
            Dim oSheets As Excel.Sheets = Nothing
            Dim oSheet As Excel.Worksheet = Nothing
            Dim cell As Excel.Range = Nothing

            'create Excel instance
            oExcel = New Excel.Application
            oExcel.Visible = False
            oExcel.DisplayAlerts = False

            'create/open new workbook
            oBook = oExcel.Workbooks.Add()
            Try

                Dim FileName As String = sFile_Path
                ' The setting is read as a string and passed to CBool, so "0" gives False; a value
                ' CBool cannot convert raises an error that the Catch below reports.
                Dim bIsPswProtectRequired As Boolean = CBool(GetSettingValues("Active_Export_Excel_File_Password_With_Protected", "0"))
                If bIsPswProtectRequired Then
                    Dim pwd As String = GetSettingValues("Excel_File_Password", "")
                    oBook.SaveAs(FileName, Excel.XlFileFormat.xlWorkbookNormal,
                                Password:=pwd)
                Else
                    oBook.SaveAs(FileName, Excel.XlFileFormat.xlWorkbookNormal)
                End If
                oBooks = oExcel.Workbooks
                ' The Excel instance is new and holds only the workbook added above, so index 1 is
                ' that same workbook.
                oBook = oBooks(1)

                oSheets = oBook.Worksheets
                oSheet = oSheets(1)
                '***change the name
                oSheet.Name = "Sheet1"

                ' Row 1 is where WriteData puts the company name; the column headers themselves go
                ' on row 4.
                oSheet.Range("A1", "Z1").Font.Bold = True


                cell = oSheet.Cells
                WriteData(Ds, cell)

                ' Column A is skipped because it holds the long title texts of rows 1 and 2, which
                ' would widen it.
                oSheet.Range("B1", "Z1").EntireColumn.AutoFit()

                ' Saving again to FileName writes the data into the file already created;
                ' DisplayAlerts is False, so Excel shows no overwrite prompt.
                oSheet.SaveAs(FileName)
                Export_In_Excel = True
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally

                ' Quit runs even after an error. Every COM reference is then released and
                ' GC.Collect runs, so no Excel process is left holding the file. An Excel without
                ' COM (the stand-in under Mono) hands out plain objects, with nothing to release.
                oExcel.Quit()
                ' References are released from the innermost object outwards, and each only if it
                ' was assigned before any error.
                If cell IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(cell) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(cell)
                If oSheet IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(oSheet) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(oSheet)
                If oSheets IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(oSheets) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(oSheets)
                If oBook IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(oBook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(oBook)
                If oBooks IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(oBooks) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(oBooks)
                If System.Runtime.InteropServices.Marshal.IsComObject(oExcel) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(oExcel)
                oExcel = Nothing
                oBooks = Nothing
                oBook = Nothing
                oSheets = Nothing
                oSheet = Nothing
                cell = Nothing
                GC.Collect()
            End Try
            Ds = Nothing
        End If
    End Function

    ''' <summary>
    ''' Fills cells by 1-based row and column: company name on row 1, heading on row 2, row 3 blank,
    ''' headers on row 4, data from row 5. Example: three data rows fill rows 5 to 7, Row ends at 8,
    ''' totals go on row 10 and the count on row 11. Always returns "".
    ''' </summary>
    Private Function WriteData(Ds As DataSet, objCells As Excel.Range) As String
        Dim Row As Integer
        Dim col As Integer
        Dim i As Integer
        Dim j As Integer
        Dim dt1 As System.Data.DataTable
        dt1 = Ds.Tables(0)
        objCells(1, 1) = clsComp.pCompNm
        objCells(2, 1) = GetMainHrading()
        objCells(3, 1) = ""
        Row = 4
        col = 1
        'write header columns
        Dim sVal As String = ""
        For i = 0 To dt1.Columns.Count - 1
            sVal = dt1.Columns(i).ColumnName
            ' Only these six raw column names are relabelled; every other header keeps its column
            ' name.
            If sVal = "GrossWt" Then
                sVal = Change_Gross_Tare_Label("Gross_Weight")
            End If
            If sVal = "TareWt" Then
                sVal = Change_Gross_Tare_Label("Tare_Weight")
            End If
            If sVal = "GrossDate" Then
                sVal = Change_Gross_Tare_Label("Gross_Date")
            End If
            If sVal = "TareDate" Then
                sVal = Change_Gross_Tare_Label("Tare_Date")
            End If
            If sVal = "GrossTime" Then
                sVal = Change_Gross_Tare_Label("Gross_Time")
            End If
            If sVal = "TareTime" Then
                sVal = Change_Gross_Tare_Label("Tare_Time")
            End If

            objCells(Row, col) = sVal
            col = col + 1

        Next
        col = 1
        Row = Row + 1
        'write data rows
        For i = 0 To dt1.Rows.Count - 1
            col = 1
            For j = 0 To dt1.Columns.Count - 1
                ' Every value is written as its ToString text, so numbers and dates reach the
                ' sheet as strings.
                objCells(Row, col) = dt1.Rows(i)(j).ToString()
                col = col + 1
            Next
            Row = Row + 1
        Next
        If sReportName = Rep_Slip_Register Then
            Row = Row + 2
            objCells(Row, 1) = "Total"
            ' These Compute calls need GrossWt, TareWt, NetWt and Ticket_No columns in the result;
            ' a missing column raises an error that Export_In_Excel catches. Compute returns
            ' DBNull when no row passes the filter.
            objCells(Row, 2) = Ds.Tables("tbl").Compute("sum(GrossWt)", "GrossWt <> 0")
            objCells(Row, 3) = Ds.Tables("tbl").Compute("sum(TareWt)", "TareWt <> 0")
            objCells(Row, 4) = Ds.Tables("tbl").Compute("sum(NetWt)", "NetWt <> 0")


            objCells(Row + 1, 1) = "No Of Count"
            objCells(Row + 1, 2) = Ds.Tables("tbl").Compute("Count(Ticket_No)", "Ticket_No <> 0")
        End If


        dt1 = Nothing
        WriteData = ""
    End Function

    ''' <summary>
    ''' Writes a tab-separated Unicode file when iLanguage_Type is not 0, otherwise a ", "-separated
    ''' file in the default code page. Returns True on success; an empty result exits with False and
    ''' leaves the progress bar visible.
    ''' </summary>
    Private Function Exports_In_CSV(Optional ByVal sString As String = "", Optional ByVal sFile_Path As String = "") As Boolean
        Exports_In_CSV = False


        Try
            Pr.Maximum = 100
            Pr.Visible = True


            Dim Ds As New DataSet

            Dim sComma As String = ""
            If iLanguage_Type <> 0 Then
                sComma = vbTab
            Else
                sComma = ", "
            End If


            Dim strPartyName As String = ""
            Dim strLine As String

            Dim path As String = sFile_Path
            Ds = clsConnection.FillDataTable(sString, "tbl", Ds, 3, True)

            If Ds.Tables(0).Rows.Count <= 0 Then
                MsgBox("Data Not Found")


                Exit Function
            End If

            strLine = ""

            Dim MydataStream As FileStream = Nothing


            ' Creating the file here is not needed for the writer below, which opens with append
            ' False and replaces any existing content.
            If Not File.Exists(path) Then


                MydataStream = File.Create(path)
                MydataStream.Flush()
                MydataStream.Close()
            End If

            MydataStream = Nothing


            'Update for Title Heading 
            strLine = clsComp.pCompNm & vbCrLf
            strLine = strLine & GetMainHrading() & vbCrLf
            strLine = strLine & vbCrLf

            'Update for rename header columns for Language

            If iLanguage_Type <> 0 Then
                ' Translation runs before the GrossWt/TareWt checks below, so a column that
                ' ResourceString renamed is written with its translated name instead.
                For i As Integer = 0 To Ds.Tables(0).Columns.Count - 1
                    Dim sTmp As String = ResourceString(Ds.Tables(0).Columns(i).ColumnName.ToString)
                    If sTmp <> "" Then
                        Ds.Tables(0).Columns(i).ColumnName = sTmp
                    End If
                Next
            End If


            Dim strTmp As String = ""
            ' IIf returns Object, so the encoding is picked at run time; Encoding.Unicode writes
            ' UTF-16 with a byte order mark.
            Using sw As New StreamWriter(path, False, IIf(iLanguage_Type <> 0, System.Text.Encoding.Unicode, System.Text.Encoding.Default))

                'Use Comma for Other Language
                For i As Integer = 0 To Ds.Tables(0).Columns.Count - 1

                    strTmp = Ds.Tables(0).Columns(i).ToString
                    If strTmp = "GrossWt" Then
                        strTmp = Change_Gross_Tare_Label("Gross_Weight")
                    End If
                    If strTmp = "TareWt" Then
                        strTmp = Change_Gross_Tare_Label("Tare_Weight")
                    End If
                    If strTmp = "GrossDate" Then
                        strTmp = Change_Gross_Tare_Label("Gross_Date")
                    End If
                    If strTmp = "TareDate" Then
                        strTmp = Change_Gross_Tare_Label("Tare_Date")
                    End If
                    If strTmp = "GrossTime" Then
                        strTmp = Change_Gross_Tare_Label("Gross_Time")
                    End If
                    If strTmp = "TareTime" Then
                        strTmp = Change_Gross_Tare_Label("Tare_Time")
                    End If
                    strLine = strLine & strTmp & sComma
                    strTmp = ""


                Next
                sw.Write(strLine & vbCrLf)

                For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                    strLine = ""

                    ' Groups rows by their first column, so the rows must arrive sorted by it. A
                    ' row whose first value matches the previous row gets five empty separators in
                    ' place of columns 0 to 4. After the last row of each group a "Total" line
                    ' follows with the sums of GrossWt, TareWt and NetWt for that value. Example:
                    ' first values A, A, B: row 0 is written in full, row 1 is indented, a Total
                    ' line for A follows it, and row 2 is written in full with a Total line for B.
                    If sReportName = Rep_Multi_Wt_Slip_Register_Report Then

                        If i = 0 Then
                            For iCol As Integer = 0 To Ds.Tables(0).Columns.Count - 1
                                ' Values are trimmed, upper-cased and have commas replaced by "-",
                                ' so no value adds a column.
                                strLine = strLine.ToUpper & Replace(Ds.Tables(0).Rows(i)(iCol).ToString.Trim.ToUpper, ",", "-") & sComma
                            Next
                        Else

                            If Ds.Tables(0).Rows(i)(0).ToString() = Ds.Tables(0).Rows(i - 1)(0).ToString() Then

                                strLine = sComma & sComma & sComma & sComma & sComma
                                For iCol As Integer = 5 To Ds.Tables(0).Columns.Count - 1
                                    strLine = strLine.ToUpper & Replace(Ds.Tables(0).Rows(i)(iCol).ToString.Trim.ToUpper, ",", "-") & sComma
                                Next
                            Else
                                For iCol As Integer = 0 To Ds.Tables(0).Columns.Count - 1
                                    strLine = strLine.ToUpper & Replace(Ds.Tables(0).Rows(i)(iCol).ToString.Trim.ToUpper, ",", "-") & sComma
                                Next
                            End If

                        End If
                        strPartyName = Ds.Tables(0).Rows(i)(0).ToString
                        If i = Ds.Tables(0).Rows.Count - 1 Then
                            strLine = strLine & vbCrLf
                            strLine = strLine & Replace("Total", ", ", "-") & sComma & sComma & sComma & sComma & sComma & sComma
                            ' Apostrophes are doubled so a name such as O'Neil still forms a valid
                            ' filter string literal for Compute.
                            strLine = strLine & Ds.Tables(0).Compute("sum(GrossWt)", Ds.Tables(0).Columns(0).ToString & " = '" & strPartyName.Replace("'", "''") & "'") & sComma
                            strLine = strLine & Ds.Tables(0).Compute("sum(TareWt)", Ds.Tables(0).Columns(0).ToString & " = '" & strPartyName.Replace("'", "''") & "'") & sComma
                            strLine = strLine & Ds.Tables(0).Compute("sum(NetWt)", Ds.Tables(0).Columns(0).ToString & " = '" & strPartyName.Replace("'", "''") & "'") & sComma & sComma

                        ElseIf Ds.Tables(0).Rows(i)(0).ToString() <> Ds.Tables(0).Rows(i + 1)(0).ToString() Then
                            strLine = strLine & vbCrLf
                            strLine = strLine & Replace("Total", ", ", "-") & sComma & sComma & sComma & sComma & sComma & sComma
                            strLine = strLine & Ds.Tables(0).Compute("sum(GrossWt)", Ds.Tables(0).Columns(0).ToString & " = '" & strPartyName.Replace("'", "''") & "'") & sComma
                            strLine = strLine & Ds.Tables(0).Compute("sum(TareWt)", Ds.Tables(0).Columns(0).ToString & " = '" & strPartyName.Replace("'", "''") & "'") & sComma
                            strLine = strLine & Ds.Tables(0).Compute("sum(NetWt)", Ds.Tables(0).Columns(0).ToString & " = '" & strPartyName.Replace("'", "''") & "'") & sComma & sComma
                        Else
                            strPartyName = Ds.Tables(0).Rows(i)(0).ToString
                        End If
                    Else
                        For iCol As Integer = 0 To Ds.Tables(0).Columns.Count - 1
                            ' Other reports write values unchanged apart from commas turned into
                            ' "-"; the line ends with a trailing separator.
                            strLine = strLine & Replace(Ds.Tables(0).Rows(i)(iCol).ToString, ",", "-") & sComma
                        Next
                    End If

                    sw.WriteLine(("{0}"), strLine)
                Next

                'Add Total And No Of Count

                If sReportName = Rep_Slip_Register Then

                    ' WriteLine of vbCrLf writes two line breaks, leaving two blank lines before
                    ' the totals, as the Excel export leaves two empty rows.
                    sw.WriteLine(vbCrLf)

                    sw.WriteLine(("Total" & sComma & Ds.Tables("tbl").Compute("sum(GrossWt)", "GrossWt <> 0") & sComma & Ds.Tables("tbl").Compute("sum(TareWt)", "TareWt <> 0") & sComma & Ds.Tables("tbl").Compute("sum(NetWt)", "NetWt <> 0")))
                    sw.WriteLine(("No Of Count" & sComma & Ds.Tables("tbl").Compute("Count(Ticket_No)", "Ticket_No <> 0")))

                End If

                sw.Flush()
                sw.Close()
            End Using

            Ds = Nothing
            Pr.Visible = False
            Exports_In_CSV = True
        Catch ex As Exception
            Pr.Visible = False
            MsgBox(ex.Message)
        End Try
    End Function
#End Region

    ''' <summary>
    ''' The dialog is modal, so the settings are reloaded only after it closes, which refreshes the
    ''' shared sF fields with any change made there.
    ''' </summary>
    Private Sub btnField_Setting_Click(sender As Object, e As EventArgs) Handles btnField_Setting.Click
        Dim frmFieldSetting As New FrmReport_Field_Setting
        frmFieldSetting.ShowDialog()
        frmFieldSetting.Dispose()
        Get_Report_Field_Setting_Value()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Process.Start hands the link data to the shell, which opens it with the program
        ' registered for it.
        System.Diagnostics.Process.Start(e.Link.LinkData.ToString())
    End Sub

    ''' <summary>
    ''' Clears all shared field strings, then loads the enabled rows (iType 0, Setting_Value equal
    ''' to TrueValue) in Sr_No order. Rows 0 to 7 fill slots sF0 to sF7; further rows are ignored
    ''' and unfilled slots stay "". Example: a row with Field_Name "chkNetWt" gives Val1 "NetWt" and
    ''' Val "{View_Slip_ALL.NetWt}".
    ''' </summary>
    Private Sub Get_Report_Field_Setting_Value()

        Try
            sF0_Nm = ""
            sF1_Nm = ""
            sF2_Nm = ""
            sF3_Nm = ""
            sF4_Nm = ""
            sF5_Nm = ""
            sF6_Nm = ""
            sF7_Nm = ""

            sF0_Val = ""
            sF1_Val = ""
            sF2_Val = ""
            sF3_Val = ""
            sF4_Val = ""
            sF5_Val = ""
            sF6_Val = ""
            sF7_Val = ""


            sF0_Val1 = ""
            sF1_Val1 = ""
            sF2_Val1 = ""
            sF3_Val1 = ""
            sF4_Val1 = ""
            sF5_Val1 = ""
            sF6_Val1 = ""
            sF7_Val1 = ""

            sNet_Tot = ""
            sGross_Tot = ""
            sTare_Tot = ""
            sVeh_Tot = ""


            Dim strView As String = ""

            sQry = ""
            sQry = "Select * From tblReport_Field_Setting  Where iType = 0  And Setting_Value = " & TrueValue & " Order By Sr_No "
            strView = "View_Slip_ALL"


            If sQry = "" Then Exit Sub

            ' Ds is shared by the form, so its tables are cleared first to leave only the new
            ' "tbl" from this query.
            Ds.Tables.Clear()

            Ds = clsConnection.FillDataTable(sQry, "tbl", Ds, 3, True)
            Dw = New DataView(Ds.Tables("tbl"))

            Dim Net_Wt As String = ""
            Dim Gross_Wt As String = "GrossWt"


            Dim Tare_Wt As String = ""
            Dim l_Tare_Wt As String = "TareWt"

            Dim Final_Wt As String = ""
            Dim Net_Wt_aft_Deduction As String = "NetWt"


            Dim sNote As String = ""
            Dim sNote1 As String = ""
            For i As Int16 = 0 To Ds.Tables("tbl").Rows.Count - 1
                sNote = "" : sNote1 = ""

                ' "chk" is removed wherever it occurs in the name, not only at the start.
                sNote1 = Replace(Ds.Tables("tbl").Rows(i).Item("Field_Name").ToString, "chk", "")
                sNote = Replace(Ds.Tables("tbl").Rows(i).Item("Setting_Name").ToString, "chk", "")


                If i = 0 Then
                    sF0_Nm = sNote
                    sF0_Val1 = sNote1
                    sF0_Val = "{" & strView & "." & sF0_Val1 & "}"
                End If
                If i = 1 Then
                    sF1_Nm = sNote
                    sF1_Val1 = sNote1
                    sF1_Val = "{" & strView & "." & sF1_Val1 & "}"
                End If
                If i = 2 Then
                    sF2_Nm = sNote
                    sF2_Val1 = sNote1
                    sF2_Val = "{" & strView & "." & sF2_Val1 & "}"
                End If

                If i = 3 Then
                    sF3_Nm = sNote
                    sF3_Val1 = sNote1
                    sF3_Val = "{" & strView & "." & sF3_Val1 & "}"

                End If

                If i = 4 Then
                    sF4_Nm = sNote
                    sF4_Val1 = sNote1
                    sF4_Val = "{" & strView & "." & sF4_Val1 & "}"
                End If

                If i = 5 Then
                    sF5_Nm = sNote
                    sF5_Val1 = sNote1
                    sF5_Val = "{" & strView & "." & sF5_Val1 & "}"
                End If

                If i = 6 Then
                    sF6_Nm = sNote
                    sF6_Val1 = sNote1
                    sF6_Val = "{" & strView & "." & sF6_Val1 & "}"
                End If

                If i = 7 Then
                    sF7_Nm = sNote
                    sF7_Val1 = sNote1
                    sF7_Val = "{" & strView & "." & sF7_Val1 & "}"
                End If

            Next i


            ' This filter compares the stored Field_Name exactly, before the "chk" removal done in
            ' the loop above.
            Dw.RowFilter = "Field_Name ='GrossWt' "
            If Dw.Count > 0 Then

                sGross_Tot = "Sum ({" & strView & ".GrossWt})"
            End If



            Dw.RowFilter = ""
            Dw.RowFilter = "Field_Name ='TareWt' "


            If Dw.Count > 0 Then
                sTare_Tot = "Sum ({" & strView & ".TareWt})"
            End If


            Dw.RowFilter = ""
            Dw.RowFilter = "Field_Name ='NetWt' "

            If Dw.Count > 0 Then
                sNet_Tot = "Sum ({" & strView & ".NetWt})"
            End If

            Dw.RowFilter = ""
            Dw.RowFilter = "Field_Name ='Vehicle_No' "

            If Dw.Count > 0 Then
                ' Vehicles are counted, not summed, since Vehicle_No is not a weight.
                sVeh_Tot = "Count ({" & strView & ".Vehicle_No})"

            End If


            ' The filter is cleared so that later readers of the shared Dw see every loaded row.
            Dw.RowFilter = ""


        Catch ex As Exception
            ' On an error the shared fields keep whatever values were set before it.
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
End Namespace
