Imports UsrRegister
Imports System.IO
Imports System.Drawing.Printing
Imports System.Reflection

Namespace ZenmeVo
Partial Public Class FrmSystemSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SettingType stored with each tblCompany_Setting row written by this form.
    ''' </summary>
    Private Enum Setting_Type
        ''' <summary>
        ''' Only member of the enum; Facility_CheckBox_Click passes it to SaveSetting_Local as the
        ''' type of each facility row it writes.
        ''' </summary>
        ROAMING_Setting = 1
    End Enum

#Region "Form Events"
    ''' <summary>
    ''' Activated runs each time the form regains focus, not only when it first opens, so the form
    ''' key and user rights are applied again after a dialog such as the password or UDF screens
    ''' closes. FormKey is assigned before GetUserRight so both refer to this form, and the toolbar
    ''' stays off until btnSave_Click turns it back on with Tool_True_False(True).
    ''' </summary>
    Private Sub FrmSystemSetting_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        FormKey = iFormKey
        clsMn.GetUserRight(iFormKey)
        clsMn.Tool_True_False(False)
    End Sub

    Private Sub FrmSystemSetting_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Load sets this flag True; clearing it here lets the flag follow the form's lifetime.
            ' Any exception from these assignments is swallowed by the empty Catch, so closing
            ' goes ahead.
            bln_Is_System_Setting_Open = False
            DsTmp = Nothing
            DwTmp = Nothing
            Ds_Setting_Data = Nothing
            DW_Setting_Data = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The numeric range covers the function keys F1 to F12 of the Keys enumeration. Escape is
    ''' passed to getFunctionKey first and then also runs btnCancel_Click, in that order.
    ''' </summary>
    Private Sub FrmSystemSetting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode >= 111 And e.KeyCode <= 123) Or e.KeyCode = Keys.Escape Then
            getFunctionKey(e)
        End If
        If e.KeyCode = Keys.Enter Then
            ' Enter is turned into Tab, so it moves focus to the next control. Leaving a text box
            ' this way raises its Validated event, which marks it as changed.
            SendKeys.Send(vbTab)
        ElseIf e.KeyCode = Keys.Escape Then
            btnCancel_Click(0, System.EventArgs.Empty)
        End If
    End Sub

    Private Sub FrmSystemSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Set before anything else, so the flag is already True while the loading steps below
            ' run.
            bln_Is_System_Setting_Open = True

            ' The combo lists are filled first, so the printer, weighbridge, indicator and report
            ' items already exist when the refresh methods put the saved text into those combos.
            ' Any exception stops the remaining steps and is only logged, and the form still
            ' opens.
            Fill_Setting_Combo()
            Create_TreeView()
            Refresh_Setting()
            Refresh_Local_Setting()
            Display_License_Detail()
            ' Shows the general-setting group first, whatever node was last chosen.
            Visible_Filter(Sett_General_Setting)
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' DoEvents lets the progress control paint before the saves, which block the UI
            ' thread. Disabling Save and Close stops a second click while the save is running.
            Pr.Visible = True : Application.DoEvents()
            btnSave.Enabled = False
            btnClose.Enabled = False

            ' The audit counters are reset before the saves run, so entries written during this
            ' save start from serial 1 with no main key and no old value.
            iAudit_Pk_Main = 0
            iAudit_Sr_No = 1
            iAudit_Old_Value = ""

            ' Order matters: company settings first, then the changed per-PC INI keys, then
            ' FillDsGlobalMaster, so the reload sees what was just written.
            Save_Setting()
            Save_Local_Setting()
            FillDsGlobalMaster()
            If blnActive_Event_Log_Facility_For_This_PC Then
                Event_Log_Write("Changed System Setting.")
            End If

            Pr.Visible = False
            btnSave.Enabled = True
            btnClose.Enabled = True
            ' The toolbar turned off in Activated is turned back on before the form closes. On the
            ' error path below the form stays open with both buttons re-enabled for another try.
            clsMn.Tool_True_False(True)
            Me.Close()
            ' blnRequire_To_Close is set by Facility_CheckBox_Click, so a facility change leads to
            ' a shutdown after Save. Application.Restart starts a new process that the debugger
            ' would not be attached to, so under a debugger the program exits instead.
            If blnRequire_To_Close Then
                RunApplicationEnd()
                If Debugger.IsAttached Then
                    Application.Exit()
                Else
                    Application.Restart()
                End If
            End If
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
            Pr.Visible = False
            btnSave.Enabled = True
            btnClose.Enabled = True
        End Try
    End Sub
#End Region

#Region "Load And Save Helpers"
    ''' <summary>
    ''' Reads the company's rows of tblCompany_Setting into DW_Setting_Data, which SaveSetting_Local
    ''' uses to choose between Insert and Update.
    ''' </summary>
    Private Sub Fill_Setting_DS()
        ' A new DataSet is built on every call, so DW_Setting_Data holds the rows as they are now.
        ' Facility_CheckBox_Click calls this before each save, so a row inserted by an earlier
        ' click is found and later clicks update it rather than insert it again.
        Ds_Setting_Data = New DataSet
        sQry = " Select * From tblCompany_Setting Where CoCode = " & CoCode & ""
        Ds_Setting_Data = clsConnection.FillDataTable(sQry, "tbl", Ds_Setting_Data, 3, True)
        DW_Setting_Data = New DataView(Ds_Setting_Data.Tables("tbl"))
    End Sub

    ''' <summary>
    ''' ToolTip2 text serves as this form's changed flag. The default "1" marks the control for
    ''' saving.
    ''' </summary>
    Private Sub Set_ToolTip2_Value(obj As Control, Optional iValue As String = "1")
        ToolTip2.SetToolTip(obj, iValue)
    End Sub

    ''' <summary>
    ''' Lists the report files of the report folder: .frx files for Frx printing, .rpt files otherwise.
    ''' </summary>
    Private Sub Fill_Ticket_Reports_Name()
        Try
            ' Both lists are cleared first, so calling this again does not duplicate items. An
            ' empty or missing report folder leaves both lists empty.
            cmbPrint_Report_Name.Items.Clear()
            cmbExport_Report_Name.Items.Clear()
            If ReportPath = "" OrElse Directory.Exists(ReportPath) = False Then Exit Sub
            ' Index 4 of cmbPrinting_Type is the same value btnDesign_Print_Click uses to open the
            ' Frx designer. Every other printing type lists .rpt files.
            Dim sPattern As String = IIf(cmbPrinting_Type.SelectedIndex = 4, "*.frx", "*.rpt")
            For Each sFile As String In Directory.GetFiles(ReportPath, sPattern)
                ' Only the file name is stored, not the folder, and both combos get the same list
                ' in the same order.
                cmbPrint_Report_Name.Items.Add(Path.GetFileName(sFile))
                cmbExport_Report_Name.Items.Add(Path.GetFileName(sFile))
            Next
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the lists whose items come from this PC or the database: printers, weighbridges,
    ''' weight indicators and report files.
    ''' </summary>
    Private Sub Fill_Setting_Combo()
        Try
            cmbPrinter_Name_FirstWt.Items.Clear() : cmbPrinter_Name_SecondWt.Items.Clear()
            ' "Default" is always the first item in both printer lists, ahead of the installed
            ' printers in the order PrinterSettings returns them.
            cmbPrinter_Name_FirstWt.Items.Add("Default") : cmbPrinter_Name_SecondWt.Items.Add("Default")
            For Each sPrinter As String In PrinterSettings.InstalledPrinters
                cmbPrinter_Name_FirstWt.Items.Add(sPrinter)
                cmbPrinter_Name_SecondWt.Items.Add(sPrinter)
            Next

            Dim Ds As New DataSet
            ' Both queries fill the same DataSet under different table names, "WB" and "Ind". The
            ' three weighbridge combos (single, first, second) then share the WB list, and the
            ' three indicator combos share the Ind list.
            Ds = clsConnection.FillDataTable("Select WB_Name From tblWB Order By WB_Name", "WB", Ds, 3, False)
            Ds = clsConnection.FillDataTable("Select Distinct Comp_Description From tblComPort_Setup Order By Comp_Description", "Ind", Ds, 3, False)
            For Each cmb As ComboBox In New ComboBox() {cmbWeighbridge_Name, cmbWeighbridge_Name_First, cmbWeighbridge_Name_Second}
                cmb.Items.Clear()
                ' If a table was not added to the DataSet, the combos are left empty instead of
                ' throwing, and the report lists are still filled below.
                If Ds.Tables.Contains("WB") Then
                    For Each oRow As DataRow In Ds.Tables("WB").Rows
                        cmb.Items.Add(oRow("WB_Name").ToString)
                    Next
                End If
            Next
            For Each cmb As ComboBox In New ComboBox() {cmbLocal_Indicator_Name, cmbLocal_Indicator_Name_First, cmbLocal_Indicator_Name_Second}
                cmb.Items.Clear()
                If Ds.Tables.Contains("Ind") Then
                    For Each oRow As DataRow In Ds.Tables("Ind").Rows
                        cmb.Items.Add(oRow("Comp_Description").ToString)
                    Next
                End If
            Next
            Ds = Nothing
            Fill_Ticket_Reports_Name()
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the settings this PC keeps in its INI section: the ones Save_Setting and the save
    ''' buttons write there.
    ''' </summary>
    Private Sub Refresh_Local_Setting()
        Try
            With clsApp
                ' Each INIRead supplies the value used when the key is missing: "WB1" for the
                ' weighbridge name, empty text for paths and names, and "0" for the switches.
                cmbWeighbridge_Name.Text = .INIRead("", sSection_Name, "Weighbridge_Name", "WB1")
                cmbLocal_Indicator_Name.Text = .INIRead("", sSection_Name, "Local_Indicator_Name", "")

                ' A switch is checked when Val of the stored text is not zero. For example, "1" or
                ' "2" checks the box, while "0", a missing key or text such as "yes" (Val gives 0)
                ' leaves it unchecked.
                chkActive_Default_Blank_User_Name_in_Login_Screen.Checked = Val(.INIRead("", sSection_Name, "Active_Default_Blank_User_Name_in_Login_Screen", "0")) <> 0
                txtMain_BG_Image_Path.Text = .INIRead("", sSection_Name, "Main_Background_Image_Path", "")
                txtProvide_By.Text = .INIRead("", sSection_Name, "Provide_By", "")
                chkRemove_Lable_From_Login_Screen.Checked = Val(.INIRead("", sSection_Name, "Remove_Lable_From_Login_Screen", "0")) <> 0
                chkActive_Time_Interval.Checked = Val(.INIRead("", sSection_Name, "Active_Time_Interval", "0")) <> 0
                Dim sTime_Interval As String = .INIRead("", sSection_Name, "DtpTimeInterval", "")
                ' A stored time that IsDate rejects, including the empty default, leaves the
                ' picker at its current value.
                If IsDate(sTime_Interval) Then DtpTimeInterval.Value = CDate(sTime_Interval)
                chkActive_Event_Log_Facility_For_This_PC.Checked = Val(.INIRead("", sSection_Name, "Active_Event_Log_Facility_For_This_PC", "0")) <> 0

                chk_Auto_Backup_Database_Facility.Checked = Val(.INIRead("", sSection_Name, "Auto_Backup_Database_Facility", "0")) <> 0
                txt_Auto_Backup_Source_Path.Text = .INIRead("", sSection_Name, "Auto_Backup_Source_Path", "")
                txt_Auto_Backup_Destination_Path.Text = .INIRead("", sSection_Name, "Auto_Backup_Destination_Path", "")

                'Multi Weighbridge
                chkActive_Weighbridge_Selection_Mandatory.Checked = Val(.INIRead("", sSection_Name, "Active_Weighbridge_Selection_Mandatory", "0")) <> 0
                chkActive_Cumulative_Both_Weighbridge_Weight.Checked = Val(.INIRead("", sSection_Name, "Active_Cumulative_Both_Weighbridge_Weight", "0")) <> 0
                Dim iMultiWB_Select_Type As Integer = Val(.INIRead("", sSection_Name, "MultiWB_Select_Type", "0"))
                ' The stored index is used only when it falls within the designer's items. For
                ' example, "5" with three items leaves the selection unchanged, so a stale INI
                ' value cannot throw here.
                If iMultiWB_Select_Type >= 0 And iMultiWB_Select_Type < cmbMultiWB_Select_Type.Items.Count Then cmbMultiWB_Select_Type.SelectedIndex = iMultiWB_Select_Type
                chkActive_First_Weighbridge_Facility.Checked = Val(.INIRead("", sSection_Name, "Active_First_Weighbridge_Facility", "0")) <> 0
                cmbWeighbridge_Name_First.Text = .INIRead("", sSection_Name, "Weighbridge_Name_First", "")
                cmbLocal_Indicator_Name_First.Text = .INIRead("", sSection_Name, "Local_Indicator_Name_First", "")
                chkActive_Second_Weighbridge_Facility.Checked = Val(.INIRead("", sSection_Name, "Active_Second_Weighbridge_Facility", "0")) <> 0
                cmbWeighbridge_Name_Second.Text = .INIRead("", sSection_Name, "Weighbridge_Name_Second", "")
                cmbLocal_Indicator_Name_Second.Text = .INIRead("", sSection_Name, "Local_Indicator_Name_Second", "")
            End With

            'Vehicle position and LED display, read as the program reads them
            Get_VPS_Setting()
            ' These controls are filled from the globals that Get_VPS_Setting just loaded.
            ' btnSave_VPS_Setting_Click calls the same loader after writing, so the form and the
            ' running program show the same values.
            chkActive_VPS_Controller.Checked = blnActive_VPS_Controller
            cmbVPS_Comport.Text = sVPS_Comport
            cmbVPS_Buard_Rate.Text = sVPS_Buard_Rate
            ' This uses the same bounds check as the multi-weighbridge type: an out-of-range
            ' stored type leaves the selection alone.
            If iVps_Controller_Type >= 0 And iVps_Controller_Type < cmbVps_Controller_Type.Items.Count Then cmbVps_Controller_Type.SelectedIndex = iVps_Controller_Type
            chkActive_PA_System_For_Announcement.Checked = UsrRegister.ModVariable.bln_Active_Instruction_Sound

            ' The LED display values come the same way from the globals that
            ' Get_LED_Display_Setting loads. btnSave_LED_Display_Setting_Click calls it again
            ' after writing.
            Get_LED_Display_Setting()
            chkActive_LED_Display.Checked = blnActive_LED_Display
            cmbLED_Display_Comport.Text = sLED_Display_Comport
            txtLED_Display_HID.Text = sLED_Display_HID
            cmbLED_Display_Line.Text = sLED_Display_Line
            txtLED_Display_Line_PreFix.Text = sLED_Display_Line_PreFix
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the changed per-PC settings that Save_Setting leaves out.
    ''' </summary>
    Private Sub Save_Local_Setting()
        ' Only controls flagged "1" in ToolTip2 are written. A control the user never touched
        ' keeps whatever the INI already holds.
        Try
            ' An empty weighbridge or indicator name is never written, so clearing the combo text
            ' cannot blank the stored name. sWb_ID is updated at once, so the running program uses
            ' the new weighbridge without reading the INI again.
            If ToolTip2.GetToolTip(cmbWeighbridge_Name) = "1" And cmbWeighbridge_Name.Text <> "" Then
                clsApp.INIWrite("", sSection_Name, "Weighbridge_Name", cmbWeighbridge_Name.Text)
                sWb_ID = cmbWeighbridge_Name.Text
            End If
            If ToolTip2.GetToolTip(cmbLocal_Indicator_Name) = "1" And cmbLocal_Indicator_Name.Text <> "" Then clsApp.INIWrite("", sSection_Name, "Local_Indicator_Name", cmbLocal_Indicator_Name.Text)
            ' The CheckState is written as it is, and Refresh_Local_Setting reads it back through
            ' Val(...) <> 0.
            If ToolTip2.GetToolTip(chk_Auto_Backup_Database_Facility) = "1" Then clsApp.INIWrite("", sSection_Name, "Auto_Backup_Database_Facility", chk_Auto_Backup_Database_Facility.CheckState)
            If ToolTip2.GetToolTip(txt_Auto_Backup_Source_Path) = "1" Then clsApp.INIWrite("", sSection_Name, "Auto_Backup_Source_Path", txt_Auto_Backup_Source_Path.Text)
            If ToolTip2.GetToolTip(txt_Auto_Backup_Destination_Path) = "1" Then clsApp.INIWrite("", sSection_Name, "Auto_Backup_Destination_Path", txt_Auto_Backup_Destination_Path.Text)
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for today's password; True when it was given.
    ''' </summary>
    Private Function Verify_Today_Password() As Boolean
        Dim objPwD As New FrmAskPassword_Only
        ' The dialog receives the expected password before it is shown. The result is read after
        ' the modal dialog closes and before Dispose.
        objPwD.sPassword = ModGen_Fun.Today_Pass
        objPwD.ShowDialog()
        Verify_Today_Password = objPwD.blPassAuthorise
        objPwD.Dispose()
    End Function

    ''' <summary>
    ''' The gate of a screen that asks for today's password once per opening of this form: True when
    ''' blnVerified is already set, else asks and keeps the answer in blnVerified.
    ''' </summary>
    Private Function Today_Password_Given(ByRef blnVerified As Boolean) As Boolean
        ' blnVerified is ByRef, so the caller's own field is updated. For example, with the field
        ' False the dialog is shown: a correct entry sets it True and later clicks skip the
        ' dialog, while a wrong entry leaves it False, so the next click asks again.
        If blnVerified = False Then blnVerified = Verify_Today_Password()
        Return blnVerified
    End Function
