' Backs the slip-entry form's admin buttons, ticket printing through a text file and batch file,
' and the license check. Create_Dos_Print_File makes sure a batch file and a ticket text file
' exist beside the executable. It then calls Fill_Print_DataSet and loads the print switches,
' widths and captions from stored settings into objDos_Print. The master-data buttons share one
' rule: while Is_License_Enable is False, a table that already has 25 or more rows blocks its
' entry form. Check_License reads the stored key and install date from the INI file, checks them
' against the volume serial number and sets Is_License_Enable, which those buttons read.
Imports UsrRegister
Imports System.IO
Imports System.Reflection

Namespace SampleApp
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

#Region "Declaration "

    ''' <summary>
    ''' Explicit values start at 1, so no member equals 0; an uninitialized WeghingType variable
    ''' matches neither member.
    ''' </summary>
    Public Enum WeghingType
        WtGross = 1
        WtTare = 2
    End Enum

#End Region






#Region "Previouse Dos Printing Function"

    '------------------------------------------------------
    ' Procedure Name    : Create_Dos_Print_File"
    ' Purpose           : This procedure Create Text File and Print ticket with 
    '                       Using Dos Command 
    '-----------------------------------------------------
    Private Sub Create_Dos_Print_File()
        ' Any failure skips the remaining assignments, leaving those print settings at their
        ' previous values, and is written to the error log.
        Try
            ' One handle variable serves both creates; each created file is closed at once so the
            ' StreamWriter below can open the same path.
            Dim objFileStream As System.IO.FileStream

            'Creating Bat File 
            objFileStream = Nothing
            ' An existing batch file is left as it is; only a missing one is created and given its
            ' two commands.
            If (System.IO.File.Exists(Application.StartupPath & "\Print_File.BAT") = False) Then
                objFileStream = System.IO.File.Create(Application.StartupPath & "\Print_File.BAT")
                objFileStream.Flush()
                objFileStream.Close()

                ' Append False overwrites the empty file just created; TYPE sends Print_Ticket.txt
                ' to the PRN device, and the name is resolved against the batch's working
                ' directory.
                Using objstreamTextFile As New IO.StreamWriter(Application.StartupPath & "\Print_File.BAT", False)
                    With objstreamTextFile
                        .WriteLine("TYPE Print_Ticket.txt > PRN")
                        .WriteLine("EXIT")
                        .Flush()
                        .Close()
                    End With
                End Using
            End If
            'Creating Text File 
            objFileStream = Nothing
            ' Only created empty; nothing in this method writes ticket text into it.
            If (System.IO.File.Exists(Application.StartupPath & "\Print_Ticket.txt") = False) Then
                objFileStream = System.IO.File.Create(Application.StartupPath & "\Print_Ticket.txt")
                objFileStream.Flush()
                objFileStream.Close()
            End If

            objFileStream = Nothing

            'Fill Dataset fro Print 
            Fill_Print_DataSet()
            'Check Hide Slip Button is Enable or not 
            bln_Slip_No_Hide = IIf(ModFunction.GetSettingValues("Slip_No_Hide", 0) = 1, True, False)
            'Fill Print Control Setting variable 
            '------------------------------------------------------------------------------------------------------------
            objDos_Print.Print_Comp_Name = IIf(ModFunction.GetSettingValues("Dos_Print_Comp_Name", 1) = 1, True, False)
            ' IIf turns each setting into a Boolean, and only a value of exactly 1 gives True, so
            ' a stored 2 or -1 leaves that part switched off just like 0.
            objDos_Print.Print_Address1 = IIf(ModFunction.GetSettingValues("Dos_Print_Address1", 1) = 1, True, False)
            objDos_Print.Print_Address2 = IIf(ModFunction.GetSettingValues("Dos_Print_Address2", 0) = 1, True, False)
            objDos_Print.Print_Gross_Date = IIf(ModFunction.GetSettingValues("Dos_Print_Gross_Date", 1) = 1, True, False)
            objDos_Print.Print_Tare_Date = IIf(ModFunction.GetSettingValues("Dos_Print_Tare_Date", 1) = 1, True, False)
            objDos_Print.Print_Line_End = IIf(ModFunction.GetSettingValues("Dos_Print_end_Line", 0) = 1, True, False)
            objDos_Print.Print_Line_Weight_Seprater = IIf(ModFunction.GetSettingValues("Dos_Print_Wt_Seprate_line", 1) = 1, True, False)
            objDos_Print.Print_Operator_Sign = IIf(ModFunction.GetSettingValues("Dos_Print_Op_sign", 1) = 1, True, False)
            objDos_Print.Print_Footer = IIf(ModFunction.GetSettingValues("Dos_Print_Footer", 0) = 1, True, False)
            '---------Previous off Printing Setting---------
            objDos_Print.Print_Gross_Wt = IIf(ModFunction.GetSettingValues("Dos_Print_Gross_Wt", 0) = 1, True, False)
            ' This group passes 0 as the second argument to every lookup, unlike most of the group
            ' above.
            objDos_Print.Print_Tare_Wt = IIf(ModFunction.GetSettingValues("Dos_Print_Tare_Wt", 0) = 1, True, False)
            objDos_Print.Print_Net_Wt = IIf(ModFunction.GetSettingValues("Dos_Print_Net_Wt", 0) = 1, True, False)
            objDos_Print.Print_Date = IIf(ModFunction.GetSettingValues("Dos_Print_Date", 0) = 1, True, False)
            objDos_Print.Print_Time = IIf(ModFunction.GetSettingValues("Dos_Print_Time", 0) = 1, True, False)
            objDos_Print.Print_User_Name = IIf(ModFunction.GetSettingValues("Dos_Print_User", 0) = 1, True, False)
            objDos_Print.Print_Charge = IIf(ModFunction.GetSettingValues("Dos_Print_Charge", 0) = 1, True, False)
            '---------Previous off Printing Setting---------
            objDos_Print.Slip_Column = ModFunction.GetSettingValues("Dos_Slip_Column", 1)
            ' Numeric layout values are assigned without any range check, so a zero or negative
            ' stored width reaches objDos_Print unchanged.
            objDos_Print.Left_Space = ModFunction.GetSettingValues("Dos_Left_Space", 5)
            objDos_Print.Right_Space = ModFunction.GetSettingValues("Dos_Right_space", 5)
            objDos_Print.Bottom_Blank_Line = ModFunction.GetSettingValues("Dos_Bottom_space", 10)
            objDos_Print.Mid_Width = ModFunction.GetSettingValues("Dos_Mid_Space", 5)
            objDos_Print.Column_Header_Width = ModFunction.GetSettingValues("Dos_Column_Header_Width", 12)
            objDos_Print.Column_Value_Width = ModFunction.GetSettingValues("Dos_Column_Value_width", 15)
            ' Total_Width is read on its own; nothing here checks that the left, right, mid and
            ' column widths fit inside it.
            objDos_Print.Total_Width = ModFunction.GetSettingValues("Dos_Total_Width", 75)
            objDos_Print.Weight_Char = ModFunction.GetSettingValues("Dos_Weight_Char", 10)
            ' The same lookup serves text settings, with a string as the second argument.
            objDos_Print.Print_Footer_Text = ModFunction.GetSettingValues("Dos_Footer_Text", "")
            objDos_Print.Slip_No_Caption = ModFunction.GetSettingValues("Dos_Slip_No_Caption", "Slip No:")
            objDos_Print.Net_Weight_Caption = ModFunction.GetSettingValues("Dos_Net_Wt_Caption", "Net Wteight")

        Catch ex As Exception
            ' Reflection supplies the method name and declaring type for the log entry, so the
            ' call can be copied between methods unchanged.
            ModErrorHand.ErrorLogWrite(MethodBase.GetCurrentMethod().Name, MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError)
        End Try

    End Sub


    '------------------------------------------------------
    ' Procedure Name    : Fill_Print_DataSet"
    ' Purpose           : This procedure fill dataset form current Creat Print Dataset 
    '-----------------------------------------------------
    Private Sub Fill_Print_DataSet()
        Try
            ' Ds_Print is rebuilt on every call, so field rows from an earlier print are never
            ' left behind.
            Ds_Print = New DataSet
            ' ModVariable.TrueValue is concatenated into the SQL text, so its string form must
            ' match how IsVisible stores true; rows come back in SrNo order.
            sQry = " Select *  From tbl_Field_Setting Where  IsVisible = " & ModVariable.TrueValue & " Order By SrNo"
            ' The DataSet that FillDataTable returns replaces the one passed in, and its table is
            ' named tblFld.
            Ds_Print = ModConnection.FillDataTable(sQry, "tblFld", Ds_Print, 3)

        Catch ex As Exception
            ModErrorHand.ErrorLogWrite(MethodBase.GetCurrentMethod().Name, MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError)
        End Try
    End Sub


