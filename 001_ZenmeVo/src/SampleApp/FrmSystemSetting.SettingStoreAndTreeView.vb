' Reads and writes the weighing program's per-company settings in tblCompanySetting and shows them
' on the settings form's controls, alongside a tree view that picks which group of settings is
' visible. Refresh_Setting loads every row for the current CoCode into the shared DsTmp/DwTmp pair
' once, then calls GetSetting_Local for each control, so GetSetting_Local only works after that
' load. Settings are stored as text and turned back into check states, indices or text, with a
' default used when a name has no row. Auto-backup values come from an INI file rather than the
' table.
Imports System.Data.OleDb

Namespace SampleApp
Partial Public Class FrmSystemSetting
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds one Insert with the name and value as quoted literals and the type, company, year and
    ''' user as unquoted numbers. Each call adds a new row and never updates an old one, so saving
    ''' the same name twice leaves two rows. EntryDate holds only today's date, formatted with
    ''' DateFormatStore.
    ''' </summary>
    Private Sub SaveSetting_Local(ByVal SettingName As String, ByVal SettingValue As String, ByVal iSettingType As Integer)
        Try
            sQry = ""
            ' Single quotes in the name and value are doubled so a value such as O'Neil stays
            ' inside its SQL string literal.
            sQry = "" & _
                " Insert Into tblCompanySetting ( SettingName, SettingValue, SettingType," & _
                " CoCode, YearID, UserID, EntryDate) Values ('" & Replace(SettingName, "'", "''") & "', '" & Replace(SettingValue, "'", "''") & "', " & iSettingType & ", " & _
                CoCode & ", " & YearID & ", " & UserID & ",'" & Format(Now.Date, DateFormatStore) & "' ) "

            ExicuteNoneQuery(sQry, 3)
        Catch ex As System.Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the form from stored settings. The query filters only on CoCode, so rows saved under
    ''' any YearID or UserID for the company are all loaded.
    ''' </summary>
    Private Sub Refresh_Setting()
        Try
            ' A fresh DataSet is used so rows from an earlier refresh cannot mix with this load.
            DsTmp = New DataSet()
            DsTmp.Tables.Clear()

            sQry = " Select * From tblCompanySetting Where CoCode = " & CoCode & ""
            DsTmp = FillDataTable(sQry, "tbl", DsTmp, 3)
            ' DwTmp is the view that GetSetting_Local filters by name, so every lookup below
            ' depends on this line running first.
            DwTmp = New DataView(DsTmp.Tables("tbl"))


            ' Stored values are the strings "0" and "1", which CBool turns into False and True.
            ' The integer defaults are widened to the String parameter, so a default of 1 arrives
            ' as "1".
            ChkApplyUserRightAddEditDelete.Checked = CBool(GetSetting_Local(ChkApplyUserRightAddEditDelete.Name, 1))
            chkSlipEntryDateEditable.Checked = CBool(GetSetting_Local(chkSlipEntryDateEditable.Name, 1))
            chkAskForSlipPrinting.Checked = CBool(GetSetting_Local(chkAskForSlipPrinting.Name, 1))
            chkIsManualEntryRequire.Checked = CBool(GetSetting_Local(chkIsManualEntryRequire.Name, 1))
            ' Several settings are stored under fixed names, while the four lines above use the
            ' control's own Name as the key.
            chkSlipEntryDateVisible.Checked = CBool(GetSetting_Local("SlipEntryDateVisible", 1))
            chkSlipEntryDateVisibleInReports.Checked = CBool(GetSetting_Local("SlipEntryDateVisibleInReports", 1))
            ChkGrossWeightIsVisibleInSlipRegisterReports.Checked = CBool(GetSetting_Local("GrossWeightIsVisibleInSlipRegisterReports", 1))
            chkCheckTareWeightDiffrent.Checked = CBool(GetSetting_Local("CheckTareWeightDiffrent", 0))
            txtTareWeightDifrent.text() = GetSetting_Local("txtTareWeightDifrent", 50)
            chkIsAuditRequire.Checked = CBool(GetSetting_Local("IsAuditRequire", 1))
            chkIsReportsRightRequire.Checked = CBool(GetSetting_Local("IsReportsRightRequire", 1))
            chkDirectNettWeightVisibleInSlipEntry.Checked = CBool(GetSetting_Local("DirectNettWeightVisibleInSlipEntry", 0))

            CmbPrinter.Text = GetSetting_Local("Printer_Name", "Default")
            cmbPaperSize.Text = GetSetting_Local("Paper_Size", "9x5")
            ' The stored text is converted implicitly to an integer index, so a value outside the
            ' combo's item range raises an error and ends the rest of the refresh in the Catch
            ' block.
            cmbPrinter_Type.SelectedIndex = GetSetting_Local("Printer_Type", 0)
            Chk_Is_User_Password_Auto_Expire.Checked = CBool(GetSetting_Local("Is_User_Password_Auto_Expire", 0))
            chkIs_CCTV_Enable.Checked = CBool(GetSetting_Local("Is_CCTV_Enable", 0))

            ' Any non-zero check state counts as true here, so the CCTV fields and the license
            ' check load only when CCTV is enabled.
            If chkIs_CCTV_Enable.CheckState Then
                chkEnable_Photo_Viewer.Checked = CBool(GetSetting_Local("Enable_Photo_Viewer", 0))

                txtCCTV_File_Path.Text() = GetSetting_Local("CCTV_File_Path", "")
                If txtCCTV_File_Path.Text() = "" Then
                    ' An empty stored path falls back to this default folder.
                    txtCCTV_File_Path.Text() = "D:\CCTV Image"
                End If
                Call CCTV_License_Checking()

                ' The label is shown in red when the license check reports the CCTV license as
                ' enabled, and in black otherwise.
                If Is_CCTV_License_Enable Then
                    lblCCTV_License.ForeColor = System.Drawing.Color.Red
                Else
                    lblCCTV_License.ForeColor = System.Drawing.Color.Black
                End If
            End If

            chkMulti_Weigh_Feature_Require.Checked = CBool(GetSetting_Local("Multi_Weigh_Feature_Require", 0))

            ChkDisplay_Stable_Reading.Checked = CBool(GetSetting_Local("Display_Stable_Reading", 0))
            txtDisplay_Stable_Reading_Cycle.Text() = GetSetting_Local("Display_Stable_Reading_Cycle", 10)
            txtCompany_Name.Text() = GetSetting_Local("Company_Name", "Demo Company")
            cmbExport_Format.SelectedIndex = GetSetting_Local("Export_Format", 2)

            chk_Set_Display_Color_On_SlipEntry.Checked = CBool(GetSetting_Local("Set_Display_Color_On_SlipEntry", 0))
            cmbBg_Color.Text = ""
            cmbBg_Color.Text = GetSetting_Local("cmbBg_Color", "")
            chk_Set_Arial_Font_on_Display.Checked = CBool(GetSetting_Local("Set_Arial_Font_on_Display", 0))
            ' This index is set from the "View_Too_Menu" setting. When draft printing is on, the
            ' same combo's Text is set again further down from "Dos_Slip_Column", and that later
            ' value wins.
            cmb_Dos_Slip_Column.SelectedIndex = Val(GetSetting_Local("View_Too_Menu", 0))
            chkConnect_Comport_Automatic_With_Form_Opening.Checked = CBool(GetSetting_Local("Connect_Comport_Automatic_With_Form_Opening", 0))
            chk_Open_Slip_Entry_Form_After_User_Login.Checked = CBool(GetSetting_Local("Open_Slip_Entry_Form_After_User_Login", 0))

            chk_Enable_Manual_Tare_Entry.Checked = CBool(GetSetting_Local("Enable_Manual_Tare_Entry", 0))
            chk_Default_Gross_Weight_Select_Firat_Time.Checked = CBool(GetSetting_Local("Default_Gross_Weight_Select_Firat_Time", 0))
            ' These settings go to CheckState through CInt, so a stored 2 would give the
            ' indeterminate state rather than just checked or unchecked.
            chk_Slip_No_Hide.CheckState = CInt(GetSetting_Local("Slip_No_Hide", 0))
            chk_Last_slip_No_Hide.CheckState = CInt(GetSetting_Local("Last_slip_No_Hide", 0))
            chk_Gross_Tare_Disable.CheckState = CInt(GetSetting_Local("Gross_Tare_Disable", 0))
            chk_All_Field_Disable_In_second_Entry.CheckState = CInt(GetSetting_Local("All_Field_Disable_In_second_Entry", 0))

            chk_Slip_No_Disable.CheckState = CInt(GetSetting_Local("Slip_No_Disable", 0))
            chk_Disable_Net_Weight_Negative_Indication.CheckState = CInt(GetSetting_Local("Disable_Net_Weight_Negative_Indication", 0))
            chk_Disable_Payment_Mode.CheckState = CInt(GetSetting_Local("Disable_Payment_Mode", 0))
            chk_Disable_Slip_Delete_Right.CheckState = CInt(GetSetting_Local("Disable_Slip_Delete_Right", 0))
            chk_Disable_Slip_edit_Right.CheckState = CInt(GetSetting_Local("Disable_Slip_edit_Right", 0))
            chk_Disable_Slip_RePrint.CheckState = CInt(GetSetting_Local("Disable_Slip_RePrint", 0))

            chk_LAN_Setting_Enable.CheckState = CInt(GetSetting_Local("LAN_Setting_Enable", 0))
            chk_Use_Single_Entry.CheckState = CInt(GetSetting_Local("Use_Single_Entry", 0))
            chk_Allow_Save_Zero_Weight.CheckState = CInt(GetSetting_Local("Allow_Save_Zero_Weight", 0))
            chk_Select_Tare_Weight_Automatic.CheckState = CInt(GetSetting_Local("Select_Tare_Weight_Automatic", 0))
            chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time.CheckState = CInt(GetSetting_Local("Active_Auto_Weight_Capture_In_Ticket_Saving_Time", 0))
            chk_Active_Disable_Geoss_Tare_Selection_Option.CheckState = CInt(GetSetting_Local("Active_Disable_Geoss_Tare_Selection_Option", 1))

            chkTicket_Print_With_Deaft_Printing.Checked = CBool(GetSetting_Local("Ticket_Print_With_Deaft_Printing", 0))
            ' The DOS slip layout settings are read only when draft printing is checked. Otherwise
            ' those controls keep whatever they held before.
            If (chkTicket_Print_With_Deaft_Printing.Checked = True) Then
                chk_Dos_Print_Comp_Name.Checked = CBool(GetSetting_Local("Dos_Print_Comp_Name", 1))
                chk_Dos_Print_Address1.Checked = CBool(GetSetting_Local("Dos_Print_Address1", 1))
                chk_Dos_Print_Address2.Checked = CBool(GetSetting_Local("Dos_Print_Address2", 0))
                chk_Dos_Print_end_Line.Checked = CBool(GetSetting_Local("Dos_Print_end_Line", 0))
                chk_Dos_Print_Footer.Checked = CBool(GetSetting_Local("Dos_Print_Footer", 0))
                chk_Dos_Print_Gross_Date.Checked = CBool(GetSetting_Local("Dos_Print_Gross_Date", 1))
                chk_Dos_Print_Tare_Date.Checked = CBool(GetSetting_Local("Dos_Print_Tare_Date", 1))
                chk_Dos_Print_Op_sign.Checked = CBool(GetSetting_Local("Dos_Print_Op_sign", 1))
                chk_Dos_Print_Wt_Seprate_line.Checked = CBool(GetSetting_Local("Dos_Print_Wt_Seprate_line", 1))
                chk_Dos_Print_Gross_Wt.Checked = CBool(GetSetting_Local("Dos_Print_Gross_Wt", 1))
                chk_Dos_Print_Tare_Wt.Checked = CBool(GetSetting_Local("Dos_Print_Tare_Wt", 1))
                chk_Dos_Print_Net_Wt.Checked = CBool(GetSetting_Local("Dos_Print_Net_Wt", 1))
                chk_Dos_Print_Date.Checked = CBool(GetSetting_Local("Dos_Print_Date", 0))
                chk_Dos_Print_Time.Checked = CBool(GetSetting_Local("Dos_Print_Time", 0))
                chk_Dos_Print_User.Checked = CBool(GetSetting_Local("Dos_Print_User", 0))
                chk_Dos_Print_Charge.Checked = CBool(GetSetting_Local("Dos_Print_Charge", 0))

                txt_Dos_Bottom_space.text() = GetSetting_Local("Dos_Bottom_space", 10)
                txt_Dos_Column_Header_Width.text() = GetSetting_Local("Dos_Column_Header_Width", 12)
                txt_Dos_Column_Value_width.text() = GetSetting_Local("Dos_Column_Value_width", 15)
                txt_Dos_Left_Space.text() = GetSetting_Local("Dos_Left_Space", 5)
                txt_Dos_Mid_Space.text() = GetSetting_Local("Dos_Mid_Space", 5)
                txt_Dos_Right_space.text() = GetSetting_Local("Dos_Right_space", 5)
                cmb_Dos_Slip_Column.Text = GetSetting_Local("Dos_Slip_Column", 1)
                txt_Dos_Total_Width.text() = GetSetting_Local("Dos_Total_Width", 75)
                txt_Dos_Weight_Char.text() = GetSetting_Local("Dos_Weight_Char", 10)
                txt_Dos_Footer_Text.text() = GetSetting_Local("Dos_Footer_Text", "")
                txtDos_Slip_No_Caption.text() = GetSetting_Local("Dos_Slip_No_Caption", "Slip No")
                txt_Dos_Net_Wt_Caption.text() = GetSetting_Local("Dos_Net_Wt_Caption", "Net Weight")

                chk_Print_Continue.CheckState = CInt(GetSetting_Local("Print_Continue", 0))

            End If

            ' The auto-backup flag is read from the INI section rather than tblCompanySetting, and
            ' any non-zero number counts as on.
            chk_Auto_Backup_Database_Facility.Checked = IIf(CDbl(clsApp.INIRead("", "WB_2_11", "Auto_Backup_Database_Facility", "0")) = 0, False, True)
            If (clsComp.pAccess_DataBase_Path <> "") Then
                ' Keeps the database path up to the end of the first "System" match, found without
                ' regard to case. For "C:\App\System\data.mdb", InStr returns 8, and Mid(path, 1,
                ' 13) gives "C:\App\System". If there is no match, the path is empty.
                txt_Auto_Backup_Source_Path.Text = IIf(InStr(clsComp.pAccess_DataBase_Path, "System", CompareMethod.Text) > 0, Mid(clsComp.pAccess_DataBase_Path, 1, InStr(clsComp.pAccess_DataBase_Path, "System", CompareMethod.Text) + 5), "")
                txt_Auto_Backup_Destination_Path.Text = clsApp.INIRead("", "WB_2_11", "Auto_Backup_Destination_Path", "")
                If (txt_Auto_Backup_Destination_Path.Text = "") Then
                    ' When no backup destination is stored and drive D exists, the default becomes
                    ' "D:\Weighbridge_Software_Auto_Backup". If drive D does not exist, the field
                    ' is left empty.
                    Dim sfindDriveExist As String = "D:\"
                    Dim bfindDriveExist As Boolean
                    bfindDriveExist = Drive_Exist(sfindDriveExist)
                    If (bfindDriveExist = True) Then
                        sfindDriveExist &= "Weighbridge_Software_Auto_Backup"
                        txt_Auto_Backup_Destination_Path.Text = sfindDriveExist
                    End If
                End If
            End If


        Catch ex As System.Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up one setting's stored text by name in DwTmp. It returns DefaultVal when the view is
    ''' empty or no row matches, and returns "" if an error is logged, for example when DwTmp is
    ''' Nothing after the form has closed.
    ''' </summary>
    Private Function GetSetting_Local(ByVal SettingName As String, Optional ByVal DefaultVal As String = "0") As String
        Dim RetData As String = ""

        Try
            ' This outer count check sees the whole table only because each call clears its row
            ' filter before returning.
            If DwTmp.Count > 0 Then
                DwTmp.RowFilter = " SettingName='" & SettingName & "' "

                If DwTmp.Count > 0 Then
                    ' When several rows share a name, as repeated saves can produce, the first row
                    ' in the view's current order is the one returned.
                    RetData = DwTmp(0)("SettingValue")
                Else
                    RetData = DefaultVal
                End If

                ' Clearing the filter here is what lets the next lookup start from the full set of
                ' rows.
                DwTmp.RowFilter = ""
            Else
                RetData = DefaultVal
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try

        Return RetData
    End Function

    ''' <summary>
    ''' This handler is wired to btnClose. It drops the cached settings data before closing the
    ''' form.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            DsTmp = Nothing
            DwTmp = Nothing
            Me.Close()
        Catch ex As System.Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Try
            ' The old menu rows are deleted before the defaults are reinserted, so the default
            ' entries replace the old ones instead of being added next to them.
            ExicuteNoneQuery("Delete From tblMenu", 2)
            Call InsertDefaultMenu()
            MsgBox(" Menu Reset Success Fully..")
            ' The flag is set only when the delete and the reinsert both finish without an
            ' exception.
            blnRequire_To_Close = True

        Catch ex As System.Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

