' Writes a captured or saved weight, or the slip row behind a ticket, to a target chosen in
' settings: a CSV/TXT or XLS file, the clipboard, an API post, or an update query on an ERP
' database. Load_Exp_File_Setting must run first, because every other routine reads the module
' fields it fills. Export_Weight_File_Save_or_Capture is the entry point: it formats the weight
' through Set_Weight_Write_Format, builds the shared FilePath, and hands off to Exports_In_CSV or
' Export_In_Excel (which uses WriteData), or sends the value elsewhere. Settings stay in module
' fields until the next load, and fallback names assigned during an export also persist there.
Imports System.IO
Imports System.Reflection
Imports UsrRegister
Imports UsrRegister.clsConnection
Imports UsrRegister.ModVariable
Imports UsrRegister.clsApplicationSetting
Imports UsrRegister.ModErrorHand
Imports UsrRegister.ModFileFolder_Name
Imports UsrRegister.ModCrypt
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports UserControlLibrery.MessageBoxUC
Imports UserControlLibrery.UC_CustomMessageBox

Namespace ZenmeVo
Module ModExp_File

    ''' <summary>
    ''' Master switch: when False, Export_Weight_File_Save_or_Capture does nothing and the startup
    ''' delete/insert seeding is skipped.
    ''' </summary>
    Public blnActive_Weight_File_Generate As Boolean = False
    Public iWeight_File_Generate_Type As Integer
    Dim blnActive_Export_With_Header As Boolean = False
    Dim blnActive_Weight_Format As Boolean = False
    Dim blnActive_Write_Zero_Weight As Boolean = False
    ''' <summary>
    ''' Loaded from the Weight_Transfer_Counter setting together with its on/off flag.
    ''' </summary>
    Public iWeight_Trasfer_Counter As Integer
    Dim blnActive_Weight_Transfer_Counter As Boolean = False
    ''' <summary>
    ''' Holds a Weight_Transfer_In value and decides where each export goes and how ConStrComp_ERP
    ''' is built.
    ''' </summary>
    Dim iWeight_Transfer_In As Integer
    Dim iExp_File_Column_Separator As Integer
    Dim iExp_File_Name_Type As Integer
    Dim sWeight_File_Path_with_File_Name As String
    Dim sExp_File_Extension As String
    Dim sExp_File_Query As String
    Dim sExp_Fix_File_Name As String
    Dim sQry As String = ""
    ''' <summary>
    ''' Full output path, set by Export_Weight_File_Save_or_Capture just before it calls
    ''' Exports_In_CSV or Export_In_Excel; both writers read it instead of taking a parameter.
    ''' </summary>
    Dim FilePath As String = ""
    ''' <summary>
    ''' Number format for the weight, built from the setting by turning each X into 0, so "XXXXX"
    ''' pads to five digits.
    ''' </summary>
    Dim sWeight_Format As String
    Dim sHeader As String = ""


    ''' <summary>
    ''' Reads every export setting into the module fields and prepares the ERP connection string; on
    ''' a database target it also clears and seeds the ERP table once.
    ''' </summary>
    Public Sub Load_Exp_File_Setting()
        Try
            ' A flag is on only when the stored value reads as exactly 1; any other value, or a
            ' missing setting, gives False.
            blnActive_Weight_File_Generate = IIf(Val(GetSettingValues("Active_Weight_File_Generate", 0)) = 1, True, False)
            sWeight_File_Path_with_File_Name = GetSettingValues("Weight_File_Path_with_File_Name", "")

            iWeight_File_Generate_Type = Val(GetSettingValues("Weight_File_Generate_Type", 0))
            blnActive_Export_With_Header = IIf(Val(GetSettingValues("Active_Export_With_Header", 0)) = 1, True, False)
            iWeight_Transfer_In = Val(GetSettingValues("Weight_Transfer_In", 0))
            blnActive_Weight_Format = IIf(Val(GetSettingValues("Active_Weight_Format", 0)) = 1, True, False)
            sWeight_Format = GetSettingValues("Weight_Format", "XXXXX")
            sWeight_Format = sWeight_Format.Replace("X", "0")
            blnActive_Write_Zero_Weight = IIf(Val(GetSettingValues("Active_Write_Zero_Weight", 0)) = 1, True, False)
            iWeight_Trasfer_Counter = Val(GetSettingValues("Weight_Transfer_Counter", 0))
            blnActive_Weight_Transfer_Counter = IIf(Val(GetSettingValues("Active_Weight_Transfer_Counter", 0)) = 1, True, False)

            sODBC_Name = GetSettingValues("DSN_Name", "ODBC")
            sUserName = GetSettingValues("UserName", "Test")
            sPassword = GetSettingValues("Password", "")

            ' Access, SQL Server and Oracle get a connection string built from DSN, user and
            ' password; PostgreSQL and MySQL use the DSN_Name setting as the whole connection
            ' string. Any other target leaves ConStrComp_ERP as it was.
            If iWeight_Transfer_In = Weight_Transfer_In.MsAccess_DB Or iWeight_Transfer_In = Weight_Transfer_In.MsSQL_DB Or iWeight_Transfer_In = Weight_Transfer_In.Oracle_DB Then
                ConStrComp_ERP = GetConnectionString_ERP_MsSQL_Oracle_Access(sODBC_Name.Trim, sUserName.Trim, sPassword.Trim)
            ElseIf iWeight_Transfer_In = Weight_Transfer_In.PostgresSQL_DB Then
                ConStrComp_ERP = sODBC_Name.Trim
            ElseIf iWeight_Transfer_In = Weight_Transfer_In.MySQL_DB Then
                ConStrComp_ERP = sODBC_Name.Trim
            End If

            ' The table queries come from the INI section named by sSection_Name rather than from
            ' GetSettingValues.
            Dim objAppSetting As UsrRegister.clsApplicationSetting = New UsrRegister.clsApplicationSetting()
            sDrop_Table_Query = objAppSetting.INIRead("", sSection_Name, "Drop_Table_Query", "")
            sCreate_Query = objAppSetting.INIRead("", sSection_Name, "Create_Query", "")
            sInsert_Query = objAppSetting.INIRead("", sSection_Name, "Insert_Query", "")
            sUpdate_Query = objAppSetting.INIRead("", sSection_Name, "Update_Query", "")
            sDelete_Query = objAppSetting.INIRead("", sSection_Name, "Delete_Query", "")
            objAppSetting = Nothing

            iExp_File_Column_Separator = Val(GetSettingValues("Exp_File_Column_Separator", 0))
            ' Only 0, 1 and 2 map to an extension; any other value keeps whatever extension the
            ' field held before.
            If Val(GetSettingValues("Exp_File_Extension", 0)) = 0 Then
                sExp_File_Extension = ".csv"
            ElseIf Val(GetSettingValues("Exp_File_Extension", 0)) = 1 Then
                sExp_File_Extension = ".txt"
            ElseIf Val(GetSettingValues("Exp_File_Extension", 0)) = 2 Then
                sExp_File_Extension = ".xls"
            End If
            iExp_File_Name_Type = Val(GetSettingValues("Exp_File_Name_Type", 0))
            ' Tildes stored in the setting become single quotes, so Select * From T Where A = ~x~
            ' is run as ... Where A = 'x'.
            sExp_File_Query = GetSettingValues("Exp_File_Query", "").Replace("~", "'")
            sExp_Fix_File_Name = GetSettingValues("Exp_Fix_File_Name", "")
            ' The inner Try swallows its own errors, so a failing delete or insert query raises no
            ' message box and does not reach the outer handler.
            Try
                If blnActive_Weight_File_Generate = True And (iWeight_Transfer_In = Weight_Transfer_In.MsAccess_DB Or iWeight_Transfer_In = Weight_Transfer_In.MsSQL_DB Or iWeight_Transfer_In = Weight_Transfer_In.PostgresSQL_DB Or iWeight_Transfer_In = Weight_Transfer_In.MySQL_DB Or iWeight_Transfer_In = Weight_Transfer_In.Oracle_DB) Then
                    ' On a failed connection only the seeding is skipped; every setting above has
                    ' already been loaded.
                    If CheckConnection_ERP(ConStrComp_ERP, False) = False Then
                        MsgBox("API Database Connection Failed.")
                        Exit Sub
                    End If
                    sQry = ""
                    If sDelete_Query <> "" Then
                        ' Delete runs before insert, so the ERP table is emptied and then given a
                        ' single row built with weight 0 and ticket 0.
                        ExicuteNoneQuery_ERP(sDelete_Query, 3, False)
                    End If
                    If sInsert_Query <> "" Then
                        sQry = Replace_parameter_in_Query(sInsert_Query, 0, 0, iWeight_Transfer_In, False)
                        If sInsert_Query <> "" Then
                            ExicuteNoneQuery_ERP(sQry, 3, False)
                        End If
                    End If
                End If
            Catch ex As Exception
            End Try

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Numbered from 0 in order (None = 0 … Copy_On_Clipboard = 8) and compared against the integer
    ''' Weight_Transfer_In setting, so a setting of 4 means MySQL_DB.
    ''' </summary>
    Enum Weight_Transfer_In
        None
        In_File
        MsAccess_DB
        MsSQL_DB
        MySQL_DB
        PostgresSQL_DB
        Oracle_DB
        API_Interface
        Copy_On_Clipboard
    End Enum

    ''' <summary>
    ''' Weight_File_Generate_Type setting: 0 writes the weight when it is read (FrmSlipEntry passes
    ''' ticket 0), 1 the weight when the ticket is saved; a higher value writes the slip row.
    ''' </summary>
    Enum Weight_File_Generate_Type
        Weight_Only
        Full_Slip_Weight
    End Enum

    ''' <summary>Exp_File_Column_Separator setting: 0 is a comma; any other value gives a tab.</summary>
    Enum Column_Separator_Type
        Coma
    End Enum

    ''' <summary>
    ''' Sends one weight to the configured target: the weight is formatted first, then the target
    ''' decides whether a file, the clipboard, the API or an ERP update query receives it.
    ''' </summary>
    Public Sub Export_Weight_File_Save_or_Capture(ByVal iWt As String, ByVal sTk_No As Integer)
        Try

            If blnActive_Weight_File_Generate = True Then
                Dim sFinalToWrite As String
                ' Blank text is turned into "0" so the Double conversion in
                ' Set_Weight_Write_Format succeeds; text that cannot convert raises an exception
                ' that the Catch below logs.
                If iWt.Trim = "" Then
                    iWt = 0
                End If
                sFinalToWrite = Set_Weight_Write_Format(iWt)

                If iWeight_Transfer_In = Weight_Transfer_In.In_File Then
                    ' These defaults are written back to the module fields, so they stay in effect
                    ' until the settings are reloaded.
                    If sExp_Fix_File_Name = "" Then
                        sExp_Fix_File_Name = "Wt"
                    End If
                    If sWeight_File_Path_with_File_Name = "" Then
                        sWeight_File_Path_with_File_Name = "C:"
                    End If
                    ' Name type 0 uses the fixed name (path "C:" gives C:\Wt.csv), 1 uses the
                    ' ticket (ticket 42 gives C:\42.txt), and any other value uses the PCS column
                    ' of that ticket's tblSlip row, falling back to the ticket number when there
                    ' is no row or PCS is empty.
                    If iExp_File_Name_Type = 0 Then
                        FilePath = sWeight_File_Path_with_File_Name & "\" & sExp_Fix_File_Name & sExp_File_Extension
                    ElseIf iExp_File_Name_Type = 1 Then
                        FilePath = sWeight_File_Path_with_File_Name & "\" & sTk_No & sExp_File_Extension
                    Else
                        Dim sFilePname As String = sTk_No
                        Dim myDataset = New DataSet
                        myDataset = FillDataTable(" Select * From tblSlip Where Ticket_No = " & sTk_No, "tbl", myDataset, 3, True)
                        If myDataset.Tables(0).Rows.Count > 0 Then
                            sFilePname = myDataset.Tables(0).Rows(0)("PCS").ToString
                        End If
                        myDataset = Nothing
                        If sFilePname = "" Then
                            sFilePname = sTk_No
                        End If
                        FilePath = sWeight_File_Path_with_File_Name & "\" & sFilePname & sExp_File_Extension
                    End If
                    ' CSV and TXT share one writer and differ only in extension; the separator
                    ' comes from its own setting.
                    If UCase(sExp_File_Extension) = ".CSV" Then
                        Exports_In_CSV(sFinalToWrite, sTk_No)
                    ElseIf UCase(sExp_File_Extension) = ".TXT" Then
                        Exports_In_CSV(sFinalToWrite, sTk_No)
                    ElseIf UCase(sExp_File_Extension) = ".XLS" Then
                        Export_In_Excel(sFinalToWrite, sTk_No)
                    End If
                ElseIf iWeight_Transfer_In = Weight_Transfer_In.Copy_On_Clipboard Then
                    Clipboard.Clear()
                    Clipboard.SetText(sFinalToWrite)
                ElseIf iWeight_Transfer_In = Weight_Transfer_In.API_Interface Then
                    MDI.Post_API(Val(sTk_No), True, "")
                Else
                    If sUpdate_Query = "" Then
                        Exit Sub
                    End If
                    ' This local sQry hides the module-level field of the same name, so the
                    ' startup query text is left untouched.
                    Dim sQry As String
                    sQry = Replace_parameter_in_Query(sUpdate_Query, sFinalToWrite, sTk_No, iWeight_Transfer_In, False)
                    If ExicuteNoneQuery_ERP(sQry, 3, False) Then
                    End If
                End If

            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, False)
        End Try
    End Sub

    ''' <summary>
    ''' Writes either the weight alone or the ticket's slip data as delimited text to FilePath,
    ''' replacing any existing file, and returns True only when the write finishes.
    ''' </summary>
    Private Function Exports_In_CSV(ByVal iWt As String, ByVal sTk_No As Integer) As Boolean
        Exports_In_CSV = False
        Try
            sHeader = ""
            Dim sNewCvs As String = ""
            Dim sSparate As String = ""
            sSparate = IIf(iExp_File_Column_Separator = Column_Separator_Type.Coma, ",", vbTab)

            Dim fs As FileStream
            ' Generate types 0 and 1 write only the formatted weight, under a "WT" header when
            ' headers are on; every other type exports query rows.
            If iWeight_File_Generate_Type = Weight_File_Generate_Type.Weight_Only Or iWeight_File_Generate_Type = Weight_File_Generate_Type.Full_Slip_Weight Then
                sNewCvs = iWt
                If blnActive_Export_With_Header = True Then
                    sHeader = "WT"
                End If
            Else
                Dim sFilePname As String = ""
                Dim myDataset = New DataSet
                If sExp_File_Query = "" Then
                    sFilePname = " Select * From tblSlip Where Ticket_No = " & sTk_No
                Else
                    ' The configured query must end where a WHERE clause can follow: Select A, B
                    ' From tblSlip becomes Select A, B From tblSlip Where Ticket_No = 42.
                    sFilePname = sExp_File_Query & " Where Ticket_No = " & sTk_No
                End If
                myDataset = FillDataTable(sFilePname, "tbl", myDataset, 3, True)
                If myDataset.Tables(0).Rows.Count > 0 Then
                    If blnActive_Export_With_Header = True Then
                        Dim sHntext As String = ""
                        Dim i As Integer
                        ' Each column name is relabelled through Change_Gross_Tare_Label for the
                        ' six gross/tare fields and then, outside English, replaced by its
                        ' resource text when one exists.
                        For i = 0 To myDataset.Tables(0).Columns.Count - 1
                            sHntext = myDataset.Tables(0).Columns(i).ToString
                            If sHntext = "GrossWt" Then
                                sHntext = Change_Gross_Tare_Label("Gross_Weight")
                            End If
                            If sHntext = "TareWt" Then
                                sHntext = Change_Gross_Tare_Label("Tare_Weight")
                            End If
                            If sHntext = "GrossDate" Then
                                sHntext = Change_Gross_Tare_Label("Gross_Date")
                            End If
                            If sHntext = "TareDate" Then
                                sHntext = Change_Gross_Tare_Label("Tare_Date")
                            End If
                            If sHntext = "GrossTime" Then
                                sHntext = Change_Gross_Tare_Label("Gross_Time")
                            End If
                            If sHntext = "TareTime" Then
                                sHntext = Change_Gross_Tare_Label("Tare_Time")
                            End If
                            If iLanguage_Type <> Language_Type.English Then
                                Dim sNonEnglishText As String = ResourceString(sHntext, False)
                                If sNonEnglishText <> "" Then
                                    sHntext = sNonEnglishText
                                End If
                            End If
                            ' Every header and value is followed by the separator, so a line reads
                            ' e.g. Ticket_No,GrossWt, with a trailing separator.
                            sHeader = sHeader & sHntext & sSparate
                            sHntext = ""
                        Next
                    End If
                    ' All returned rows are appended to the same body with no line break between
                    ' them.
                    For i As Integer = 0 To myDataset.Tables(0).Rows.Count - 1
                        For k As Integer = 0 To myDataset.Tables(0).Columns.Count - 1
                            sNewCvs = sNewCvs & myDataset.Tables(0).Rows(i)(k).ToString & sSparate
                        Next
                    Next
                Else
                    ' With no matching row the function returns False before touching the disk, so
                    ' an earlier file at FilePath is kept.
                    myDataset = Nothing
                    Exit Function
                End If
                myDataset = Nothing
            End If
            ' The old file is deleted and an empty one created before writing; the StreamWriter
            ' then overwrites with append set to False.
            If File.Exists(FilePath) Then
                File.Delete(FilePath)
            End If
            Wait(100)
            fs = Nothing
            If File.Exists(FilePath) = False Then
                fs = File.Create(FilePath)
                fs.Flush()
                fs.Close()
            End If
            fs = Nothing
            If File.Exists(FilePath) Then
                Using rwConfig As StreamWriter = New StreamWriter(FilePath, False)
                    rwConfig.Write("")

                    If blnActive_Export_With_Header = True Then
                        ' The header ends with CRLF, while the data body is written with no
                        ' trailing newline.
                        rwConfig.Write(sHeader & vbCrLf)
                    End If
                    rwConfig.Write(sNewCvs)

                    rwConfig.Flush()
                    rwConfig.Close()
                End Using
            End If
            Exports_In_CSV = True
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, False)
        End Try
    End Function

    ''' <summary>
    ''' Builds a hidden Excel workbook at FilePath holding either the weight or the first row of the
    ''' ticket's slip data, and returns True only when the sheet is saved.
    ''' </summary>
    Private Function Export_In_Excel(iWt As String, ByVal sTk_No As Integer) As Boolean
        Export_In_Excel = False
        Dim DsToWrite As DataSet = New DataSet
        Dim sFilePname As String = ""
        If iWeight_File_Generate_Type = Weight_File_Generate_Type.Weight_Only Or iWeight_File_Generate_Type = Weight_File_Generate_Type.Full_Slip_Weight Then
        Else
            If sExp_File_Query = "" Then
                sFilePname = " Select * From tblSlip Where Ticket_No = " & sTk_No
            Else
                sFilePname = sExp_File_Query & " Where Ticket_No = " & sTk_No
            End If
            DsToWrite = FillDataTable(sFilePname, "tbl", DsToWrite, 3, True)
            ' With no matching row the function returns before Excel is started; on the
            ' weight-only types DsToWrite stays empty and WriteData ignores it.
            If DsToWrite.Tables(0).Rows.Count > 0 Then
            Else
                DsToWrite = Nothing
                Exit Function
            End If
        End If

        Dim oExcel As Excel.Application
        Dim oBooks As Excel.Workbooks = Nothing
        Dim oBook As Excel.Workbook
        Dim oSheets As Excel.Sheets = Nothing
        Dim oSheet As Excel.Worksheet = Nothing
        Dim oRange As Excel.Range = Nothing
        ' Excel is created outside the Try, so a failure to start it reaches the caller's handler
        ' rather than the message box below.
        oExcel = New Excel.Application 'COM class instance
        oExcel.Visible = False 'True to see the file being processed in Excel
        ' With alerts off, SaveAs replaces an existing file at FilePath without prompting.
        oExcel.DisplayAlerts = False
        oBook = oExcel.Workbooks.Add
        Try
            Dim filename As String = FilePath
            ' The empty book is saved first so the file exists in the old binary workbook format,
            ' then the sheet is filled and saved again under the same name.
            oBook.SaveAs(filename, Excel.XlFileFormat.xlWorkbookNormal, _
            Missing.Value, Missing.Value, Missing.Value, Missing.Value, _
            Excel.XlSaveAsAccessMode.xlNoChange, Missing.Value, Missing.Value, Missing.Value, _
            Missing.Value, Missing.Value)
            oBooks = oExcel.Workbooks 'Books collection
            oBook = oBooks.Item(1) 'Open first book
            oSheets = oBook.Worksheets 'Sheets collection
            oSheet = oSheets.Item(1) 'First sheet
            oSheet.Name = "Sheet1"
            ' Row 1 is bolded up to column Z because headers, when on, are written there.
            oSheet.Range("A1", "Z1").Font.Bold = True
            oRange = oSheet.Cells 'Working range

            WriteData(iWt, sTk_No, DsToWrite, oRange)
            oSheet.Range("B1", "Z1").EntireColumn.AutoFit()
            oSheet.SaveAs(filename)
            Export_In_Excel = True
        Catch ex As Exception
            ' Errors here are shown to the user instead of going to the error log, and the
            ' function keeps returning False.
            MsgBox(ex.Message)
        Finally
            ' Excel is quit and every COM reference released so the hidden Excel process can end.
            ' GC.Collect then finalises any remaining wrappers. An Excel without COM (the stand-in
            ' under Mono) hands out plain objects, which have nothing to release.
            oExcel.Quit()
            If Marshal.IsComObject(oRange) Then Marshal.ReleaseComObject(oRange)
            If Marshal.IsComObject(oSheet) Then Marshal.ReleaseComObject(oSheet)
            If Marshal.IsComObject(oSheets) Then Marshal.ReleaseComObject(oSheets)
            If Marshal.IsComObject(oBook) Then Marshal.ReleaseComObject(oBook)
            If Marshal.IsComObject(oBooks) Then Marshal.ReleaseComObject(oBooks)
            If Marshal.IsComObject(oExcel) Then Marshal.ReleaseComObject(oExcel)
            oExcel = Nothing
            oBooks = Nothing
            oBook = Nothing
            oSheets = Nothing
            oSheet = Nothing
            oRange = Nothing
            GC.Collect()
        End Try
        DsToWrite = Nothing
    End Function

    ''' <summary>
    ''' Fills the sheet through Excel's 1-based Item(row, column) indexing: headers, when on, take
    ''' row 1 and push the data down to row 2.
    ''' </summary>
    Private Sub WriteData(ByVal iWt As String, ByVal sTk_No As Integer, Ds As DataSet, ByVal objCells As Excel.Range)
        Try
            Dim col As Short
            Dim i As Short
            Dim sFinal As String = ""
            Dim iY As Integer = 1
            Dim iX As Integer = 1

            If iWeight_File_Generate_Type = Weight_File_Generate_Type.Weight_Only Or iWeight_File_Generate_Type = Weight_File_Generate_Type.Full_Slip_Weight Then
                If blnActive_Export_With_Header = True Then
                    ' Weight-only layout: "WT" in A1 with the weight in A2, or the weight alone in
                    ' A1.
                    objCells.Item(iY, iX) = "WT"
                    iY = iY + 1
                End If
                objCells.Item(iY, iX) = iWt
            Else
                Dim WtDataTable As DataTable
                WtDataTable = Ds.Tables(0)

                ' Headers get the same gross/tare relabelling as the CSV export but no language
                ' translation.
                If blnActive_Export_With_Header = True Then
                    For col = 0 To WtDataTable.Columns.Count - 1
                        sFinal = WtDataTable.Columns(col).ColumnName
                        If sFinal = "GrossWt" Then
                            sFinal = Change_Gross_Tare_Label("Gross_Weight")
                        End If
                        If sFinal = "TareWt" Then
                            sFinal = Change_Gross_Tare_Label("Tare_Weight")
                        End If
                        If sFinal = "GrossDate" Then
                            sFinal = Change_Gross_Tare_Label("Gross_Date")
                        End If
                        If sFinal = "TareDate" Then
                            sFinal = Change_Gross_Tare_Label("Tare_Date")
                        End If
                        If sFinal = "GrossTime" Then
                            sFinal = Change_Gross_Tare_Label("Gross_Time")
                        End If
                        If sFinal = "TareTime" Then
                            sFinal = Change_Gross_Tare_Label("Tare_Time")
                        End If
                        objCells.Item(iY, iX) = sFinal
                        iX = iX + 1
                    Next
                    iY = iY + 1
                End If

                iX = 1
                ' Only the first data row is written, one value per column starting at column A.
                For i = 0 To WtDataTable.Columns.Count - 1
                    objCells.Item(iY, iX) = WtDataTable.Rows(0)(i).ToString
                    iX = iX + 1
                Next
                WtDataTable = Nothing
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Turns the weight into the text that is written out; a zero weight is formatted only when
    ''' writing zero weights is switched on.
    ''' </summary>
    Private Function Set_Weight_Write_Format(ByVal iWt As Double) As String
        ' Pre-set to the plain weight text so that an exception below returns the weight
        ' unformatted.
        Set_Weight_Write_Format = iWt
        Dim toWtWrite As String = "0"
        Try
            ' Zero with the zero flag off returns the default "0"; with the flag on, zero goes
            ' through the format and gives "00000" for the default format.
            If iWt = 0 And blnActive_Write_Zero_Weight = False Then
            Else
                toWtWrite = iWt
                If blnActive_Weight_Format = True Then
                    If Len(toWtWrite) > 0 Then
                        ' With the format active, 1500 and format "00000" give "01500"; with it
                        ' off the plain "1500" is returned.
                        toWtWrite = Format(iWt, sWeight_Format)
                    End If
                End If
            End If
            Set_Weight_Write_Format = toWtWrite
        Catch ex As Exception

        End Try
    End Function
End Module
End Namespace