#End Region

#Region "QUADARIX Customization"
    ''' <summary>
    ''' Writes the text of iWt as the whole content of a fixed file at the drive root, creating the
    ''' file first when it is missing.
    ''' </summary>
    Private Sub QUADARIX_Customization(ByVal iWt As String)
        Dim strfile As String
        Dim strline As String
        Try
            strfile = "C:\Weight.pdf"
            Dim fs As System.IO.FileStream = Nothing
            'If the File Does not exists create it.....
            If (System.IO.File.Exists(strfile) = False) Then
                fs = System.IO.File.Create(strfile)
                fs.Flush()
                fs.Close()
            End If
            fs = Nothing
            If (System.IO.File.Exists(strfile) = True) Then

                ' Append False truncates the file, so it holds only the latest weight; writing the
                ' empty string first adds nothing.
                Using strmreadmyfile As New System.IO.StreamWriter(strfile, False)
                    strmreadmyfile.Write("")

                    strline = iWt

                    strmreadmyfile.Write(strline)
                    strmreadmyfile.Flush()
                    strmreadmyfile.Close()
                    strline = Nothing
                End Using

            End If
            strfile = Nothing
        Catch ex As Exception
            Call ModErrorHand.ErrorLogWrite(MethodBase.GetCurrentMethod().Name, MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, False)
        End Try
    End Sub