#Region "Tree View Setting Related Code"
    ''' <summary>
    ''' Rebuilds the settings tree as one "Setting" root with a fixed list of group children. Each
    ''' child uses its Sett_ constant as both key and text, because the selection handler passes the
    ''' node text on as the group name.
    ''' </summary>
    Private Sub Create_TreeView()
        Try
            With TrvReports
                .Nodes.Clear()
                .ImageList = ImgList

                ' The root uses image 8 for both states. Each child uses image 5 when not selected
                ' and image 6 when selected.
                .Nodes.Add("Setting", "Setting", 8, 8)

                .Nodes.Item(0).Nodes.Add(Sett_General_Setting, Sett_General_Setting, 5, 6)
                .Nodes.Item(0).Nodes.Add(Sett_Printing_Setting, Sett_Printing_Setting, 5, 6)
                .Nodes.Item(0).Nodes.Add(Sett_Slip_Setting, Sett_Slip_Setting, 5, 6)
                .Nodes.Item(0).Nodes.Add(Sett_Company_Customization_Setting, Sett_Company_Customization_Setting, 5, 6)
                .Nodes.Item(0).Nodes.Add(Sett_CCTV_Setting, Sett_CCTV_Setting, 5, 6)
                .Nodes.Item(0).Nodes.Add(Sett_Auto_Backup_Setting, Sett_Auto_Backup_Setting, 5, 6)
                .Nodes.Item(0).Nodes.Add(Sett_System_Setting, Sett_System_Setting, 5, 6)
                ' Every node is expanded so all groups are visible without clicking.
                .ExpandAll()
            End With

        Catch ex As System.Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub TrvReports_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TrvReports.AfterSelect
        Try
            ' The selected node's text picks which panel Visible_Filter shows. Selecting the root
            ' passes "Setting".
            Call Visible_Filter(TrvReports.SelectedNode.Text.ToString)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
#End Region


End Class
End Namespace
