' Loads and saves the system settings form, keeping values in two stores: an INI section named
' WB_2_11, read and written through clsApp, and settings passed to SaveSetting_Local with setting
' type 1. On load the form creates clsApp, fills the printer type and export format lists, builds
' the tree and refreshes settings, then reads the INI values. Saving clears the type 1 rows and
' then writes every control value again. After the save it refreshes the global master data and
' closes the form, and it can end the whole application.
Imports UserControlLibrery.LookupTextBox
Imports UsrRegister
Namespace SampleApp
Partial Public Class FrmSystemSetting
    Inherits System.Windows.Forms.Form


    Private Sub FrmCompanySetting_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    ''' <summary>
    ''' Drops the clsApp reference on close. Load creates a new instance each time the form opens,
    ''' so nothing is shared between openings.
    ''' </summary>
    Private Sub FrmSystemSetting_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            clsApp = Nothing
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter is turned into a Tab keystroke so focus moves to the next control. Escape follows the
    ''' same path as the Cancel button, passing 0 as the sender.
    ''' </summary>
    Private Sub FrmCompanySetting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(vbTab)
        ElseIf e.KeyCode = Keys.Escape Then
            btnCancel_Click(0, System.EventArgs.Empty)
        End If
    End Sub


    ''' <summary>
    ''' clsApp must be created first because every INIRead below depends on it.
    ''' </summary>
    Private Sub FrmCompanySetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            clsApp = New UsrRegister.clsApplicationSetting

            ' List order sets the saved index. DotMatrix is stored as Printer_Type 0 and Laser as
            ' 1, because Save_Setting writes SelectedIndex rather than the text.
            cmbPrinter_Type.Items.Clear()
            cmbPrinter_Type.Items.Add(Printer_Type.DotMatrix)
            cmbPrinter_Type.Items.Add(Printer_Type.Laser)

            ' Same index rule for Export_Format: Excel is 0, Text is 1 and CSV is 2. These items
            ' are added without a Clear, unlike the printer list.
            cmbExport_Format.Items.Add(Export_File_Format.Excel_Format)
            cmbExport_Format.Items.Add(Export_File_Format.Text_Format)
            cmbExport_Format.Items.Add(Export_File_Format.CSV_Format)
            Compnay_Customization()
            Create_TreeView()
            ' Both lists are filled before Refresh_Setting runs, so their items already exist when
            ' it executes.
            Refresh_Setting()

            ' The last INIRead argument is the default. A missing Weighbridge_Name gives "wb1" and
            ' a missing Local_COM_Name gives "COM1".
            txtWeighbridge_Name.Text = clsApp.INIRead("", "WB_2_11", "Weighbridge_Name", "wb1")

            ' The INI string is compared with the number 1 after implicit conversion. A missing
            ' Auto_Modify_Database key yields "1", so the box starts checked, while a missing
            ' Select_Default_Company key yields "0", so that box starts unchecked.
            chkAuto_Modify_Database.Checked = IIf(clsApp.INIRead("", "WB_2_11", "Auto_Modify_Database", "1") = 1, True, False)
            chk_Select_Default_Company.Checked = IIf(clsApp.INIRead("", "WB_2_11", "Select_Default_Company", "0") = 1, True, False)
            Me.txtLocal_COM_Name.Text = clsApp.INIRead("", "WB_2_11", "Local_COM_Name", "COM1")
        Catch ex As Exception
            ' Any failure in the load sequence is logged, and the steps after the failing one are
            ' skipped. The form still opens.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub


    Private Sub Compnay_Customization()
    End Sub


#Region "*** Button Save ***"


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' The two DoEvents calls let the progress control paint before the save blocks the UI
            ' thread.
            Pr.Visible = True
            Application.DoEvents()
            Application.DoEvents()

            ' Save_Setting catches and logs its own exceptions. A failed save therefore does not
            ' stop FillDsGlobalMaster or the close that follow.
            Save_Setting()

            FillDsGlobalMaster()

            Me.Close()
            ' When blnRequire_To_Close is set, RunApplicationEnd runs and End then terminates the
            ' process. The line hiding Pr is reached only when this flag is false.
            If blnRequire_To_Close Then
                RunApplicationEnd()
                End
            End If
            Pr.Visible = False

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
            Pr.Visible = False
        End Try
    End Sub

    Private Sub Save_Setting()
        Try

            ' All type 1 rows are removed before anything is written. Every SaveSetting_Local call
            ' below passes 1 to match that type.
            sQry = " Delete  From tblCompanySetting Where SettingType = " & 1 & ""
            ExicuteNoneQuery(sQry, 3)

            ' These four calls use the control's Name as the key, while the later calls use
            ' literal strings. Renaming one of these controls changes its stored key.
            SaveSetting_Local(ChkApplyUserRightAddEditDelete.Name, ChkApplyUserRightAddEditDelete.CheckState, 1)
            SaveSetting_Local(chkSlipEntryDateEditable.Name, chkSlipEntryDateEditable.CheckState, 1)
            SaveSetting_Local(chkAskForSlipPrinting.Name, chkAskForSlipPrinting.CheckState, 1)
            SaveSetting_Local(chkIsManualEntryRequire.Name, chkIsManualEntryRequire.CheckState, 1)
            SaveSetting_Local("SlipEntryDateVisible", chkSlipEntryDateVisible.CheckState, 1)

            SaveSetting_Local("SlipEntryDateVisibleInReports", chkSlipEntryDateVisibleInReports.CheckState, 1)

            SaveSetting_Local("GrossWeightIsVisibleInSlipRegisterReports", ChkGrossWeightIsVisibleInSlipRegisterReports.CheckState, 1)
            SaveSetting_Local("CheckTareWeightDiffrent", chkCheckTareWeightDiffrent.CheckState, 1)
            SaveSetting_Local("txtTareWeightDifrent", txtTareWeightDifrent.Text, 1)
            SaveSetting_Local("Company_Name", txtCompany_Name.Text, 1)
            SaveSetting_Local("IsAuditRequire", chkIsAuditRequire.CheckState, 1)

            SaveSetting_Local("IsReportsRightRequire", chkIsReportsRightRequire.CheckState, 1)
            SaveSetting_Local("DirectNettWeightVisibleInSlipEntry", chkDirectNettWeightVisibleInSlipEntry.CheckState, 1)


            SaveSetting_Local("Printer_Name", CmbPrinter.Text, 1)
            SaveSetting_Local("Paper_Size", cmbPaperSize.Text, 1)
            ' Printer_Type is stored as a list index, not text; see the order set in Load.
            SaveSetting_Local("Printer_Type", cmbPrinter_Type.SelectedIndex, 1)

            SaveSetting_Local("Is_User_Password_Auto_Expire", Chk_Is_User_Password_Auto_Expire.CheckState, 1)
            ' CheckState is used as a condition here. The three CCTV values are passed to
            ' SaveSetting_Local only while the box is checked, so an unchecked box writes none of
            ' them after the delete above.
            If chkIs_CCTV_Enable.CheckState Then
                SaveSetting_Local("Is_CCTV_Enable", chkIs_CCTV_Enable.CheckState, 1)
                SaveSetting_Local("CCTV_File_Path", txtCCTV_File_Path.Text, 1)
                SaveSetting_Local("Enable_Photo_Viewer", chkEnable_Photo_Viewer.CheckState, 1)
            End If
            SaveSetting_Local("Set_Display_Color_On_SlipEntry", chk_Set_Display_Color_On_SlipEntry.CheckState, 1)
            SaveSetting_Local("cmbBg_Color", cmbBg_Color.Text, 1)
            SaveSetting_Local("Set_Arial_Font_on_Display", chk_Set_Arial_Font_on_Display.CheckState, 1)
            SaveSetting_Local("Multi_Weigh_Feature_Require", chkMulti_Weigh_Feature_Require.CheckState, 1)
            SaveSetting_Local("Display_Stable_Reading", ChkDisplay_Stable_Reading.CheckState, 1)
            SaveSetting_Local("Display_Stable_Reading_Cycle", txtDisplay_Stable_Reading_Cycle.Text, 1)


            SaveSetting_Local("Export_Format", cmbExport_Format.SelectedIndex, 1)
            ' View_Too_Menu takes the SelectedIndex of cmb_Dos_Slip_Column. The same combo's Text
            ' is saved as Dos_Slip_Column further down.
            SaveSetting_Local("View_Too_Menu", cmb_Dos_Slip_Column.SelectedIndex, 1)

            SaveSetting_Local("Connect_Comport_Automatic_With_Form_Opening", chkConnect_Comport_Automatic_With_Form_Opening.CheckState, 1)

            SaveSetting_Local("Open_Slip_Entry_Form_After_User_Login", chk_Open_Slip_Entry_Form_After_User_Login.CheckState, 1)


            SaveSetting_Local("Enable_Manual_Tare_Entry", chk_Enable_Manual_Tare_Entry.CheckState, 1)

            SaveSetting_Local("Default_Gross_Weight_Select_Firat_Time", chk_Default_Gross_Weight_Select_Firat_Time.CheckState, 1)


            SaveSetting_Local("Slip_No_Hide", chk_Slip_No_Hide.CheckState, 1)

            SaveSetting_Local("Last_slip_No_Hide", chk_Last_slip_No_Hide.CheckState, 1)
            SaveSetting_Local("Gross_Tare_Disable", chk_Gross_Tare_Disable.CheckState, 1)
            SaveSetting_Local("All_Field_Disable_In_second_Entry", chk_All_Field_Disable_In_second_Entry.CheckState, 1)
            SaveSetting_Local("Slip_No_Disable", chk_Slip_No_Disable.CheckState, 1)
            SaveSetting_Local("Disable_Net_Weight_Negative_Indication", chk_Disable_Net_Weight_Negative_Indication.CheckState, 1)
            SaveSetting_Local("Disable_Payment_Mode", chk_Disable_Payment_Mode.CheckState, 1)
            SaveSetting_Local("Disable_Slip_Delete_Right", chk_Disable_Slip_Delete_Right.CheckState, 1)
            SaveSetting_Local("Disable_Slip_edit_Right", chk_Disable_Slip_edit_Right.CheckState, 1)
            SaveSetting_Local("Disable_Slip_RePrint", chk_Disable_Slip_RePrint.CheckState, 1)
            SaveSetting_Local("LAN_Setting_Enable", chk_LAN_Setting_Enable.CheckState, 1)

            SaveSetting_Local("Use_Single_Entry", chk_Use_Single_Entry.CheckState, 1)
            SaveSetting_Local("Allow_Save_Zero_Weight", chk_Allow_Save_Zero_Weight.CheckState, 1)

            SaveSetting_Local("Select_Tare_Weight_Automatic", chk_Select_Tare_Weight_Automatic.CheckState, 1)

            SaveSetting_Local("Active_Auto_Weight_Capture_In_Ticket_Saving_Time", chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time.CheckState, 1)


            SaveSetting_Local("Active_Disable_Geoss_Tare_Selection_Option", chk_Active_Disable_Geoss_Tare_Selection_Option.CheckState, 1)


            SaveSetting_Local("Ticket_Print_With_Deaft_Printing", chkTicket_Print_With_Deaft_Printing.CheckState, 1)

            ' The Dos_ layout values and Print_Continue are written only while ticket printing
            ' with this option is checked. When it is cleared, none of them are written after the
            ' delete.
            If chkTicket_Print_With_Deaft_Printing.Checked = True Then

                SaveSetting_Local("Dos_Print_Comp_Name", chk_Dos_Print_Comp_Name.CheckState, 1)
                SaveSetting_Local("Dos_Print_Address1", chk_Dos_Print_Address1.CheckState, 1)
                SaveSetting_Local("Dos_Print_Address2", chk_Dos_Print_Address2.CheckState, 1)
                SaveSetting_Local("Dos_Print_end_Line", chk_Dos_Print_end_Line.CheckState, 1)
                SaveSetting_Local("Dos_Print_Footer", chk_Dos_Print_Footer.CheckState, 1)
                SaveSetting_Local("Dos_Print_Gross_Date", chk_Dos_Print_Gross_Date.CheckState, 1)
                SaveSetting_Local("Dos_Print_Tare_Date", chk_Dos_Print_Tare_Date.CheckState, 1)
                SaveSetting_Local("Dos_Print_Op_sign", chk_Dos_Print_Op_sign.CheckState, 1)
                SaveSetting_Local("Dos_Print_Wt_Seprate_line", chk_Dos_Print_Wt_Seprate_line.CheckState, 1)
                SaveSetting_Local("Dos_Print_Gross_Wt", chk_Dos_Print_Gross_Wt.CheckState, 1)
                SaveSetting_Local("Dos_Print_Tare_Wt", chk_Dos_Print_Tare_Wt.CheckState, 1)
                SaveSetting_Local("Dos_Print_Net_Wt", chk_Dos_Print_Net_Wt.CheckState, 1)
                SaveSetting_Local("Dos_Print_Date", chk_Dos_Print_Date.CheckState, 1)
                SaveSetting_Local("Dos_Print_Time", chk_Dos_Print_Time.CheckState, 1)
                SaveSetting_Local("Dos_Print_User", chk_Dos_Print_User.CheckState, 1)
                SaveSetting_Local("Dos_Print_Charge", chk_Dos_Print_Charge.CheckState, 1)


                ' Widths and spaces are saved as raw text box text. Nothing converts or
                ' range-checks them here.
                SaveSetting_Local("Dos_Bottom_space", txt_Dos_Bottom_space.Text, 1)
                SaveSetting_Local("Dos_Column_Header_Width", txt_Dos_Column_Header_Width.Text, 1)
                SaveSetting_Local("Dos_Column_Value_width", txt_Dos_Column_Value_width.Text, 1)
                SaveSetting_Local("Dos_Footer_Text", txt_Dos_Footer_Text.Text, 1)
                SaveSetting_Local("Dos_Left_Space", txt_Dos_Left_Space.Text, 1)
                SaveSetting_Local("Dos_Mid_Space", txt_Dos_Mid_Space.Text, 1)
                SaveSetting_Local("Dos_Right_space", txt_Dos_Right_space.Text, 1)
                SaveSetting_Local("Dos_Total_Width", txt_Dos_Total_Width.Text, 1)
                SaveSetting_Local("Dos_Weight_Char", txt_Dos_Weight_Char.Text, 1)
                SaveSetting_Local("Dos_Slip_Column", cmb_Dos_Slip_Column.Text, 1)
                SaveSetting_Local("Dos_Slip_No_Caption", txtDos_Slip_No_Caption.Text, 1)
                SaveSetting_Local("Dos_Net_Wt_Caption", txt_Dos_Net_Wt_Caption.Text, 1)
                SaveSetting_Local("Print_Continue", chk_Print_Continue.CheckState, 1)
            End If

            ' The backup settings go to the INI section that Load reads from, not through
            ' SaveSetting_Local, so the delete above does not touch them. These three keys are
            ' written here but not read back in Load.
            clsApp.INIWrite("", "WB_2_11", "Auto_Backup_Database_Facility", chk_Auto_Backup_Database_Facility.CheckState)
            clsApp.INIWrite("", "WB_2_11", "Auto_Backup_Destination_Path", txt_Auto_Backup_Destination_Path.Text)
            clsApp.INIWrite("", "WB_2_11", "Auto_Backup_Source_Path", txt_Auto_Backup_Source_Path.Text)

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)

        End Try
    End Sub

#End Region

End Class
End Namespace
