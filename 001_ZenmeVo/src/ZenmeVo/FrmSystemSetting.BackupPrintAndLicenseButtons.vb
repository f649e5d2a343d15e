' Event handlers on the system-settings form. They import print-layout rows from an XML file into
' a database table, back up and restore all settings, and add a paper size to the default printer.
' They also test-print a ticket, pick file and folder paths, renew and show license details, and
' save weighbridge names to an INI file. Most handlers wrap their work in Try/Catch and report
' failures by message box or ErrorLogWrite rather than rethrowing. The long-running handlers show
' the progress control Pr and turn it off again on both the success and failure paths.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Xml
Imports System.Drawing.Printing
Imports System.Reflection
Imports System.Math
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.IO
Namespace ZenmeVo
Partial Public Class FrmSystemSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads Net_Print_Setting.xml into a DataSet and inserts each row of its first table as one
    ''' row of tblTicket_Net_Print_Setting. The file name is relative, so it resolves against the
    ''' process's current directory. A missing file or an empty DataSet throws, and the Catch shows
    ''' the message.
    ''' </summary>
    Private Sub btnData_Import_From_XML_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' A YesNo box returns only Yes or No, so every answer other than No goes on to the
            ' import.
            If MsgBox("Are You Sure To Import Old Net_Printing Data.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            Dim Ds As New DataSet

            Ds.ReadXml("Net_Print_Setting.xml")

            Dim sQry1 As String = ""

            Dim i As Int16 = 0

            For i = 0 To Ds.Tables(0).Rows.Count - 1

                ' Numeric columns pass through Val, which reads leading digits and gives 0 for
                ' empty or non-numeric text, so "12abc" becomes 12. Text columns have single
                ' quotes doubled, so O'Neil is written as O''Neil inside the SQL literal. Sr_No is
                ' the only value left unquoted; the other numbers are sent as quoted strings.
                sQry1 = "Insert Into tblTicket_Net_Print_Setting (  [Sr_No] ,[Field_Name] ,[Field_Text] ,[Heading_Size] ,[Value_Size] ,[Ticket_Width] " & _
                           ",[Ticket_Height] ,  [iTop] ,[iLeft] ,[Field_Width] ,[Field_Height] ,[Font_Size],[IsBold],[IsVisible],[Text_Align],[Slip_Top]," & _
                           "  [Slip_Left],[Draw_Box],[Ticket_Type],[Is_PrePrinted], [Total_Char] ) Values " & _
                           " ( " & Val(Ds.Tables(0).Rows(i)("Sr_No")) & ", " & _
                           " '" & Ds.Tables(0).Rows(i)("Field_Name").ToString.Replace("'", "''") & "', " & _
                           " '" & Ds.Tables(0).Rows(i)("Field_Text").ToString.Replace("'", "''") & "', " & _
                           " '" & Val(Ds.Tables(0).Rows(i)("Heading_Size").ToString) & "', " & _
                           " '" & Val(Ds.Tables(0).Rows(i)("Value_Size").ToString) & "', " & _
                           " '" & Val(Ds.Tables(0).Rows(i)("Ticket_Width").ToString) & "', " & _
                           " '" & Val(Ds.Tables(0).Rows(i)("Ticket_Height").ToString) & "', " & _
                           " '" & Val(Ds.Tables(0).Rows(i)("iTop").ToString) & "', " & _
                           " '" & Val(Ds.Tables(0).Rows(i)("iLeft").ToString) & "', " & _
                           " '" & Val(Ds.Tables(0).Rows(i)("Field_Width").ToString) & "', " & _
                           " '" & Val(Ds.Tables(0).Rows(i)("Field_Height").ToString) & "', " & _
                           " '" & Val(Ds.Tables(0).Rows(i)("Font_Size").ToString) & "', " & _
                           " '" & Ds.Tables(0).Rows(i)("IsBold").ToString.Replace("'", "''") & "', " & _
                           " '" & Ds.Tables(0).Rows(i)("IsVisible").ToString.Replace("'", "''") & "', " & _
                           " '" & Val(Ds.Tables(0).Rows(i)("Text_Align").ToString) & "', " & _
                           " '" & Val(Ds.Tables(0).Rows(i)("Slip_Top").ToString) & "', " & _
                           " '" & Val(Ds.Tables(0).Rows(i)("Slip_Left").ToString) & "', " & _
                           " '" & Ds.Tables(0).Rows(i)("Draw_Box").ToString.Replace("'", "''") & "', " & _
                           " '" & Val(Ds.Tables(0).Rows(i)("Ticket_Type").ToString) & "', " & _
                           " '" & Ds.Tables(0).Rows(i)("Is_PrePrinted").ToString.Replace("'", "''") & "', " & _
                           " '" & Val(Ds.Tables(0).Rows(i)("Total_Char").ToString) & "' " & _
                           " )"

                ' Each row runs as its own statement with no transaction shown here. If one insert
                ' throws, the rows before it stay inserted and the loop stops at the failing row.
                UsrRegister.clsConnection.ExicuteNoneQuery(sQry1, 3, True)
            Next

            Ds = Nothing

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnBackup_All_Setting_In_XML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackup_All_Setting_In_XML.Click
        Try
            ' Success is reported only when the backup call returns True; a False result shows
            ' nothing.
            If UsrRegister.clsConnection.Backup_All_Setting_In_XML = True Then
                MsgBox("Setting Export Successfully In XML File.")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnRestore_All_Setting_In_XML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRestore_All_Setting_In_XML.Click
        Try
            If MsgBox("Are You Sure Want to Import Settin From XML File, One Its Imported then no Roll Back Setting Data.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' Save and Close are disabled and Pr is shown while the restore runs. Both the normal
            ' path and the Catch turn them back on.
            btnSave.Enabled = False
            btnClose.Enabled = False
            Pr.Visible = True
            If UsrRegister.clsConnection.Restore_All_Setting_In_XML = True Then
                MsgBox("Setting Import Successfully")
                ' After a successful restore, RunApplicationEnd is called first. With a debugger
                ' attached the application only exits; otherwise Application.Restart starts a
                ' fresh instance.
                RunApplicationEnd()
                If Debugger.IsAttached = True Then
                    Application.Exit()
                Else
                    Application.Restart()
                End If
            End If
            ' Reached when the restore returns False, or after the exit or restart request has
            ' been issued.
            Pr.Visible = False
            btnSave.Enabled = True
            btnClose.Enabled = True

        Catch ex As Exception
            Pr.Visible = False
            btnSave.Enabled = True
            btnClose.Enabled = True
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnCreate_Paper_Size_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreate_Paper_Size.Click
        Try
            ' An empty selection does nothing, so no progress control is shown.
            If cmbPaperSize.Text.Trim = "" Then Exit Sub
            Dim SPaperSize As String = ""
            pr_paper.Visible = True
            pr_paper.BringToFront()
            ' This check ignores case, so "custome_paper_size" also selects the text box value.
            ' The text box is cleared whenever a named size is used.
            If UCase(cmbPaperSize.Text.Trim) = UCase("Custome_Paper_Size") Then
                SPaperSize = txtCustome_Paper_Size.Text.Trim
            Else
                SPaperSize = cmbPaperSize.Text.Trim
                txtCustome_Paper_Size.Clear()
            End If
            ' Width comes from the number before the X in the size name and height from the number
            ' after it, so "4X6" gives 4 and 6. The name needs a number in both places. Otherwise
            ' CInt throws, and the Catch shows the message and hides pr_paper.
            Dim sSizeParts() As String = UCase(SPaperSize).Split("X"c)
            ' Only the first two parts of the split are used, so "4X6X8" creates a 4 by 6 size.
            ' Whether those numbers are inches, millimetres or another unit is up to
            ' AddCustomPaperSizeToDefaultPrinter.
            UsrRegister.CustomPaperSize.CustomPaperSize.AddCustomPaperSizeToDefaultPrinter(SPaperSize, CInt(sSizeParts(0)), CInt(sSizeParts(1)))
            pr_paper.Visible = False
            MsgBox("Paper Size Created.", MsgBoxStyle.Information)
        Catch ex As Exception
            pr_paper.Visible = False
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmbPaperSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPaperSize.SelectedIndexChanged
        Try
            ' This comparison is case-sensitive, unlike the one in btnCreate_Paper_Size_Click, so
            ' the text box appears only for the exact spelling. The empty Catch swallows any
            ' error.
            If cmbPaperSize.Text = "Custome_Paper_Size" Then
                txtCustome_Paper_Size.Visible = True
            Else
                txtCustome_Paper_Size.Visible = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Starts a fixed command script through the shell with the "runas" verb, which asks Windows to
    ''' run it elevated. If the user declines the elevation prompt, or the file is missing,
    ''' Process.Start throws and the message is shown.
    ''' </summary>
    Private Sub Aoto_SQL_Data_Base_Backup(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim procInfo As New ProcessStartInfo()
            ' The Verb is honoured only when UseShellExecute is True.
            procInfo.UseShellExecute = True
            procInfo.FileName = "E:\Aoto_SQL_Data_Base_Backup\databaseBackup.cmd"
            procInfo.WorkingDirectory = ""
            procInfo.Verb = "runas"
            Process.Start(procInfo)
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub


    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            Pr.Visible = True
            Wait(100)
            ' Settings are saved and FillDsGlobalMaster is called before the ticket prompt, so
            ' both run even if the user then cancels.
            Save_Setting()
            FillDsGlobalMaster()

            ' Cancel returns an empty string, and Val turns that into 0, as it does any
            ' non-numeric text. A 0 skips to REM_Code. Text such as "12a" gives ticket 12.
            Dim lTicket_No As Long = Val(InputBox(" Please Enter Ticket_No : - ", " Print Ticket_No....", 0))
            If lTicket_No = 0 Then
                GoTo REM_Code
            End If
            ' When this flag is set, the lookup and printing are skipped entirely.
            If bln_Ticket_Print_Not_Require = True Then GoTo REM_Code
            ' Only tickets that are not marked deleted are found. The number is appended as a
            ' Long, so no quoting is needed.
            sQry = " Select Ticket_No, NetWt From View_Slip_ALL Where Is_Deleted = 0 And Ticket_No = " & lTicket_No
            Dim ds As New DataSet
            ds.Tables.Clear()
            ds = UsrRegister.clsConnection.FillDataTable(sQry, "tbl", ds, 3, True)
            If ds.Tables(0).Rows.Count = 0 Then
                Call MsgBox("Ticket No Not Found...")
                ds = Nothing
                ' Exit Sub inside the Try still runs the Finally, so Pr is hidden here too.
                Exit Sub
            End If
            ds = Nothing

            Dim Ticket_Freom_Print As New FrmTicket_Serach
            ' A new FrmTicket_Serach instance is created only to call Print_Ticket for the chosen
            ' number.
            Ticket_Freom_Print.Print_Ticket(lTicket_No)
            Ticket_Freom_Print = Nothing
REM_Code:
            Wait(10)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The Finally hides Pr on every path. DoEvents then lets the form repaint before the
            ' handler returns.
            Pr.Visible = False
            Application.DoEvents()
        End Try
    End Sub

    Private Sub btnMain_BG_Image_Path_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMain_BG_Image_Path.Click
        Try
            Dim MDIBG_Image As New OpenFileDialog()
            MDIBG_Image.InitialDirectory = Application.StartupPath + "\Screens"
            MDIBG_Image.ShowDialog()
            ' SafeFileName is empty when the dialog is cancelled, so a cancel keeps the old path
            ' and does not reload the background.
            If MDIBG_Image.SafeFileName <> "" Then
                txtMain_BG_Image_Path.Text = MDIBG_Image.FileName
                If txtMain_BG_Image_Path.Text <> "" Then
                    ' The MDI parent reloads its background from the chosen file straight away,
                    ' before the settings are saved.
                    MDI.Load_MDI_BG_Image(txtMain_BG_Image_Path.Text)
                End If
            End If
            MDIBG_Image = Nothing
            ' This runs even when the dialog was cancelled, so the tooltip is refreshed from the
            ' current path either way.
            Set_ToolTip2_Value(txtMain_BG_Image_Path, "1")
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.ShowOnlyMessage, True)
        End Try
    End Sub

    Private Sub btnSelect_Export_PDF_File_Path_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect_Export_PDF_File_Path.Click
        Try
            Dim sBrowse As New FolderBrowserDialog()
            ' A cancelled folder dialog leaves the existing export path unchanged.
            If sBrowse.ShowDialog() = DialogResult.OK Then txtExport_PDF_File_Path.Text = sBrowse.SelectedPath
            Set_ToolTip2_Value(txtExport_PDF_File_Path, "1")
            sBrowse = Nothing
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.ShowOnlyMessage, True)
        End Try
    End Sub

    Private Sub btnBrowse_Report_Name_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse_Report_Name.Click
        Try
            Dim objOpenFD As New OpenFileDialog()
            objOpenFD.Title = " Select Slip Printing Reports File."
            objOpenFD.InitialDirectory = ReportPath
            ' Printing type index 4 selects the frx filter; every other index selects the Rpt
            ' filter.
            If cmbPrinting_Type.SelectedIndex = 4 Then
                objOpenFD.Filter = "Rpt files (*.frx)|*.Rpt|All files (*.frx)|*.frx"
            Else
                objOpenFD.Filter = "Rpt files (*.Rpt)|*.Rpt|All files (*.Rpt)|*.Rpt"
            End If
            ' FilterIndex is 1-based, so 2 preselects the second filter entry: *.frx for index 4
            ' and *.Rpt otherwise.
            objOpenFD.FilterIndex = 2
            objOpenFD.RestoreDirectory = True
            If objOpenFD.ShowDialog() = DialogResult.OK Then
                ' Only the file name is stored, without its folder.
                cmbPrint_Report_Name.Text = objOpenFD.SafeFileName
            End If

        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.ShowOnlyMessage, True)
        End Try
    End Sub

    Private Sub btnRenew_License_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRenew_License.Click
        Try
            If MsgBox("Are You Sure to Renew License, One's Contact to Supplier and Then Process it.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim objPwD As New FrmAskPassword_Only
                ' The expected password comes from ModGen_Fun.Today_Pass. The result of the dialog
                ' is read back through blPassAuthorise.
                objPwD.sPassword = ModGen_Fun.Today_Pass
                ' With a debugger attached, the password prompt is skipped and authorisation is
                ' set directly.
                If Debugger.IsAttached = True Then
                    objPwD.blPassAuthorise = True
                Else
                    objPwD.ShowDialog()
                End If
                If objPwD.blPassAuthorise = True Then
                    ' The stored key is removed first, so Check_License then runs with no key in
                    ' place.
                    Remove_Licence_Key()
                    Check_License()
                End If
                ' The password form is disposed whether or not the password was accepted.
                objPwD.Dispose()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Asks for the password from ModGen_Fun.Today_Pass_For_Verify, with no debugger bypass. On
    ''' success it shows four hidden groups and panels; nothing in this method hides them again.
    ''' </summary>
    Private Sub Open_OEM_Screen()
        Try
            Dim objPwD As New FrmAskPassword_Only
            objPwD.Text = "Verify Password"
            objPwD.sPassword = ModGen_Fun.Today_Pass_For_Verify
            objPwD.ShowDialog()

            If objPwD.blPassAuthorise = True Then
                grpOEM_Screens.Visible = True
                grpSub_Time_Interval.Visible = True
                PnlOther_Setting.Visible = True
                PnlOther_Setting2.Visible = True
            End If
            objPwD.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Display_License_Detail()
        Try
            ' The list is cleared first, so repeated refreshes do not stack duplicate lines.
            LstLicense.Items.Clear()
            Dim sLicenseType As String = ""
            ' Only types 1, 2 and 3 set a label. Any other value leaves the label empty and adds
            ' an empty first line to the list.
            If iLicense_Type = 1 Then
                sLicenseType = " License Type:- Serial Key - " & Get_License_Serial_No()
            ElseIf iLicense_Type = 2 Then
                ' Check_Dongle_Connected is called before the dongle fields below are read and
                ' listed.
                Check_Dongle_Connected()
                sLicenseType = " License Type:- Dongle"
            ElseIf iLicense_Type = 3 Then
                sLicenseType = " License Type:- Reg_Key"
            End If
            lblLicense_Type.Text = sLicenseType
            LstLicense.Items.Add(sLicenseType)
            If iLicense_Type = 2 Then
                LstLicense.Items.Add(" Dongle No :- " & sDongle_No)
                LstLicense.Items.Add(" Client Name :- " & sDongle_Comp_Name)
                LstLicense.Items.Add(" Remarks :- " & sDongle_Location)
                LstLicense.Items.Add(" Dealer :- " & sDongle_Dealer)
            End If
            ' Each feature line is added only when its flag is set.
            If Is_CCTV_License_Enable = True Then
                LstLicense.Items.Add(" Active CCTV :- " & IIf(Is_CCTV_License_Enable = True, "Actived", "Disable"))
            End If
            If Is_SMS_License_Enable = True Then
                LstLicense.Items.Add(" Active SMS/Email :- " & IIf(Is_SMS_License_Enable = True, "Actived", "Disable"))
            End If
            If Is_GST_License_Enable = True Then
                LstLicense.Items.Add(" Active GST :- " & IIf(Is_GST_License_Enable = True, "Actived", "Disable"))
            End If
            If Is_Batch_License_Enable = True Then
                LstLicense.Items.Add(" Active Batch :- " & IIf(Is_Batch_License_Enable = True, "Actived", "Disable"))
            End If
            If Is_Multi_WB_License_Enable = True Then
                LstLicense.Items.Add(" Active Multi WB :- " & IIf(Is_Multi_WB_License_Enable = True, "Actived", "Disable"))
            End If
            If Is_In_Out_License_Enable = True Then
                LstLicense.Items.Add(" Active Inward-OutWard :- " & IIf(Is_In_Out_License_Enable = True, "Actived", "Disable"))
            End If
            If Is_Axle_License_Enable = True Then
                LstLicense.Items.Add(" Active Axel WB :- " & IIf(Is_Axle_License_Enable = True, "Actived", "Disable"))
            End If
            If Is_Multi_Product_License_Enable = True Then
                LstLicense.Items.Add(" Active Multi Product :- " & IIf(Is_Multi_Product_License_Enable = True, "Actived", "Disable"))
            End If
            If Is_Web_Rep_License_Enable = True Then
                LstLicense.Items.Add(" Active Web Reporting :- " & IIf(Is_Web_Rep_License_Enable = True, "Actived", "Disable"))
            End If
            LstLicense.Items.Add(" License Active Date :- " & sLicense_Activation_Date)
            ' The support end date is the activation date plus one calendar year.
            ' sLicense_Activation_Date is text that DateAdd converts; text it cannot parse throws,
            ' and the Catch adds the method name to the message.
            LstLicense.Items.Add(" Online Support Up to :- " & (DateAdd(DateInterval.Year, 1, sLicense_Activation_Date)))
            ' ans counts days from the support end date to today, so it is negative while support
            ' lasts. With 30 days left, ans is -30 and Math.Abs shows 30.
            Dim ans As Int32 = DateDiff(DateInterval.Day, DateAdd(DateInterval.Year, 1, sLicense_Activation_Date), Now.Date, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
            ' The comparison is strict, so on the end date itself the status already reads
            ' "Support Completed".
            LstLicense.Items.Add(" Online Support Status :- " & IIf(Now.Date < DateAdd(DateInterval.Year, 1, sLicense_Activation_Date), " Support Continue For " & Math.Abs(ans) & " - Day ", "Support Completed"))
        Catch ex As Exception
            MsgBox(ex.Message & ", From : Display_License_Detail")
        End Try
    End Sub

    Private Sub btnBtnRefresh_Lic_Detail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBtnRefresh_Lic_Detail.Click
        Display_License_Detail()
    End Sub


    Private Sub btnSave_Weighbridge_Name_Second_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave_Weighbridge_Name_Second.Click
        Try

            ' These three settings are written before any name is validated, so they are kept even
            ' when a later check exits early.
            clsApp.INIWrite("", sSection_Name, "Active_Weighbridge_Selection_Mandatory", chkActive_Weighbridge_Selection_Mandatory.CheckState)
            clsApp.INIWrite("", sSection_Name, "Active_Cumulative_Both_Weighbridge_Weight", chkActive_Cumulative_Both_Weighbridge_Weight.CheckState)
            ' SelectedIndex is -1 when nothing is chosen, and that value is written as is.
            clsApp.INIWrite("", sSection_Name, "MultiWB_Select_Type", Val(cmbMultiWB_Select_Type.SelectedIndex))

            clsApp.INIWrite("", sSection_Name, "Active_First_Weighbridge_Facility", chkActive_First_Weighbridge_Facility.CheckState)
            ' The checks run in sequence between writes. A missing first name stops the save after
            ' the first facility flag is written, and the keys that follow keep their old values.
            If cmbWeighbridge_Name_First.Text = "" Then
                MsgBox("Select First Weighbridge Name.")
                Exit Sub
            End If
            clsApp.INIWrite("", sSection_Name, "Weighbridge_Name_First", IIf(cmbWeighbridge_Name_First.Text = "", "WB1", cmbWeighbridge_Name_First.Text))
            If cmbLocal_Indicator_Name_First.Text = "" Then
                MsgBox("Select First Weight Indicator Name.")
                Exit Sub
            End If
            clsApp.INIWrite("", sSection_Name, "Local_Indicator_Name_First", cmbLocal_Indicator_Name_First.Text)
            clsApp.INIWrite("", sSection_Name, "Active_Second_Weighbridge_Facility", chkActive_Second_Weighbridge_Facility.CheckState)
            If cmbWeighbridge_Name_Second.Text = "" Then
                MsgBox("Select Second Weighbridge Name.")
                Exit Sub
            End If
            clsApp.INIWrite("", sSection_Name, "Weighbridge_Name_Second", IIf(cmbWeighbridge_Name_Second.Text = "", "WB2", cmbWeighbridge_Name_Second.Text))
            If cmbLocal_Indicator_Name_Second.Text = "" Then
                MsgBox("Select Second Weight Indicator Name.")
                Exit Sub
            End If
            clsApp.INIWrite("", sSection_Name, "Local_Indicator_Name_Second", cmbLocal_Indicator_Name_Second.Text)
            MsgBox("Data Save Successfully. On Local PC.")
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.ShowOnlyMessage, True)
        End Try
    End Sub




    Private Sub cmbExport_Format_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbExport_Format.SelectedIndexChanged
        ' Index 0 shows the Excel password controls. Any other index, including -1 when the
        ' selection is cleared, hides them.
        If cmbExport_Format.SelectedIndex = 0 Then
            grpExcel_Password.Visible = True
            chkActive_Export_Excel_File_Password_With_Protected.Visible = True
        Else
            chkActive_Export_Excel_File_Password_With_Protected.Visible = False
            grpExcel_Password.Visible = False
        End If
    End Sub

End Class
End Namespace