#End Region

#Region "Changed Setting Flags"
    ' A control whose ToolTip2 text is "1" is saved by Save_Setting; these handlers set it when the
    ' user changes the control.
    Private Sub All_CheckBox_Click(sender As System.Object, e As System.EventArgs) Handles ChkApplyUserRightAddEditDelete.Click, ChkDisplay_Stable_Reading.Click,
            ChkGrossWeightIsVisibleInSlipRegisterReports.Click, Chk_Is_User_Password_Auto_Expire.Click, ChkActive_Product_Weight_Range_Facility.Click,
            chkActive_ANPR_Read_Vehicle_No_From_File.Click, chkActive_Add_Dummy_Zero.Click, chkActive_Add_Other_Charges_In_Amount.Click,
            chkActive_Allow_New_Ticket_Current_Time.Click, chkActive_Allow_Only_Vehicle_Number_Format_XX00XX000.Click, chkActive_Anti_Theft_Facility.Click,
            chkActive_Auto_Delete_Ticket_on_First_Weight.Click, chkActive_Auto_Save_Current_Date_And_Time_In_Slip_Entry.Click, chkActive_Auto_Save_Entry.Click,
            chkActive_Auto_Store_PDF_File_in_Date_Wise_Folder.Click, chkActive_Bardan_Qty_Per_Bardan_Wt.Click, chkActive_Bardan_Weight_Deduction_Facility.Click,
            chkActive_Calculate_NET_Weight_Before_Save_And_Display.Click, chkActive_Calculate_Pieces_From_Weight.Click, chkActive_Carton_Weight_Deduction_Facility.Click,
            chkActive_Charges_Pick_From_Field01.Click, chkActive_Check_Vehicle_Previous_Weighment_Completed.Click, chkActive_Check_Vehicle_Tare_Tolerance.Click,
            chkActive_Cumulative_Both_Weighbridge_Weight.Click, chkActive_Default_Blank_User_Name_in_Login_Screen.Click, chkActive_Delete_Weighment_Entry_Permanently.Click,
            chkActive_Disable_to_Save_MAC_ID.Click, chkActive_Essay_Indicator.Click, chkActive_Event_Log_Facility_For_This_PC.Click,
            chkActive_Export_Excel_File_Password_With_Protected.Click, chkActive_First_Weighbridge_Facility.Click, chkActive_Focus_Require_On_Gross_Tare_Option.Click,
            chkActive_Generate_Ticket_Referance_No.Click, chkActive_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time.Click, chkActive_Help_Code_Facility.Click,
            chkActive_Hide_Weight_Display_on_Slip_Entry.Click, chkActive_LxBxH_SFT_Calculation.Click, chkActive_Make_Net_Weight_Always_Positive.Click,
            chkActive_Malty_Filter_In_Reports.Click, chkActive_Manual_Entry_Indication_In_Reports.Click, chkActive_New_Weighment_Start_After_Weight_Zero.Click,
            chkActive_No_Of_Bag_And_Average_Weight_Facility.Click, chkActive_Per_For_Bardan_Weight_Deduction_Facility.Click, chkActive_Price_And_Amount_Facility.Click,
            chkActive_Report_Filter_Fill_From_Slip_Entry.Click, chkActive_Reset_Vehicle_Tare_Weight_Every_24_Hours.Click, chkActive_Ristrict_Vehicle_More_Then_RTO_Weight.Click,
            chkActive_Round_Deduction.Click, chkActive_Second_Weighbridge_Facility.Click, chkActive_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges.Click,
            chkActive_Set_Minimun_Time_Between_2_Trip.Click, chkActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master.Click, chkActive_Supp_Wt_Deduction_Facility.Click,
            chkActive_Tea_Leaf_Deduction_Rain_Red_Long.Click, chkActive_Ticket_Export_In_PDF.Click, chkActive_Ticket_Navigation_In_Slip_Entry.Click,
            chkActive_Time_Filter.Click, chkActive_Time_Interval.Click, chkActive_Transfer_Slip_Record_From_PC_To_Server.Click, chkActive_UDF_Field.Click,
            chkActive_Update_Tare_Weight_in_Vehicle_Master.Click, chkActive_Use_Manual_Batch_Name.Click, chkActive_Weighbridge_Capacity.Click,
            chkActive_Weighbridge_Selection_Mandatory.Click, chkApplication_Initialize.Click, chkAskForSlipPrinting.Click,
            chkAsk_To_User_For_Enter_No_Of_Print_Copy.Click, chkAsk_To_User_For_Print_1st_2nd_Wt_Copy.Click, chkAsk_To_User_For_Print_Another_Copy.Click,
            chkCheckTareWeightDiffrent.Click, chkConnect_Comport_Automatic_With_Form_Opening.Click, chkDirectNettWeightVisibleInSlipEntry.Click,
            chkDisable_Charge_Field.Click, chkDisable_Port_Open_Massage.Click, chkDisable_Print_Slip_Massage.Click, chkDisable_Right_For_All_User.Click,
            chkDisable_Save_Slip_Massage.Click, chkIsAuditRequire.Click, chkIsManualEntryRequire.Click, chkIsReportsRightRequire.Click,
            chkIs_Ticket_Complete.Click, chkMulti_Weigh_Feature_Require.Click, chkRemove_Lable_From_Login_Screen.Click, chkRestrict_Copy.Click,
            chkSelect_Price_From_Product_Master.Click, chkSet_New_Password_For_Manual_Weight_Entry.Click, chkSlipEntryDateEditable.Click,
            chkSlipEntryDateVisible.Click, chkSlipEntryDateVisibleInReports.Click, chkTicket_First_Print_Not_Require.Click, chkTicket_Print_Not_Require.Click,
            chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time.Click, chk_Active_Disable_Geoss_Tare_Selection_Option.Click, chk_Active_Text_Field_Auto_Complete.Click,
            chk_All_Field_Disable_In_second_Entry.Click, chk_Allow_Save_Zero_Weight.Click, chk_Auto_Backup_Database_Facility.Click,
            chk_Default_Gross_Weight_Select_Firat_Time.Click, chk_Disable_Net_Weight_Negative_Indication.Click, chk_Disable_Password_Protection.Click,
            chk_Disable_Payment_Mode.Click, chk_Disable_Slip_Delete_Right.Click, chk_Disable_Slip_RePrint.Click, chk_Disable_Slip_edit_Right.Click,
            chk_Dos_Print_Address1.Click, chk_Dos_Print_Address2.Click, chk_Dos_Print_Amount.Click, chk_Dos_Print_Charge.Click, chk_Dos_Print_Comp_Name.Click,
            chk_Dos_Print_Date.Click, chk_Dos_Print_Deduction.Click, chk_Dos_Print_Final_Wt.Click, chk_Dos_Print_Footer.Click, chk_Dos_Print_Gross_Date.Click,
            chk_Dos_Print_Gross_Wt.Click, chk_Dos_Print_Net_Wt.Click, chk_Dos_Print_Op_sign.Click, chk_Dos_Print_Price.Click, chk_Dos_Print_Tare_Date.Click,
            chk_Dos_Print_Tare_Wt.Click, chk_Dos_Print_Time.Click, chk_Dos_Print_User.Click, chk_Dos_Print_Wt_Seprate_line.Click, chk_Dos_Print_end_Line.Click,
            chk_Enable_Manual_Gross_Entry.Click, chk_Enable_Manual_Tare_Entry.Click, chk_Gross_Tare_Disable.Click, chk_Last_slip_No_Hide.Click,
            chk_Open_Slip_Entry_Form_After_User_Login.Click, chk_Print_Continue.Click, chk_Print_Duplicate_Lable_On_Re_Printing.Click, chk_Print_User_Name.Click,
            chk_Select_Automatically_Default_Printer_Paper_Size.Click, chk_Select_Tare_Date_Automatic_From_Vehicle_Master.Click, chk_Select_Tare_Weight_Automatic.Click,
            chk_Select_Tare_Weight_From_Product_Master.Click, chk_Set_Arial_Font_on_Display.Click, chk_Set_Display_Color_On_SlipEntry.Click,
            chk_Set_New_Pass_For_Edit_Delete_Option.Click, chk_Slip_No_Disable.Click, chk_Slip_No_Hide.Click, chk_Use_Generic_Printer.Click, chk_Use_Single_Entry.Click,
            chk_Apply_On_Label.Click, chkActive_Second_Weight_Print_in_Same_Paper_Dordarel.Click, chkActive_Disable_Gross_Tare_Selection_Option_Second_Wt.Click,
            chkActive_Check_Avg_Tare_Tolerance.Click, chkActive_Auto_Master_Entry_On_Ticket_Saving_Time.Click, chkActive_For_Customer_Auto_Save_In_Master.Click,
            chkActive_For_Supplier_Auto_Save_In_Master.Click, chkActive_For_Item_Auto_Save_In_Master.Click, chkActive_For_Vehicle_Auto_Save_In_Master.Click,
            chkActive_For_Field01_Auto_Save_In_Master.Click, chkActive_For_Field02_Auto_Save_In_Master.Click, chkActive_For_Field03_Auto_Save_In_Master.Click

        ' Click is raised by the mouse or the space bar, not by code that sets Checked. Loading
        ' values into the checkboxes therefore does not flag them, and only a user action does.
        ' Clicking twice back to the original state still leaves the flag set.
        Dim ochk As CheckBox = sender : ToolTip2.SetToolTip(ochk, "1") : ochk = Nothing
    End Sub

    ''' <summary>
    ''' Validated fires whenever focus leaves the control after validation, even when the text is
    ''' unchanged. Tabbing or pressing Enter through a box is enough to flag it for saving.
    ''' </summary>
    Private Sub AllTextbox_Validated(sender As System.Object, e As System.EventArgs) Handles txtANPR_Read_Vehicle_No_File_Path.Validated, txtAdd_Dummy_Zero.Validated,
            txtAnti_Theft_Weight_Limit.Validated, txtCustome_Paper_Size.Validated, txtDed_Default_Per.Validated, txtDed_Wt_Format.Validated,
            txtDisplay_Stable_Reading_Cycle.Validated, txtDos_Slip_No_Caption.Validated, txtExcel_File_Password.Validated, txtExport_PDF_File_Path.Validated,
            txtFeed_Blank_Line.Validated, txtFirst_Wt_Print_No_Of_Copy.Validated, txtLable_On_Duplicate_Print.Validated, txtMain_BG_Image_Path.Validated,
            txtMinimum_Time.Validated, txtNew_Password_For_Manual_Weight_Entry.Validated, txtPassword_For_Delete.Validated, txtPassword_For_Edit.Validated,
            txtPassword_For_Print.Validated, txtProvide_By.Validated, txtReferance_Ticket_No_Padding_Digit.Validated, txtReferance_Ticket_No_Perfix.Validated,
            txtReset_Vehicle_Tare_Weight_Every_24_Hours.Validated, txtSecond_Wt_Print_No_Of_Copy.Validated, txtTareWeightDifrent.Validated, txtWB_Max_Capacity.Validated,
            txt_Auto_Backup_Destination_Path.Validated, txt_Auto_Backup_Source_Path.Validated, txt_Dos_Bottom_space.Validated, txt_Dos_Column_Header_Width.Validated,
            txt_Dos_Column_Value_width.Validated, txt_Dos_Footer_Text.Validated, txt_Dos_Left_Space.Validated, txt_Dos_Mid_Space.Validated,
            txt_Dos_Net_Wt_Caption.Validated, txt_Dos_Right_space.Validated, txt_Dos_Total_Width.Validated, txt_Dos_Weight_Char.Validated,
            txt_Gross_Label.Validated, txt_Tare_Label.Validated, txtTare_Tolerance_Diff_Check_WT.Validated, DtpTimeInterval.Validated

        Dim octl As Control = sender : ToolTip2.SetToolTip(octl, "1") : octl = Nothing
    End Sub

    Private Sub AllComboBox_SelectionChangeCommitted(sender As System.Object, e As System.EventArgs) Handles cmbBg_Color.SelectionChangeCommitted,
            cmbExport_Format.SelectionChangeCommitted, cmbExport_Report_Name.SelectionChangeCommitted, cmbFont_Name.SelectionChangeCommitted,
            cmbFont_Size.SelectionChangeCommitted, cmbLocal_Indicator_Name.SelectionChangeCommitted, cmbLocal_Indicator_Name_First.SelectionChangeCommitted,
            cmbLocal_Indicator_Name_Second.SelectionChangeCommitted, cmbMultiWB_Select_Type.SelectionChangeCommitted, cmbPaperSize.SelectionChangeCommitted,
            cmbPrint_Report_Name.SelectionChangeCommitted, cmbPrinting_Type.SelectionChangeCommitted, cmbReferance_Ticket_No_Generate_On.SelectionChangeCommitted,
            cmbRound_Deduction_Weight.SelectionChangeCommitted, cmbSupp_Wt_Deduction_From.SelectionChangeCommitted, cmbWeighbridge_Name.SelectionChangeCommitted,
            cmbWeighbridge_Name_First.SelectionChangeCommitted, cmbWeighbridge_Name_Second.SelectionChangeCommitted, cmb_Dos_Slip_Column.SelectionChangeCommitted,
            cmbPrinter_Name_FirstWt.SelectionChangeCommitted, cmbPrinter_Name_SecondWt.SelectionChangeCommitted

        ' SelectionChangeCommitted is raised only by a user's choice, not when code sets Text or
        ' SelectedIndex, so the values loaded at start are not flagged.
        Dim ocmb As ComboBox = sender : ToolTip2.SetToolTip(ocmb, "1") : ocmb = Nothing
    End Sub

    ''' <summary>
    ''' SelectedIndexChanged also fires when code sets the index, so any programmatic change of the
    ''' language flags it too.
    ''' </summary>
    Private Sub cmbLanguage_Type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLanguage_Type.SelectedIndexChanged
        Set_ToolTip2_Value(cmbLanguage_Type)
    End Sub

    Private Sub chk_Apply_On_Input_Text_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Apply_On_Input_Text.CheckedChanged
        ' The font panel belongs to the input-box language option, as Refresh_Setting shows it.
        pnl_Sub_Font.Visible = chk_Apply_On_Input_Text.Checked
        ' CheckedChanged also fires when code sets Checked, so this checkbox is flagged whenever
        ' its value changes for any reason.
        Set_ToolTip2_Value(chk_Apply_On_Input_Text)
    End Sub
