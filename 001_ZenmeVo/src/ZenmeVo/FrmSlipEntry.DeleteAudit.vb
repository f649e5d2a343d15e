' Writes a delete audit for a ticket, and also holds several small form handlers.
' Save_Audit_Delete_Record reads the ticket's tblSlip row and optional tblSlip_UDF rows, and asks
' the user for remarks. It then builds one SQL batch in the form-level sQry that inserts a main
' audit row and one detail row. It writes nothing once the slip row is gone, so it has to run
' while the row still exists. The other members keep the gross, tare and net weight options
' consistent, fill tare data from tblVehicle_Master when the vehicle field loses focus, bring a
' named process's window forward, and print a PDF through an external program.
Imports System
Imports UsrRegister
Imports System.Text
Imports System.Data
Imports System.Data.Odbc
Imports System.Math
Imports System.DBNull
Imports System.IO
Imports System.Data.OleDb

Namespace ZenmeVo
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds Deleted_Data_String from the remarks followed by "label :--value" pairs, each joined
    ''' by " :, " and a line break. For example, remarks "typo" and Ticket_No 42 give " Remarks :-
    ''' typo :, ⏎Ticket_No :--42". Any exception is logged through ModErrorHand and is not rethrown.
    ''' </summary>
    Private Sub Save_Audit_Delete_Record(ByVal iTicket_No As Long)
        Try
            Dim DsAudit As New DataSet
            Dim IAuditCode As Long
            Dim sStringDeleted As String = String.Empty
            ' The Form_Name stored in the audit comes from the form's FormKey, not from the form's
            ' own Name.
            Dim sFormName As String = Get_Audit_Form_Name(FormKey)
            'OPEN THE TABLE
            DsAudit = clsConnection.FillDataTable(" Select * From tblSlip Where Ticket_No = " & iTicket_No & " ", "tbl", DsAudit, 3, True)
            'CHECK THE COUNT IS GRATER THEN ZERO OR NOT
            If DsAudit.Tables(0).Rows.Count <= 0 Then Exit Try
            'GET THE KEY VALUE MAX AUTO INCRRMENT
            IAuditCode = clsConnection.GetKey("GetKey", 3, True)
            'MAIN AUDIT INSERT
            sQry = " Insert Into tblAudit_Main( Audit_Type, Form_Name, Audit_Date, Audit_Time, Key_Code, Audit_Code, CoCode , YearID , UserId , EntryDate )  VALUES ( 'Deleted', '" & sFormName & "', " & ModVariable.DFStart & Format(Now, ModVariable.DateFormatStore) & ModVariable.DFEnd & "," & ModVariable.DFTStart & Format(Now, ModVariable.DateFormatStore) & " " & Now.TimeOfDay.Hours & ":" & Now.TimeOfDay.Minutes & ":" & Now.TimeOfDay.Seconds & ModVariable.DFTEnd & ", 0, '" & IAuditCode & "' , " & UsrRegister.ModVariable.CoCode & " , " & UsrRegister.ModVariable.YearID & " , " & UsrRegister.ModVariable.UserID & " , " & ModVariable.DFStart & Format(Now, ModVariable.DateFormatStore) & ModVariable.DFEnd & " )  ;  "
            'AUDIT DETAIL GENRATE
            Dim sRemarks As String
            ' InputBox returns an empty string on Cancel, so the audit is still written, with
            ' blank remarks.
            sRemarks = InputBox("Enter Remarks For Delete Ticket", "Enter Remarks For Delete Ticket", "", -1, -1)
            ' The string is non-empty from here on, so every later IIf takes the separator branch.
            sStringDeleted = " Remarks :- " & sRemarks
            Dim sColumnName As String = String.Empty
            ' Pairs come out in the column order of tblSlip, not in the order the names are listed
            ' in the test below.
            For i As Integer = 0 To DsAudit.Tables(0).Columns.Count - 1
                sColumnName = DsAudit.Tables(0).Columns(i).ColumnName
                If sColumnName = "Ticket_No" Or sColumnName = "GrossWt" Or sColumnName = "TareWt" Or sColumnName = "NetWt" Or sColumnName = "GrossDate" Or sColumnName = "TareDate" Or sColumnName = "Party_Name" Or sColumnName = "Item_Name" Or sColumnName = "Vehicle_No" Or sColumnName = "Field03_Name" Or sColumnName = "Field01_Name" Or sColumnName = "Field02_Name" Or sColumnName = "Pcs" Or sColumnName = "Field06_Name" Or sColumnName = "Field04_Name" Or sColumnName = "Field05_Name" Then
                    ' Known field columns are stored under their configured captions, so the audit
                    ' shows the labels that are current when the ticket is deleted.
                    If sColumnName = "Party_Name" Then sColumnName = ModField_Label.sParty_Text
                    If sColumnName = "Supplier_Name" Then sColumnName = ModField_Label.sSupplier_Text
                    If sColumnName = "Vehicle_No" Then sColumnName = ModField_Label.sVehicle_Text
                    If sColumnName = "Item_Name" Then sColumnName = ModField_Label.sItem_Text
                    If sColumnName = "Field01_Name" Then sColumnName = ModField_Label.sField01_Text
                    If sColumnName = "Field02_Name" Then sColumnName = ModField_Label.sField02_Text
                    If sColumnName = "Field03_Name" Then sColumnName = ModField_Label.sField03_Text
                    If sColumnName = "Field04_Name" Then sColumnName = ModField_Label.sField04_Text
                    If sColumnName = "Field05_Name" Then sColumnName = ModField_Label.sField05_Text
                    If sColumnName = "Field06_Name" Then sColumnName = ModField_Label.sField06_Text
                    ' Only the first returned row is read. A DBNull value gives an empty string
                    ' through ToString.
                    sStringDeleted = sStringDeleted & IIf(sStringDeleted = "", "", " :, " & vbCrLf) & sColumnName & " :--" & DsAudit.Tables(0).Rows(0).Item(i).ToString
                End If
            Next
            ' Each enabled facility below makes its own pass over the columns and appends after
            ' the earlier ones, so the order of these blocks sets the order in the string.
            If blnActive_Bardan_Weight_Deduction_Facility = True Then
                For i As Integer = 0 To DsAudit.Tables(0).Columns.Count - 1
                    sColumnName = DsAudit.Tables(0).Columns(i).ColumnName
                    If sColumnName = "Deduction_wt" Or sColumnName = "Final_Weight_After_Deduction" Then
                        If sColumnName = "Deduction_wt" Then sColumnName = "Deduction Wt"
                        If sColumnName = "Final_Weight_After_Deduction" Then sColumnName = "Final Weight"
                        sStringDeleted = sStringDeleted & IIf(sStringDeleted = "", "", " :, " & vbCrLf) & sColumnName & " :--" & DsAudit.Tables(0).Rows(0).Item(i).ToString
                    End If
                Next
            End If
            ' Price and Amount keep their own names here. Because of the ElseIf, the bag labels
            ' are used only when this facility is off, even if both flags are on.
            If blnActive_Price_And_Amount_Facility = True Then
                For i As Integer = 0 To DsAudit.Tables(0).Columns.Count - 1
                    sColumnName = DsAudit.Tables(0).Columns(i).ColumnName
                    If sColumnName = "Price" Or sColumnName = "Amount" Then sStringDeleted = sStringDeleted & IIf(sStringDeleted = "", "", " :, " & vbCrLf) & sColumnName & " :--" & DsAudit.Tables(0).Rows(0).Item(i).ToString
                Next
            ElseIf blnActive_No_Of_Bag_And_Average_Weight_Facility = True Then
                ' The same Price and Amount columns are relabelled "No Of Bags" and "Avg Wt" when
                ' the bag facility is active.
                For i As Integer = 0 To DsAudit.Tables(0).Columns.Count - 1
                    sColumnName = DsAudit.Tables(0).Columns(i).ColumnName
                    If sColumnName = "Price" Then
                        sStringDeleted = sStringDeleted & IIf(sStringDeleted = "", "", " :, " & vbCrLf) & "No Of Bags" & " :--" & DsAudit.Tables(0).Rows(0).Item(i).ToString
                    ElseIf sColumnName = "Amount" Then
                        sStringDeleted = sStringDeleted & IIf(sStringDeleted = "", "", " :, " & vbCrLf) & "Avg Wt" & " :--" & DsAudit.Tables(0).Rows(0).Item(i).ToString
                    End If
                Next
            End If
            ' Supplier weight columns are added only while that facility is on. The same rule
            ' holds for each flag-guarded block that follows.
            If blnActive_Supplier_Wt_Facility = True Then
                For i As Integer = 0 To DsAudit.Tables(0).Columns.Count - 1
                    sColumnName = DsAudit.Tables(0).Columns(i).ColumnName
                    If sColumnName = "Supplier_Wt" Or sColumnName = "Supplier_Wt_Diffrent" Then sStringDeleted = sStringDeleted & IIf(sStringDeleted = "", "", " :, " & vbCrLf) & sColumnName & " :--" & DsAudit.Tables(0).Rows(0).Item(i).ToString
                Next
            End If
            If blnActive_Tea_Leaf_Deduction_Rain_Red_Long = True Then
                For i As Integer = 0 To DsAudit.Tables(0).Columns.Count - 1
                    sColumnName = DsAudit.Tables(0).Columns(i).ColumnName
                    If sColumnName = "Rain_Leaf" Or sColumnName = "Red_Leaf" Or sColumnName = "Long_Leaf" Then sStringDeleted = sStringDeleted & IIf(sStringDeleted = "", "", " :, " & vbCrLf) & sColumnName & " :--" & DsAudit.Tables(0).Rows(0).Item(i).ToString
                Next
            End If
            If blnActive_Add_Other_Charges_In_Amount = True Then
                For i As Integer = 0 To DsAudit.Tables(0).Columns.Count - 1
                    sColumnName = DsAudit.Tables(0).Columns(i).ColumnName
                    If sColumnName = "Add_Charges" Then sStringDeleted = sStringDeleted & IIf(sStringDeleted = "", "", " :, " & vbCrLf) & sColumnName & " :--" & DsAudit.Tables(0).Rows(0).Item(i).ToString
                Next
            End If
            ' All four dimension columns are recorded under their raw column names.
            If blnActive_LxBxH_SFT_Calculation = True Then
                For i As Integer = 0 To DsAudit.Tables(0).Columns.Count - 1
                    sColumnName = DsAudit.Tables(0).Columns(i).ColumnName
                    If sColumnName = "SFT_L" Or sColumnName = "SFT_B" Or sColumnName = "SFT_H" Or sColumnName = "SFT_LBH" Then sStringDeleted = sStringDeleted & IIf(sStringDeleted = "", "", " :, " & vbCrLf) & sColumnName & " :--" & DsAudit.Tables(0).Rows(0).Item(i).ToString
                Next
            End If
            If blnActive_Carton_Weight_Deduction_Facility = True Then
                For i As Integer = 0 To DsAudit.Tables(0).Columns.Count - 1
                    sColumnName = DsAudit.Tables(0).Columns(i).ColumnName
                    If sColumnName = "Carton_Wt" Then sStringDeleted = sStringDeleted & IIf(sStringDeleted = "", "", " :, " & vbCrLf) & sColumnName & " :--" & DsAudit.Tables(0).Rows(0).Item(i).ToString
                Next
            End If
            ' The daily ticket numbers are added only when reference numbering is enabled.
            If blnActive_Generate_Ticket_Referance_No = True Then
                For i As Integer = 0 To DsAudit.Tables(0).Columns.Count - 1
                    sColumnName = DsAudit.Tables(0).Columns(i).ColumnName
                    If sColumnName = "Daily_Ticket_No" Or sColumnName = "Daily_Ref_Ticket_No" Then sStringDeleted = sStringDeleted & IIf(sStringDeleted = "", "", " :, " & vbCrLf) & sColumnName & " :--" & DsAudit.Tables(0).Rows(0).Item(i).ToString
                Next
            End If
            Dim DsUDF As New DataSet
            ' Each UDF row adds one pair, using its stored UDF_Name as the label, so every
            ' user-defined value is captured whatever its name.
            If ModVariable.blnActive_UDF_Field = True Then
                DsUDF.Tables.Clear()
                DsUDF = clsConnection.FillDataTable(" Select * From tblSlip_UDF Where UDF_Ticket_No = " & iTicket_No & " ", "tblUDF", DsUDF, 3, True)
                If DsUDF.Tables(0).Rows.Count > 0 Then
                    For K As Integer = 0 To DsUDF.Tables("tblUDF").Rows.Count - 1
                        sStringDeleted = sStringDeleted & IIf(sStringDeleted = "", "", " :, " & vbCrLf) & DsUDF.Tables("tblUDF").Rows(K).Item("UDF_Name").ToString & " :--" & DsUDF.Tables("tblUDF").Rows(K).Item("UDF_Value").ToString
                    Next
                End If
            End If
            If sStringDeleted <> "" Then
                ' The detail row gets Sr_No 1 and empty field, old and new values. Single quotes
                ' are doubled so that text such as O'Neil stays inside the SQL literal as O''Neil.
                sStringDeleted = " 1, " & IAuditCode & ", '', '', '', '" & sStringDeleted.Replace("'", "''") & "' "
                ' Appended to the same sQry, so the main and detail inserts go to the database in
                ' one call, separated by semicolons.
                sQry = sQry & " Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) " & "VALUES ( " & sStringDeleted & " )  ;  "
            End If
            ' Types 0 and 2 use ExicuteNoneQuery and type 1 uses the Access variant. Only type 2
            ' checks the result, and any other type value runs nothing.
            If clsComp.pDataBase_Type = 0 Then
                If sQry <> "" Then clsConnection.ExicuteNoneQuery(sQry, 3, True)
            ElseIf clsComp.pDataBase_Type = 1 Then
                If sQry <> "" Then clsConnection.ExicuteNoneQuery_Access(sQry, 3, True)
            ElseIf clsComp.pDataBase_Type = 2 Then
                If sQry <> "" Then
                    If clsConnection.ExicuteNoneQuery(sQry, 3, True) = False Then Exit Try
                End If
            End If
            ' Releases both datasets after the batch has run.
            DsAudit = Nothing : DsUDF = Nothing
        Catch ex As Exception
            ' The current method name and form name are passed so the log entry shows where the
            ' failure happened.
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.OkOnly, True)
        End Try
    End Sub

    ''' <summary>
    ''' Choosing net weight clears both gross and tare.
    ''' </summary>
    Private Sub opsNettWeoght_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opsNettWeight.Click
        Try
            opsGrossWeight.Checked = False
            opsTareWeight.Checked = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Gross and tare each clear only net, so gross and tare may be checked together but never
    ''' together with net.
    ''' </summary>
    Private Sub opsGrossWeight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opsGrossWeight.Click
        opsNettWeight.Checked = False
    End Sub

    Private Sub opsTareWeight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opsTareWeight.Click
        opsNettWeight.Checked = False
    End Sub

    ''' <summary>
    ''' Uppercases the vehicle text first, so both the master lookup and the format check below see
    ''' the uppercase value.
    ''' </summary>
    Private Sub cmbVehicle_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVehicle.LostFocus
        Try
            cmbVehicle.Text = UCase(cmbVehicle.Text)
            ' And binds tighter than Or, so the non-empty check guards only the first pair of
            ' flags. The direct-capture and RTO flags run the lookup even when the text is empty.
            If (bln_Select_Tare_Weight_Automatic = True Or bln_Select_Tare_Date_Automatic_From_Vehicle_Master = True) And cmbVehicle.Text <> "" Or blnActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master_Local = True Or blnActive_Ristrict_Vehicle_More_Then_RTO_Weight = True Then
                sQry = " Select * From tblVehicle_Master Where Vehicle_No= '" & cmbVehicle.Text.Replace("'", "''") & "' "
                ' Ds is shared at form level, so it is cleared before reuse here and cleared again
                ' afterwards.
                Ds.Tables.Clear()
                Ds = clsConnection.FillDataTable(sQry, "tbl", Ds, 3, True)
                If Ds.Tables("tbl").Rows.Count > 0 Then
                    ' Overwrites any tare weight already typed whenever the vehicle is found.
                    If bln_Select_Tare_Weight_Automatic = True Or blnActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master_Local = True Then txtTareWt.Text = Ds.Tables("tbl").Rows(0).Item("TareWeight").ToString
                    If blnActive_Ristrict_Vehicle_More_Then_RTO_Weight = True Then
                        ' Val turns non-numeric or empty text into 0, which leads to the
                        ' zero-weight message below.
                        iRTO_Weight = CInt(Val(Ds.Tables("tbl").Rows(0).Item("RTO_Wt").ToString))
                        If iRTO_Weight = 0 Then MsgBox("Vehicle RTO Weight Is Zero(0), Please Set RTO Weight In Vehicle Master.", vbInformation)
                    End If
                    If bln_Select_Tare_Date_Automatic_From_Vehicle_Master = True Then
                        ' An empty TareDate in the master falls back to the current date and time.
                        If Ds.Tables("tbl").Rows(0).Item("TareDate").ToString <> "" Then
                            DtpTareDate.Value = Ds.Tables("tbl").Rows(0).Item("TareDate")
                            DtpTareTime.Text = Ds.Tables("tbl").Rows(0).Item("TareTime").ToString
                        Else
                            DtpTareDate.Value = Format(Now, DateFormatShow)
                            DtpTareTime.Text = Now.ToString("HH:mm:ss")
                        End If
                    End If
                End If
                Ds.Tables.Clear()
            End If
            'CHECK THE VEHICLE NUMBER FORMAT IN FORMAT XX00XX0000
            If cmbVehicle.Text <> "" And blnActive_Allow_Only_Vehicle_Number_Format_XX00XX000 = True Then
                ' Two letters, two digits, two letters or digits, then four digits. For example,
                ' AB12CD3456 passes and AB1CD3456 fails.
                Dim sPattern As String = "^[A-Z]{2}[0-9]{2}[A-Z0-9]{2}[0-9]{4}$"
                Dim objRegEx As New System.Text.RegularExpressions.Regex(sPattern)
                ' A failed match gives an empty string, so the comparison is False and the message
                ' is shown. It only warns and leaves the text as it is.
                If cmbVehicle.Text.Equals(objRegEx.Match(cmbVehicle.Text).ToString) = False Then MsgBox("Please Enter Valid Vehicle Nunber in Format : XX00XX0000")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Get_Bring_To_Top_CCTV_Utility()
        Try
            ' fnGetProcessHandle returns 0 when no process matches. Any exception is ignored.
            ShowWindow(fnGetProcessHandle(("CCTV_Utility")), 1)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Compares ProcessName exactly, which is without an extension and case-sensitive. The first
    ''' match wins, and every process object in the list is disposed after the search.
    ''' </summary>
    Private Function fnGetProcessHandle(ByVal sAppTitle As String) As Long
        Dim myProcess As System.Diagnostics.Process
        Dim procs() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcesses()
        For Each myProcess In procs
            If myProcess.ProcessName.ToString() = sAppTitle Then
                ' MainWindowHandle is zero for a process that has no main window.
                fnGetProcessHandle = CType(myProcess.MainWindowHandle, Long)
                Exit For
            End If
        Next
        For Each myProcess In procs
            myProcess.Dispose()
        Next
    End Function

    'Generate PDF File Using PDFMachine
    Private Sub gen_pdf()
        ' Prints a fixed source file to a named printer by starting an external reader with its
        ' print switch.
        Dim program As String = "AcroRd32.exe"
        Dim sourceFile As String = "C:/Test.PDF"
        Dim printerName As String = "BroadGun pdfMachine"
        Dim arguments As String

        ' The arguments are the print switch, the source file and the printer name, separated by
        ' spaces. The printer name is quoted, as it holds a space.
        arguments = "/t" & " " & sourceFile & " """ & printerName & """"

        Dim proc1 As New ProcessStartInfo(program, arguments)

        Dim proc As Process = New Process
        proc.StartInfo = proc1
        proc.Start()
        ' Asks the program to close right after it starts. The loop below repeats that request
        ' until it exits.
        proc.CloseMainWindow()

        ' Delay until external application is done

        Dim iCounter As Short = 0

        If Not (proc.HasExited) Then
            While Not (proc.HasExited)
                ' The wait runs on the calling thread, so the form does not respond during it.
                Threading.Thread.Sleep(10000) 'Wait for 10 Seconds
                proc.CloseMainWindow()
                iCounter = iCounter + 1
                ' Stops after 100 passes of 10 seconds each, so the wait is at most about 1000
                ' seconds.
                If iCounter >= 100 Then Exit While
            End While
        End If

        ' Releases the process object whether or not the program exited within the limit.
        proc.Close()
        proc.Dispose()
        proc = Nothing
        proc1 = Nothing
    End Sub
End Class
End Namespace