#End Region




    ''' <summary>
    ''' Looks up the process by name and hands its main window handle to ShowWindow with 1 as the
    ''' show command; any exception is swallowed.
    ''' </summary>
    Private Sub Get_Bring_To_Top_CCTV_Utility()

        Try
            ShowWindow(fnGetProcessHandle("CCTV_Utility"), 1)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns the main window handle of the first process whose name equals sAppTitle; ProcessName
    ''' has no .exe suffix, and lRet stays 0 when nothing matches.
    ''' </summary>
    Private Function fnGetProcessHandle(ByVal sAppTitle As String) As Long
        Dim lRet As Long

        Dim i As Integer

        Dim procs() As System.Diagnostics.Process

        procs = System.Diagnostics.Process.GetProcesses()
        For i = 0 To procs.Length - 1
            If procs(i).ProcessName.ToString = sAppTitle Then
                lRet = procs(i).MainWindowHandle
                Exit For
            End If
        Next

        ' Every Process object from GetProcesses is disposed, the matched one included, after its
        ' handle has been copied into lRet.
        For Each p As System.Diagnostics.Process In procs
            p.Dispose()
        Next

        fnGetProcessHandle = lRet

    End Function

    ''' <summary>
    ''' Starts an external program with a print switch, a fixed file and a printer name, then asks
    ''' it to close its main window until it exits.
    ''' </summary>
    Private Sub gen_pdf()
        Dim chkpdfprocesscount As Int16
        Dim objadobeactivex As System.Diagnostics.ProcessStartInfo
        Dim pexeName As String = "AcroRd32.exe"
        Dim pcmdLine As Object = "/t "
        Dim pPDFile As Object = "C:/Test.PDF"
        Dim pPrinter As Object = "BroadGun pdfMachine"

        ' The command line is "/t", the file path and the printer name, separated by spaces. The
        ' printer name is quoted, as it holds a space.
        objadobeactivex = New ProcessStartInfo(pexeName, CStr(pcmdLine + pPDFile + " """ + pPrinter + """"))
        Dim pro As New Process()
        pro.StartInfo = objadobeactivex
        pro.Start()
        pro.CloseMainWindow()
        chkpdfprocesscount = 0
        If pro.HasExited = False Then
            ' Each try waits 10 seconds and the loop stops after 100 tries, so the method can
            ' block the calling thread for about 1000 seconds (roughly 17 minutes).
            While pro.HasExited = False
                System.Threading.Thread.Sleep(10000)
                pro.CloseMainWindow()
                chkpdfprocesscount = chkpdfprocesscount + 1
                If chkpdfprocesscount >= 100 Then
                    Exit While
                End If
            End While
        End If
        ' Close releases the Process handle without ending the program, so a program still running
        ' after the last try keeps running.
        pro.Close()
        pro.Dispose()
        pro = Nothing
        objadobeactivex = Nothing

    End Sub

#Region "btnEvent"

    ' For Class Module 
    Private Sub chk_Configure_Setting_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Configure_Setting.CheckedChanged

        ' CheckState converts to Boolean, so both Checked (1) and Indeterminate (2) take this
        ' branch. When the password form does not authorise, the box stays checked and the panel
        ' keeps its previous Enabled state.
        If Me.chk_Configure_Setting.CheckState Then
            FrmAskPassword.ShowDialog()
            If FrmAskPassword.blPassAuthorise = False Then
                Exit Sub
            End If
            pnl_Configure_Admin_Setting.Enabled = True
        Else
            pnl_Configure_Admin_Setting.Enabled = False
        End If
    End Sub


    Private Sub btn_Field_Setting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Field_Setting.Click
        FrmFiledSetting.ShowDialog()
    End Sub

    Private Sub btn_Comport_Setting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Comport_Setting.Click

    End Sub

    Private Sub btn_System_Setting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_System_Setting.Click
        FrmSystemSetting.ShowDialog()
    End Sub

    Private Sub btn_Set_Password_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Set_Password.Click
        FrmUserMaster.ShowDialog()
    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Without an enabled license, a master table is capped: 24 rows still opens the form, but 25
    ''' or more shows the message. The table is filled as "tbl" and read as "TBL", which works
    ''' because DataSet table lookup ignores case when only one name matches.
    ''' </summary>
    Private Sub btn_Party_Master_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Party_Master.Click
        If Is_License_Enable = False Then
            Dim Ds As New DataSet
            sQry = " Select * From tbl_Party_Master"
            Ds = ModConnection.FillDataTable(sQry, "tbl", Ds, 3)
            If Ds.Tables("TBL").Rows.Count >= 25 Then
                General_Massage(" No More Entry Allow")
            Else
                FrmPartyMaster.ShowDialog()
            End If
            Ds = Nothing
        Else
            FrmPartyMaster.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same 25-row cap as the party master, counted on tbl_Vehicle_Master.
    ''' </summary>
    Private Sub btn_Vehicle_Master_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Vehicle_Master.Click

        If Is_License_Enable = False Then
            Dim Ds As New DataSet
            sQry = " Select * From tbl_Vehicle_Master"
            Ds = ModConnection.FillDataTable(sQry, "tbl", Ds, 3)
            If Ds.Tables("TBL").Rows.Count >= 25 Then
                General_Massage(" No More Entry Allow")
            Else
                FrmVehicleMaster.ShowDialog()
            End If
            Ds = Nothing
        Else
            FrmVehicleMaster.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Same 25-row cap, counted on tbl_Item_Master.
    ''' </summary>
    Private Sub btn_Product_Master_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Product_Master.Click

        If Is_License_Enable = False Then
            Dim Ds As New DataSet
            sQry = " Select * From tbl_Item_Master"
            Ds = ModConnection.FillDataTable(sQry, "tbl", Ds, 3)
            If Ds.Tables("TBL").Rows.Count >= 25 Then
                General_Massage(" No More Entry Allow")
            Else
                FrmItemMaster.ShowDialog()
            End If
            Ds = Nothing
        Else
            FrmItemMaster.ShowDialog()
        End If

    End Sub

    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
        ' The message only warns; the reports dialog opens whether or not the port is open.
        If Com1.Is_Port_Open = True Then

            MsgBox("Please Disconnect COM Port")
        End If
        FrmAnalysisReports.ShowDialog()
    End Sub

    Private Sub btnDelete_Slip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete_Slip.Click
        ModFunction.General_Massage(" No Permission to Delete Ticket")

    End Sub

    Private Sub btnExport_Excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport_Excel.Click
        FrmExportSAPData.ShowDialog()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click

        ' The read-me file is looked for in the application's start-up folder.
        Dim fileName As String = Application.StartupPath & "\Weighbridge_Software_Read_Me.txt"
        Process.Start("notepad.exe", fileName)

    End Sub

    Public Function Check_License() As Boolean

        Dim ClsReg As Register
        Dim AppSetup As clsApplicationSetting
        Dim lKey, strInstalllic, strLiecence, HDNO, strNewLicense As String
        Dim Ds As DataSet
        Dim StrLicense As String
        Try

            ' Returns True only when the stored license checks out; every path that prompts for a
            ' key ends the process with End instead of returning.
            Check_License = False
            ClsReg = New Register
            AppSetup = New clsApplicationSetting

            strInstalllic = ""
            HDNO = ""
            strLiecence = AppSetup.Setting_Folder_Path & "\" & AppSetup.Setting_File_Path
            ' Stays False until the check passes, so the master buttons apply the 25-row cap if
            ' this method fails or throws.
            Is_License_Enable = False

            HDNO = UCase(ClsReg.GetVolumeSerialNumber)

            If HDNO = "" Then
                HDNO = "04F357BA"      'Set default HD serial
            End If

            clsComp.pRegKey = AppSetup.INIRead("", "WB_2_11", "WB_Lie_Key", "")

            strInstalllic = AppSetup.INIRead("", "WB_2_11", "WB_Lie_Date", "")


            ' The plain entries are read first; only when one is empty is its _11 entry read and
            ' decrypted, with the tag "Key" or "Dt".
            If clsComp.pRegKey = "" Then
                clsComp.pRegKey = AppSetup.INIRead("", "WB_2_11", "WB_Lie_Key_11", "")
                clsComp.pRegKey = ClsReg.Decrypt_License(clsComp.pRegKey, "Key")
            End If

            If strInstalllic = "" Then
                strInstalllic = AppSetup.INIRead("", "WB_2_11", "WB_Lie_Date_11", "")
                strInstalllic = ClsReg.Decrypt_License(strInstalllic, "Dt")
            End If

            ' An empty or unparseable date gives today, so a blank WB_Lie_Date_11 checks the key
            ' as if it had been installed today.
            If strInstalllic <> "" And IsDate(strInstalllic) = True Then
                clsComp.PDt = CDate(strInstalllic)
            Else
                clsComp.PDt = Now.Date
            End If

            If ClsReg.CheckLicence_On_HDNo(HDNO, clsComp.pRegKey, clsComp.PDt, "WB_2_11", "WB_Lie_Key_11") = False Then

                ' The numeric form of the serial is used only in the prompt text; the loop reads
                ' the raw volume serial again before each check.
                HDNO = ClsReg.get_Numeric_MAC_ID(HDNO)

                Do
                    ' Cancel returns an empty string, as does an empty entry; either one sets
                    ' Is_License_Enable and ends the process.
                    StrLicense = InputBox(" License Expire, Please Contect To Vendor, Version 2 - 11 " & ControlChars.NewLine & " Serial No Is :-" & HDNO, " License Expire")
                    If StrLicense = "" Then
                        Is_License_Enable = True
                        Ds = Nothing

                        End
                    End If
                    HDNO = UCase(ClsReg.GetVolumeSerialNumber)

                    If HDNO = "" Then
                        HDNO = "04F357BA"
                    End If

                    ' A key is checked against today's date; a match stores the encrypted key and
                    ' today's date in the _11 entries, which the next start reads when the plain
                    ' entries are empty.
                    If ClsReg.CheckLicence_On_HDNo(HDNO, StrLicense, Now.Date, "WB_2_11", "WB_Lie_Key_11") = True Then

                        AppSetup.INIWrite("", "WB_2_11", "WB_Lie_Key_11", ClsReg.Encrypt_License(StrLicense, "Key"))

                        AppSetup.INIWrite("", "WB_2_11", "WB_Lie_Date_11", ClsReg.Encrypt_License(Format(Now.Date, DateFormatStore), "Dt"))
                        Exit Do
                    Else

                        ' A rejected key is still stored, encrypted, in both key entries before
                        ' the prompt repeats.
                        AppSetup.INIWrite("", "WB_2_11", "WB_Lie_Key", ClsReg.Encrypt_License(StrLicense, "Key"))
                        AppSetup.INIWrite("", "WB_2_11", "WB_Lie_Key_11", ClsReg.Encrypt_License(StrLicense, "Key"))

                        MsgBox(" Enter Valid License Key.")

                    End If
                Loop

                ' The program ends here even after a valid key, so the new license takes effect on
                ' the next start.
                ClsReg = Nothing
                AppSetup = Nothing
                End
            End If
            ' Reached only when the stored license checks out; "wb1" is the last argument passed
            ' to INIRead for the weighbridge name.
            sWb_ID = AppSetup.INIRead("", "WB_2_11", "Weighbridge_Name", "wb1")

            ClsReg = Nothing
            AppSetup = Nothing

            Check_License = True
            Is_License_Enable = True

        Catch ex As Exception
            ' An exception skips the last assignments, so the function returns False and
            ' Is_License_Enable keeps its last value, normally the False set above.
            ModErrorHand.ErrorLogWrite(MethodBase.GetCurrentMethod().Name, MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError)
        End Try

    End Function

#End Region

End Class
End Namespace