#End Region

#Region "Facility"
    ''' <summary>
    ''' A facility switch is stored as soon as it is clicked, under the name Refresh_Setting reads,
    ''' and the program restarts after Save so the menus follow it.
    ''' </summary>
    Private Sub Facility_CheckBox_Click(sender As System.Object, e As System.EventArgs) Handles chkActive_Accounting_Facility.Click,
            chkActive_InOut_Entry_Facility.Click, chkActive_Axle_WB_Faiclity.Click, chkActive_Batch_Entry_Faiclity.Click,
            chkActive_Multi_Product_Wt_Entry_Faiclity.Click, chkActive_Multi_WB_Facility.Click, chkActive_Web_Reporting_Facility.Click,
            chkActive_VPS_Facility.Click, chkActive_Metal_Entry_Facility.Click
        ' The facility switches are not in All_CheckBox_Click and are not saved by the Save
        ' button's flag scan; each click writes its own row right away.
        Try
            Dim ochk As CheckBox = sender
            ' The rows are reloaded before every write, so the insert-or-update choice is based on
            ' the table as it is now.
            Fill_Setting_DS()
            SaveSetting_Local(Facility_Setting_Name(ochk), ochk.CheckState, Setting_Type.ROAMING_Setting, "1")
            Set_Facility_Value(ochk)
            ' The In/Out reset button follows the In/Out facility switch at once, without waiting
            ' for a restart.
            btnReset_PK_Ticket_No_For_InOut.Visible = chkActive_InOut_Entry_Facility.Checked
            Update_Other_Facility_Menu()
            ' This makes btnSave_Click end the program after saving, and restart it when no
            ' debugger is attached.
            blnRequire_To_Close = True
            ochk = Nothing
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Checkboxes are matched by reference, in this order. Any checkbox not listed falls through to
    ''' "Active_Metal_Entry_Facility", so a new facility checkbox needs its own line here. The Batch
    ''' and Multi_Product keys use the spelling "Facility" while their control names say "Faiclity";
    ''' the Axle key keeps "Faiclity". Each key must stay exactly as stored.
    ''' </summary>
    Private Function Facility_Setting_Name(ByVal ochk As CheckBox) As String
        If ochk Is chkActive_Accounting_Facility Then Return "Active_Accounting_Facility"
        If ochk Is chkActive_InOut_Entry_Facility Then Return "Active_InOut_Entry_Facility"
        If ochk Is chkActive_Axle_WB_Faiclity Then Return "Active_Axle_WB_Faiclity"
        If ochk Is chkActive_Batch_Entry_Faiclity Then Return "Active_Batch_Entry_Facility"
        If ochk Is chkActive_Multi_Product_Wt_Entry_Faiclity Then Return "Active_Multi_Product_Wt_Entry_Facility"
        If ochk Is chkActive_Multi_WB_Facility Then Return "Active_Multi_WB_Facility"
        If ochk Is chkActive_Web_Reporting_Facility Then Return "Active_Web_Reporting_Facility"
        If ochk Is chkActive_VPS_Facility Then Return "Active_VPS_Facility"
        Return "Active_Metal_Entry_Facility"
    End Function

    Private Sub Set_Facility_Value(ByVal ochk As CheckBox)
        ' Each checkbox matches at most one line. The accounting switch has no global here, so it
        ' changes only the stored row.
        If ochk Is chkActive_InOut_Entry_Facility Then blnActive_InOut_Entry_Facility = ochk.Checked
        If ochk Is chkActive_Axle_WB_Faiclity Then blnActive_Axle_WB_Faiclity = ochk.Checked
        If ochk Is chkActive_Batch_Entry_Faiclity Then blnActive_Batch_Entry_Facility = ochk.Checked
        If ochk Is chkActive_Multi_Product_Wt_Entry_Faiclity Then blnActive_Multi_Product_Wt_Entry_Facility = ochk.Checked
        If ochk Is chkActive_Multi_WB_Facility Then blnActive_Multi_WB_Facility = ochk.Checked
        If ochk Is chkActive_Web_Reporting_Facility Then blnActive_Web_Reporting_Facility = ochk.Checked
        If ochk Is chkActive_VPS_Facility Then blnActive_VPS_Facility = ochk.Checked
        If ochk Is chkActive_Metal_Entry_Facility Then blnActive_Metal_Entry_Facility = ochk.Checked
    End Sub

    Private Sub btnClearALL_Lic_Type_Click(sender As Object, e As EventArgs) Handles btnClearALL_Lic_Type.Click
        Try
            ' Answering No leaves every switch as it is.
            If MsgBox("Are You Sure To Clear All Facility ?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            For Each ochk As CheckBox In New CheckBox() {chkActive_Accounting_Facility, chkActive_InOut_Entry_Facility, chkActive_Axle_WB_Faiclity,
                                                        chkActive_Batch_Entry_Faiclity, chkActive_Multi_Product_Wt_Entry_Faiclity, chkActive_Multi_WB_Facility,
                                                        chkActive_Web_Reporting_Facility, chkActive_VPS_Facility, chkActive_Metal_Entry_Facility}
                ' Setting Checked in code does not raise Click, so the handler is called directly.
                ' Each of the nine switches is then stored as unchecked, its global is cleared,
                ' and a restart is requested after Save.
                ochk.Checked = False
                Facility_CheckBox_Click(ochk, EventArgs.Empty)
            Next
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub
#End Region

