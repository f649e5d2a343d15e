Imports UsrRegister
Imports FastReport
Imports System.IO

Namespace ZenmeVo
Partial Public Class FrmQuery_Report
    Inherits System.Windows.Forms.Form

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        Try
            ' When Check_Validity_New returns True, Application.Exit is called to end the
            ' application.
            If Check_Validity_New() = True Then
                Application.Exit()
            End If
            ' The report layout is looked up as sReport_Path & sReportName & ".frx" before any
            ' query runs, so a missing layout costs no database round trip.
            If File.Exists(sReport_Path + sReportName + ".frx") = False Then
                MsgBox("Report File Not Found.")
                Exit Sub
            End If

            ' Get_Query_Fileter also rebuilds the form-level sFilter summary, so it must run
            ' before anything reads that summary.
            Dim sFilter As String = Get_Query_Fileter()
            sQry = ""
            Dim oDs As New DataSet
            ' The typed where text and the control filters are joined with "  And ". For example,
            ' "A.Is_Deleted = 0" plus " A.Item_Name = 'Sand' " gives "A.Is_Deleted = 0  And
            ' A.Item_Name = 'Sand' ". When either part is empty, the other is used alone.
            If sFilter = "" Then
                sFilter = txtWhere_String.Text
            Else
                sFilter = txtWhere_String.Text & IIf(txtWhere_String.Text = "", sFilter, "  And " & sFilter)
            End If
            ' " Where " is added whenever the joined filter is not empty, so the base query text
            ' must not carry its own Where clause. Order By is appended only when txtOrder_By has
            ' text.
            sQry = txtQuery_String.Text & " " & IIf(sFilter = "", "", " Where " & sFilter) & IIf(txtOrder_By.Text = "", "", " Order By " & txtOrder_By.Text)

            ' The rows are loaded into a table named "tbl", the name the report's data source is
            ' fetched by two lines below.
            oDs = clsConnection.FillDataTable(sQry, "tbl", oDs, 3, True)
            Dim report As New Report()
            report.RegisterData(oDs)
            report.GetDataSource("tbl").Enabled = True
            ' Set_Report_Parameter is called after Load, so the parameters act on the loaded
            ' layout.
            report.Load(sReport_Path + sReportName + ".frx")
            Set_Report_Parameter(report) 'Set Report Paramters.
            report.Prepare()
            ' Show(True) opens the preview modally, so Dispose runs only after the preview window
            ' is closed.
            report.Show(True)
            report.Dispose()
            oDs = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each combo is reset to "ALL" and each text box emptied, the values that Get_Query_Fileter
    ''' treats as no filter.
    ''' </summary>
    Private Sub btnClear_Filter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear_Filter.Click
        Try
            cmbParty_Name.Text = "ALL"
            cmbSupplier.Text = "ALL"
            cmbItem_Name.Text = "ALL"
            cmbVehicleName.Text = "ALL"
            cmb_Field01_Name.Text = "ALL"
            cmb_Field02_Name.Text = "ALL"
            cmb_Field03_Name.Text = "ALL"
            cmbWB_Type.Text = "ALL"
            txtField04.Clear()
            txtField05.Clear()
            txtField06.Clear()
            txtPcs.Clear()
            cmbUserName.Text = "ALL"
            cmb_Ticket_Status.Text = "ALL"
            cmbPayment_Mode.Text = "ALL"
            txtFromSlipNo.Clear()
            txtToSlipNo.Clear()

            ' Unchecking DtpFrom and DtpFrom_Time drops the date and time clauses. The time
            ' pickers are first set to the current hour and minute, which is what shows if they
            ' are checked again.
            DtpFrom.Checked = False
            DtpFrom_Time.Text = Now.ToString("HH:mm")
            DtpTo_time.Text = Now.ToString("HH:mm")
            DtpFrom_Time.Checked = False
            cmbDate_type.SelectedIndex = 0
            cmbTime_type.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The query is built exactly as in btnView_Click, so both buttons see the same rows for the
    ''' same filter settings.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try
            If txtQuery_String.Text = "" Then
                MsgBox("Report Not Selected, Report Query Not Found.")
                Exit Sub
            End If

            Dim sFilter As String = Get_Query_Fileter()

            sQry = ""
            Dim oDs As New DataSet
            If sFilter = "" Then
                sFilter = txtWhere_String.Text
            Else
                sFilter = txtWhere_String.Text & IIf(txtWhere_String.Text = "", sFilter, "  And " & sFilter)
            End If
            sQry = txtQuery_String.Text & " " & IIf(sFilter = "", "", " Where " & sFilter) & IIf(txtOrder_By.Text = "", "", " Order By " & txtOrder_By.Text)

            ' This fill only tests whether any rows exist. Each export routine below receives sQry
            ' and runs it again itself.
            oDs = clsConnection.FillDataTable(sQry, "tbl", oDs, 3, True)
            If oDs.Tables(0).Rows.Count = 0 Then
                MsgBox("Data Not Found", MsgBoxStyle.Information)
                Exit Sub
            End If

            Dim sFile_Path As String = ""


            Dim SaveFile_Dialog__Excel_File As SaveFileDialog = New SaveFileDialog()

            ' The file type offered follows iData_Export_Format_Type: 0 and 3 give .xls, 1 gives
            ' .txt, 2 gives .csv and 4 gives .xlsx.
            If iData_Export_Format_Type = 0 Then
                SaveFile_Dialog__Excel_File.Filter = "Excel Files(*.xls)|*.xls"
            ElseIf iData_Export_Format_Type = 1 Then
                SaveFile_Dialog__Excel_File.Filter = "TEXT Files(*.txt)|*.txt"
            ElseIf iData_Export_Format_Type = 2 Then
                SaveFile_Dialog__Excel_File.Filter = "CSV Files(*.csv)|*.csv"
            ElseIf iData_Export_Format_Type = 3 Then
                SaveFile_Dialog__Excel_File.Filter = "Excel Files(*.xls)|*.xls"
            ElseIf iData_Export_Format_Type = 4 Then
                SaveFile_Dialog__Excel_File.Filter = "Excel Files(*.xlsx)|*.xlsx"
            End If

            Dim Result_Save_Dialog_Excel_File As DialogResult = SaveFile_Dialog__Excel_File.ShowDialog()
            ' Cancelling the dialog leaves sFile_Path empty, which the next check reports before
            ' anything is written.
            If Result_Save_Dialog_Excel_File = Windows.Forms.DialogResult.OK Then
                sFile_Path = SaveFile_Dialog__Excel_File.FileName
            End If

            If sFile_Path = "" Then
                MsgBox("File Name Not Found", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' With -1 the message is shown, but no export branch below matches, so bResult stays
            ' False and no success message follows.
            If iData_Export_Format_Type = -1 Then
                MsgBox("Please Select Export Type From 'System Setting' -> 'General Setting' -> 'Export File Format.' ")
            End If
            Dim bResult As Boolean = False
            Pr.Visible = True
            btnExport.Enabled = False
            If iData_Export_Format_Type = 0 Then
                If Export_In_Excel(sQry, sFile_Path) = True Then bResult = True
            ElseIf iData_Export_Format_Type = 1 Then
                ' Format 1 uses the same writer as CSV. Only the extension chosen in the dialog
                ' differs.
                If Exports_In_CSV(sQry, sFile_Path) = True Then bResult = True 'TEXT(.txt).
            ElseIf iData_Export_Format_Type = 2 Then
                If Exports_In_CSV(sQry, sFile_Path) = True Then bResult = True
            ElseIf iData_Export_Format_Type = 3 Or iData_Export_Format_Type = 4 Then
                Dim NPOI_Excel_Class As New clsNPOI_Excel_Export
                ' The IIf passes True only for type 4, the .xlsx choice. Me.sFilter is the
                ' readable summary Get_Query_Fileter rebuilt above.
                If NPOI_Excel_Class.NPOI_Excel_Export(sQry, sFile_Path, IIf(iData_Export_Format_Type = 4, True, False), chkIsExport_Header.Checked, True, Me.sFilter) = True Then
                    bResult = True
                End If
                NPOI_Excel_Class = Nothing
            End If
            If bResult = True Then
                MsgBox("Data Export..")
            End If
            Pr.Visible = False
            btnExport.Enabled = True

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            btnExport.Enabled = True
            Pr.Visible = False
        End Try
    End Sub

    Private Function Export_In_Excel(Optional ByVal sString As String = "", Optional ByVal sFile_Path As String = "") As Boolean
        Dim bResult As Boolean = False
        Dim oDs As New DataSet
        ' An empty result shows a message and returns False, before Excel is started.
        oDs = clsConnection.FillDataTable(sString, "tbl", oDs, 3, True)

        If oDs.Tables(0).Rows.Count <= 0 Then
            MsgBox("Data Not Found")
            Exit Function
        End If

        Dim objApp As Excel.Application = Nothing
        Dim objBook As Excel.Workbooks = Nothing
        Dim objBooks As Excel.Workbook = Nothing
        Dim objSheets As Excel.Sheets = Nothing
        Dim objSheet As Excel.Worksheet = Nothing
        Dim objCells As Excel.Range = Nothing
        ' Excel runs hidden with alerts off, so SaveAs raises no overwrite prompt. objBooks holds
        ' the single Workbook and objBook the Workbooks collection.
        objApp = New Excel.Application()
        objApp.Visible = False
        objApp.DisplayAlerts = False
        objBooks = objApp.Workbooks.Add
        Try
            Dim sFileName As String = sFile_Path
            Dim bActive_Excel_File_Password_With_Protected As Boolean = GetSettingValues("Active_Export_Excel_File_Password_With_Protected", "0")
            If bActive_Excel_File_Password_With_Protected = True Then
                Dim sFile_Password As String = GetSettingValues("Excel_File_Password", "")
                ' The new, still-empty workbook is saved first, with the configured password when
                ' protection is enabled. The data is written afterwards and the sheet is saved
                ' again.
                objBooks.SaveAs(sFileName, Excel.XlFileFormat.xlWorkbookNormal, sFile_Password)
            Else
                objBooks.SaveAs(sFileName, Excel.XlFileFormat.xlWorkbookNormal)
            End If
            objBook = objApp.Workbooks
            ' Index 1 is the workbook added above, the only one open in this hidden Excel
            ' instance.
            objBooks = objBook(1)

            objSheets = objBooks.Worksheets
            objSheet = objSheets(1)
            objSheet.Name = "Sheet1"

            ' Only row 1 is bold. That row holds the column names when no header block is written;
            ' otherwise it holds the company name.
            objSheet.Range("A1", "Z1").Font.Bold = True
            objCells = objSheet.Cells
            WriteData(oDs, objCells)
            objSheet.Range("B1", "Z1").EntireColumn.AutoFit()
            objSheet.SaveAs(sFileName)
            bResult = True

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Quit is called before the references are released, so the Excel process can end once
            ' the last COM reference is gone and the GC has run.
            objApp.Quit()
            'Releases the com objects in the exact reverse order they were defined
            If System.Runtime.InteropServices.Marshal.IsComObject(objCells) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objCells)
            If System.Runtime.InteropServices.Marshal.IsComObject(objSheet) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objSheet)
            If System.Runtime.InteropServices.Marshal.IsComObject(objSheets) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objSheets)
            If System.Runtime.InteropServices.Marshal.IsComObject(objBooks) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objBooks)
            If System.Runtime.InteropServices.Marshal.IsComObject(objBook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objBook)
            If System.Runtime.InteropServices.Marshal.IsComObject(objApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objApp)

            objApp = Nothing
            objBook = Nothing
            objBooks = Nothing
            objSheets = Nothing
            objSheet = Nothing
            objCells = Nothing
            System.GC.Collect()
        End Try
        oDs = Nothing
        Return bResult
    End Function

    ''' <summary>
    ''' Cells are 1-based. With the header option, row 1 gets the company name, row 2 the filter
    ''' summary and row 3 stays blank; column names go on row 4 and data starts on row 5. Without
    ''' it, names go on row 1 and data starts on row 2.
    ''' </summary>
    Private Function WriteData(ByVal Ds As DataSet, ByVal objCells As Excel.Range) As String
        Dim dtTable As DataTable = Ds.Tables(0)
        Dim r As Integer = 1
        If chkIsExport_Header.Checked = True Then
            objCells(1, 1) = clsComp.pCompNm
            objCells(2, 1) = sFilter
            objCells(3, 1) = ""
            r = 4
        End If
        Dim c As Int32 = 1
        Dim j As Int16 = 0
        For j = 0 To dtTable.Columns.Count - 1
            objCells(r, c) = dtTable.Columns(j).ColumnName
            c = c + 1
        Next
            c = 1
            r = r + 1
            For i As Integer = 0 To dtTable.Rows.Count - 1
                c = 1
                For j = 0 To dtTable.Columns.Count - 1
                    objCells(r, c) = dtTable.Rows(i)(j).ToString()
                    ' Totals go on the row below the current data row, and the next data row
                    ' overwrites them. Only the row after the last record keeps them: with three
                    ' records from row 5, that is row 8. The count goes in column 1; each sum goes
                    ' under its own column.
                    If dtTable.Columns(j).ToString = "Ticket_No" Then objCells(r + 1, 1) = "Total  :-" & Ds.Tables("tbl").Compute("Count(Ticket_No)", "Ticket_No <> 0") & " "
                    If dtTable.Columns(j).ToString = "GrossWt" Then
                        objCells(r + 1, j + 1) = Ds.Tables("tbl").Compute("sum(GrossWt)", "GrossWt <> 0")
                    End If
                    If dtTable.Columns(j).ToString = "TareWt" Then
                        objCells(r + 1, j + 1) = Ds.Tables("tbl").Compute("sum(TareWt)", "TareWt <> 0")
                    End If
                    If dtTable.Columns(j).ToString = "NetWt" Then
                        objCells(r + 1, j + 1) = Ds.Tables("tbl").Compute("sum(NetWt)", "NetWt <> 0")
                    End If
                    c = c + 1
                Next
                r = r + 1
            Next
        dtTable = Nothing
        Return ""
    End Function

    Private Function Exports_In_CSV(Optional ByVal sString As String = "", Optional ByVal sFile_Path As String = "") As Boolean
        Dim bResult As Boolean = False
        Try
            Pr.Maximum = 100
            Pr.Visible = True
            Dim oDs As New DataSet
            oDs = clsConnection.FillDataTable(sString, "tbl", oDs, 3, True)

            If oDs.Tables(0).Rows.Count <= 0 Then
                MsgBox("Data Not Found")
                Exit Function
            End If
            Dim sCSV_Col As String = ""
            Dim strOutput As String = ""
            Dim sTotal_Truck As String = ""
            Dim sTotal_Gross_Wt As String = ""
            Dim sTotal_Tare_Wt As String = ""
            Dim sTotal_Net_Wt As String = ""
            Dim sOf_Type As String = ""
            ' Non-English output is tab-separated; English output uses ", ".
            If iLanguage_Type <> Language_Type.English Then sOf_Type = Chr(9) Else sOf_Type = ", "
            Pr.Maximum = 100
            Pr.Visible = True
            Dim oFile_Stream As FileStream = Nothing
            If Not System.IO.File.Exists(sFile_Path) Then
                oFile_Stream = File.Create(sFile_Path)
                oFile_Stream.Flush()
                oFile_Stream.Close()
            End If
            oFile_Stream = Nothing

            If iLanguage_Type <> Language_Type.English Then
                For i As Integer = 0 To oDs.Tables(0).Columns.Count - 1
                    ' A column is renamed only when its resource string is not empty. Renaming
                    ' happens before the loop below, so the Ticket_No and weight checks there
                    ' compare against the translated names.
                    Dim sColumn_Name As String = get_ResourceString(oDs.Tables(0).Columns(i).ColumnName.ToString, False)
                    If sColumn_Name <> "" Then
                        oDs.Tables(0).Columns(i).ColumnName = sColumn_Name
                    End If
                Next
            End If
            ' With append set to False, the file is overwritten. Non-English text is written as
            ' Unicode, English in the system default encoding.
            Using oWrite As New StreamWriter(sFile_Path, False, IIf(iLanguage_Type <> Language_Type.English, System.Text.Encoding.Unicode, System.Text.Encoding.Default))
                If chkIsExport_Header.Checked = True Then
                    oWrite.Write(clsComp.pCompNm & vbNewLine)
                    oWrite.Write(sFilter & vbNewLine)
                    oWrite.Write(" " & vbNewLine)
                    For i As Integer = 0 To oDs.Tables(0).Columns.Count - 1
                        ' Every column name, the last included, is followed by the separator, so
                        ' each header line ends with one.
                        sCSV_Col = sCSV_Col & oDs.Tables(0).Columns(i).ToString & sOf_Type
                    Next
                    oWrite.Write(sCSV_Col & vbNewLine)
                End If

                For i As Integer = 0 To oDs.Tables(0).Rows.Count - 1
                    strOutput = ""
                    For j As Integer = 0 To oDs.Tables(0).Columns.Count - 1
                        ' Commas inside values become "-" (for example "Patel, Ram" becomes
                        ' "Patel- Ram"), so a value cannot split into two fields.
                        strOutput &= Replace(oDs.Tables(0).Rows(i)(j).ToString(), ",", "-") & sOf_Type
                        If oDs.Tables(0).Columns(j).ToString = "Ticket_No" Then sTotal_Truck = "Total  :-" & oDs.Tables("tbl").Compute("Count(Ticket_No)", "Ticket_No <> 0")
                        If oDs.Tables(0).Columns(j).ToString = "GrossWt" Then
                            sTotal_Gross_Wt = oDs.Tables("tbl").Compute("sum(GrossWt)", "GrossWt <> 0")
                        End If
                        If oDs.Tables(0).Columns(j).ToString = "TareWt" Then
                            sTotal_Tare_Wt = oDs.Tables("tbl").Compute("sum(TareWt)", "TareWt <> 0")
                        End If
                        If oDs.Tables(0).Columns(j).ToString = "NetWt" Then
                            sTotal_Net_Wt = oDs.Tables("tbl").Compute("sum(NetWt)", "NetWt <> 0")
                        End If
                    Next
                    ' Passing the row as a format argument stops braces in the data from being
                    ' read as format items.
                    oWrite.WriteLine("{0}", strOutput)
                Next
                If chkIsExport_Header.Checked = True Then
                    oWrite.WriteLine(vbNewLine)
                    ' The totals line is written only with the header option. After the count come
                    ' seven separators, so the gross, tare and net totals land in fields 8, 9 and
                    ' 10 whatever the actual column order.
                    oWrite.WriteLine(sTotal_Truck & sOf_Type & sOf_Type & sOf_Type & sOf_Type & sOf_Type & sOf_Type & sOf_Type _
                                    & sTotal_Gross_Wt & sOf_Type & sTotal_Tare_Wt & sOf_Type & sTotal_Net_Wt)
                End If
                oWrite.Flush()
                oWrite.Close()
            End Using
            oDs = Nothing
            Pr.Visible = False
            bResult = True
        Catch ex As Exception
            Pr.Visible = False
            MsgBox(ex.Message)
        End Try
        Return bResult
    End Function

    Private Sub btnExport_Design_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport_Design.Click
        btnExport_Design.Enabled = False
        Try
            ' This relative path resolves against the working directory, while the paths below use
            ' Application.StartupPath. They are the same folder only when the application is
            ' started from its own folder.
            If Directory.Exists("Query_Report_XML") = False Then
                Directory.CreateDirectory("Query_Report_XML")
            End If
            If System.IO.File.Exists(Application.StartupPath & "\Query_Report_XML\Query_Report.xml") = True Then
                ' Any earlier export is kept by renaming it with a ddMMyyyy_HHmmss stamp before
                ' the new file is written.
                System.IO.File.Move(Application.StartupPath & "\Query_Report_XML\Query_Report.xml", Application.StartupPath & "\Query_Report_XML\Query_Report_" & System.DateTime.Now.ToString("ddMMyyyy_HHmmss") & ".xml")
                System.IO.File.Delete(Application.StartupPath & "\Query_Report_XML\Query_Report.xml")
            End If
            Dim odtBackup As New DataSet
            sQry = "Select * From tblQuery_Report Order By RepCode"
            odtBackup = clsConnection.FillDataTable(sQry, "tblReport", odtBackup, 3, True)
            ' The XML is written only when tblQuery_Report has rows, yet the success message is
            ' shown either way.
            If odtBackup.Tables(0).Rows.Count > 0 Then
                odtBackup.WriteXml(Application.StartupPath & "\Query_Report_XML\Query_Report.xml")
            End If
            odtBackup.Tables.Clear()
            MsgBox("Report Export Successfully...")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The button is re-enabled after the Try block, so it comes back after an error too.
        btnExport_Design.Enabled = True
    End Sub
End Class
End Namespace