#Region "Buttons"
    Private Sub btnBrowse_ANPR_Read_Vehicle_No_Click(sender As Object, e As EventArgs) Handles btnBrowse_ANPR_Read_Vehicle_No.Click
        Try
            Dim oFD As New OpenFileDialog
            oFD.Title = "Select ANPR Vehicle No File."
            If oFD.ShowDialog() = DialogResult.OK Then
                ' The flag is set by hand because assigning Text in code does not raise Validated.
                ' Cancelling the dialog leaves both the path and the flag unchanged.
                txtANPR_Read_Vehicle_No_File_Path.Text = oFD.FileName
                Set_ToolTip2_Value(txtANPR_Read_Vehicle_No_File_Path, "1")
            End If
            oFD = Nothing
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnDesign_Print_Click(sender As Object, e As EventArgs) Handles btnDesign_Print.Click
        Try
            If cmbPrinting_Type.SelectedIndex = 4 Then
                ' The Frx designer asks for today's password once per opening of this form,
                ' through its own verified field.
                If Today_Password_Given(blnFrx_is_verifyed_with_today_password) = False Then Exit Sub
                ' Val turns a cancelled InputBox (empty text) or non-numeric input into 0, and 0
                ' ends here. For example, typing "125" opens ticket 125 in the designer.
                Dim lTicket_No As Long = Val(InputBox(" Please Enter Ticket_No : - ", " Design Ticket_No....", 0))
                If lTicket_No = 0 Then Exit Sub
                ' The report chosen in the combo is passed through the global sPrint_Report_Name,
                ' even though Save has not been pressed yet.
                sPrint_Report_Name = cmbPrint_Report_Name.Text
                Frx_Report_Designer_Preview(0, lTicket_No, "", False)
            Else
                ' All printing types other than Frx share the print-setting screen that
                ' BtnNetPrintSetting_Click opens.
                BtnNetPrintSetting_Click(sender, e)
            End If
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnDotmatrix_DOS_Printing_Setup_Click(sender As Object, e As EventArgs) Handles btnDotmatrix_DOS_Printing_Setup.Click
        BtnNetPrintSetting_Click(sender, e)
    End Sub

    Private Sub btnUDF_Setting_Click(sender As Object, e As EventArgs) Handles btnUDF_Setting.Click
        Try
            ' Each of these screens keeps its own verified field, so giving the password for one
            ' screen does not open another.
            If Today_Password_Given(blnUDF_Field_Form_Verify_With_today_password) = False Then Exit Sub
            Dim ofrm As New FrmUDF_Setting
            ofrm.ShowDialog()
            ofrm.Dispose()
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnUpdate_Resource_File_Click(sender As Object, e As EventArgs) Handles btnUpdate_Resource_File.Click
        Try
            If Today_Password_Given(blnUpdate_Resource_File_Verify_With_today_password) = False Then Exit Sub
            Dim ofrm As New FrmUpdate_Resource_File
            ofrm.ShowDialog()
            ofrm.Dispose()
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnAPI_Interface_Click(sender As Object, e As EventArgs) Handles btnAPI_Interface.Click
        Try
            If Today_Password_Given(blnAPI_Interface_Form_Verify_With_today_password) = False Then Exit Sub
            Dim ofrm As New FrmInsert_Query
            ' The stored Weight_Transfer_In setting, with a default of 0, is converted by Val and
            ' handed to the form before it is shown.
            ofrm.iWeight_Transfer_In = Val(GetSettingValues("Weight_Transfer_In", 0))
            ofrm.ShowDialog()
            ofrm.Dispose()
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnInstall_Signature_Click(sender As Object, e As EventArgs) Handles btnInstall_Signature.Click
        Try
            ' MeldeRio signs the program file that stands beside it.
            Dim sSigner As String = Application.StartupPath & "\MeldeRio.exe"
            ' The signer is looked for only in the program's own start-up folder.
            If File.Exists(sSigner) = False Then
                MsgBox("MeldeRio.exe :- File Not Found")
                Exit Sub
            End If
            Dim oProcess As Process = Process.Start(sSigner)
            ' WaitForExit blocks this form until the signer ends. The message below is shown
            ' whatever its exit code.
            oProcess.WaitForExit()
            MsgBox("Signature Installed.")
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnVerify_License_Click(sender As Object, e As EventArgs) Handles btnVerify_License.Click
        Try
            Dim obj As New clsVerify_Lic
            ' The result is only reported. The licence details are shown again in both cases, so
            ' the panel reflects any change the check made.
            If obj.Verify_Lic_Main() = True Then
                MsgBox("Your Weighbridge License is Verified.")
            Else
                MsgBox("Your Weighbridge License is Not Verified.")
            End If
            obj = Nothing
            Display_License_Detail()
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnAdd_Client_Click(sender As Object, e As EventArgs) Handles btnAdd_Client.Click
        Try
            Dim obj As New FrmVerify_Lic
            obj.ShowDialog()
            obj.Dispose()
            ' The licence details are reloaded after the dialog closes, so a client added there
            ' shows at once.
            Display_License_Detail()
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnDelete_Slip_Click(sender As Object, e As EventArgs) Handles btnDelete_Slip.Click
        FormShow(607)
    End Sub

    ''' <summary>
    ''' Sets the next ticket number of tblSlip after the highest ticket kept, so numbering starts
    ''' again from 1 when the table is empty.
    ''' </summary>
    Private Function Reset_Slip_Ticket_No() As Boolean
        ' The reseed sets tblSlip's identity to the highest Ticket_No still kept, and IsNull turns
        ' an empty table into 0. With an increment of one, a highest ticket of 250 makes the next
        ' insert 251. The function returns whatever ExicuteNoneQuery reports.
        Reset_Slip_Ticket_No = clsConnection.ExicuteNoneQuery(" Declare @iTicket_No Int; Select @iTicket_No = IsNull(Max(Ticket_No), 0) From tblSlip; DBCC CHECKIDENT ('tblSlip', RESEED, @iTicket_No) ", 3, True)
    End Function

    Private Sub btnReset_Ticket_No_Click(sender As Object, e As EventArgs) Handles btnReset_Ticket_No.Click
        Try
            ' The confirmation comes first, then the password, which is asked for on every reset
            ' rather than remembered like the screen passwords.
            If MsgBox("Are You Sure To Reset Ticket No ?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            If Verify_Today_Password() = False Then Exit Sub
            If Reset_Slip_Ticket_No() Then MsgBox("Ticket No Reset Successfully.")
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnReset_PK_Ticket_No_For_InOut_Click(sender As Object, e As EventArgs) Handles btnReset_PK_Ticket_No_For_InOut.Click
        Try
            If MsgBox("Are You Sure To Reset PK Ticket No ?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' This runs the same reseed as btnReset_Ticket_No_Click. Its button is shown or hidden
            ' from the In/Out facility switch in Facility_CheckBox_Click.
            If Reset_Slip_Ticket_No() Then MsgBox("PK Ticket No Reset Successfully.")
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnDelete_ALL_Ticket_Click(sender As Object, e As EventArgs) Handles btnDelete_ALL_Ticket.Click
        Try
            If MsgBox("Are You Sure To Delete All Tickets ?. " & ControlChars.NewLine & "Deleted Tickets Will Not Come Back.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            If Verify_Today_Password() = False Then Exit Sub
            Pr.Visible = True
            ' The tables tied to tickets are cleared before tblSlip itself, and their results are
            ' not checked.
            clsConnection.ExicuteNoneQuery(" Delete From tblSlip_UDF ", 3, True)
            clsConnection.ExicuteNoneQuery(" Delete From tblSlip_Sub_Wt ", 3, True)
            clsConnection.ExicuteNoneQuery(" Delete From tblAxel_Weight ", 3, True)
            ' The reseed, the event log entry and the message happen only when the tblSlip delete
            ' reports success, so a failure there leaves the numbering as it was.
            If clsConnection.ExicuteNoneQuery(" Delete From tblSlip ", 3, True) Then
                Reset_Slip_Ticket_No()
                If blnActive_Event_Log_Facility_For_This_PC Then Event_Log_Write("Deleted All Tickets.")
                MsgBox("All Tickets Deleted Successfully.")
            End If
            ' The progress control is hidden on both the normal path and the error path.
            Pr.Visible = False
        Catch ex As Exception
            Pr.Visible = False
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub Reset_Entry(ByVal sTable_Name As String, ByVal sEntry_Name As String)
        Try
            If MsgBox("Are You Sure To Reset " & sEntry_Name & " ?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' The table name is joined into the statement, and the callers below pass only fixed
            ' names. Unlike deleting all tickets, this asks for no password and does not reseed.
            If clsConnection.ExicuteNoneQuery(" Delete From " & sTable_Name & " ", 3, True) Then MsgBox(sEntry_Name & " Reset Successfully.")
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnReset_Axle_Entry_Click(sender As Object, e As EventArgs) Handles btnReset_Axle_Entry.Click
        Reset_Entry("tblAxel_Weight", "Axle Entry")
    End Sub

    Private Sub btnReset_Batch_Entry_Click(sender As Object, e As EventArgs) Handles btnReset_Batch_Entry.Click
        Reset_Entry("tblBatch_Entry_Temp", "Batch Entry")
    End Sub

    Private Sub btnReset_Product_Entry_Click(sender As Object, e As EventArgs) Handles btnReset_Product_Entry.Click
        Reset_Entry("tblSlip_Sub_Wt", "Product Entry")
    End Sub

    Private Sub btnSave_VPS_Setting_Click(sender As Object, e As EventArgs) Handles btnSave_VPS_Setting.Click
        Try
            With clsApp
                ' These keys are written at once, without the change flags used by Save. Switches
                ' are stored as "1" or "0".
                .INIWrite("", sSection_Name, "Active_VPS_Controller", IIf(chkActive_VPS_Controller.Checked, "1", "0"))
                .INIWrite("", sSection_Name, "VPS_Comport", cmbVPS_Comport.Text)
                .INIWrite("", sSection_Name, "VPS_Buard_Rate", cmbVPS_Buard_Rate.Text)
                ' When nothing is selected, SelectedIndex is -1 and Math.Max stores 0 instead.
                .INIWrite("", sSection_Name, "Vps_Controller_Type", Math.Max(cmbVps_Controller_Type.SelectedIndex, 0))
                .INIWrite("", sSection_Name, "Active_PA_System_For_Announcement", IIf(chkActive_PA_System_For_Announcement.Checked, "1", "0"))
            End With
            ' Reloading the globals lets the running program use the new VPS values without a
            ' restart.
            Get_VPS_Setting()
            MsgBox("Data Save Successfully. On Local PC.")
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnSave_LED_Display_Setting_Click(sender As Object, e As EventArgs) Handles btnSave_LED_Display_Setting.Click
        Try
            With clsApp
                .INIWrite("", sSection_Name, "Active_LED_Display", IIf(chkActive_LED_Display.Checked, "1", "0"))
                .INIWrite("", sSection_Name, "LED_Display_Comport", cmbLED_Display_Comport.Text)
                .INIWrite("", sSection_Name, "LED_Display_HID", txtLED_Display_HID.Text)
                .INIWrite("", sSection_Name, "LED_Display_Line", cmbLED_Display_Line.Text)
                .INIWrite("", sSection_Name, "LED_Display_Line_PreFix", txtLED_Display_Line_PreFix.Text)
            End With
            ' Reloading the globals lets the running program use the new display values without a
            ' restart.
            Get_LED_Display_Setting()
            MsgBox("Data Save Successfully. On Local PC.")
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the test message to the display line chosen, on the port and address shown.
    ''' </summary>
    Private Sub btnTest_LED_Display_Click(sender As Object, e As EventArgs) Handles btnTest_LED_Display.Click
        ' The object is created outside Try so that Finally can always reach it. Finally also runs
        ' after the early Exit Sub, so ClosePort is called even when opening the port failed.
        Dim objLED As New clsLED_Dislay
        Try
            If objLED.OpenComPort(cmbLED_Display_Comport.Text, False) = False Then
                MsgBox("Display Port Connection Not Opned.")
                Exit Sub
            End If
            ' The test uses the values on screen, not the saved ones, so a port or address can be
            ' tried before saving. For example, prefix "WT:" and text "123" send "WT:123".
            Dim sMsg As String = txtLED_Display_Line_PreFix.Text & txtLED_Msg.Text
            Dim blnSent As Boolean
            If cmbLED_Display_Line.Text = "L2" Then
                objLED.sL2 = sMsg : blnSent = objLED.Send_Line_2(txtLED_Display_HID.Text)
            ElseIf cmbLED_Display_Line.Text = "L3" Then
                objLED.sL3 = sMsg : blnSent = objLED.Send_Line_3(txtLED_Display_HID.Text)
            Else
                objLED.sL1 = sMsg : blnSent = objLED.Send_Line_1(txtLED_Display_HID.Text)
            End If
            MsgBox(IIf(blnSent, "Test Message Sent To LED Display.", "Test Message Not Sent."))
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        Finally
            objLED.ClosePort(False)
            objLED = Nothing
        End Try
    End Sub

    Private Sub TrvReports_OEM_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TrvReports.AfterSelect
        ' The OEM screens open behind today's verify password, once per opening of this form.
        If e.Node IsNot Nothing AndAlso e.Node.Text = Sett_OEM_Setting AndAlso grpOEM_Screens.Visible = False Then
            Open_OEM_Screen()
        End If
    End Sub
#End Region

End Class
End Namespace
