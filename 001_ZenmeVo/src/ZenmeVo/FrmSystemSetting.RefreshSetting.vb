Imports UsrRegister
Imports CustomDataGridView
Imports System.Data
Imports System.Data.SqlClient
Imports NCalc.Domain
Imports NPOI.OpenXmlFormats
Imports System.Management

Namespace ZenmeVo
Partial Public Class FrmSystemSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every setting control from stored values. All reads share one Try block, so the first
    ''' value that fails to convert or falls outside a list's range stops the method there. Every
    ''' control after it keeps its designer default, and the error only reaches the error log.
    ''' </summary>
    Private Sub Refresh_Setting()
        Try
            ' DsTmp and DwTmp are not declared in this method, so the new data set and the view
            ' built from it replace whatever those names held for any other code that reads them
            ' after this call.
            DsTmp = New DataSet
            DsTmp.Tables.Clear()
            ' Reads the company-level row for the current CoCode into DsTmp under the table name
            ' "tbl". The controls below are filled from GetSetting_Local and the INI file instead.
            sQry = " Select * From tblCompany_Setting Where CoCode = " & CoCode & ""
            ' CoCode is joined into the SQL text without quotes, so the statement parses only
            ' while the code is numeric. If a failed fill surfaces as an exception, control jumps
            ' to the Catch before a single setting control has been filled.
            DsTmp = clsConnection.FillDataTable(sQry, "tbl", DsTmp, 3, True)
            ' The name must match the "tbl" handed to FillDataTable on the line above, because a
            ' DataTableCollection lookup by an unknown name returns Nothing instead of throwing.
            DwTmp = New DataView(DsTmp.Tables("tbl"))

            ' These labels are loaded before the checkbox captions below are passed through
            ' Change_Gross_Tare_Label.
            txt_Gross_Label.Text = GetSetting_Local("Gross_Label", "Gross")
            txt_Tare_Label.Text = GetSetting_Local("Tare_Label", "Tare")
            ' The language index comes from the INI file under section sSection_Name, not from
            ' GetSetting_Local. The default 0 selects the first entry, and an index outside the
            ' list's items throws.
            cmbLanguage_Type.SelectedIndex = clsApp.INIRead("", sSection_Name, "Language_Type", 0)
            ' Setting Text on a combo box selects a matching item when one exists. When the
            ' fallback 12 is used it is a number and is converted to the text "12" on assignment.
            cmbFont_Size.Text = GetSetting_Local("Font_Size", 12)
            cmbFont_Name.Text = GetSetting_Local("Font_Name", "")
            ' The stored value is converted to Boolean here: 0 unchecks and any other number
            ' checks. Text that is neither a number nor "True"/"False" throws
            ' InvalidCastException.
            chk_Apply_On_Label.Checked = GetSetting_Local("Apply_Language_On_Label", 1)
            ' This value is loaded before the If below because that If reads the box's Checked
            ' state to decide the panel's visibility. Moving this line after the If would base the
            ' panel on the designer default.
            chk_Apply_On_Input_Text.Checked = GetSetting_Local("Apply_Language_On_InputBox", 1)
            ' The font sub-panel is shown only while the input-box language option is on, as
            ' loaded.
            If chk_Apply_On_Input_Text.Checked = True Then
                pnl_Sub_Font.Visible = True
            Else
                pnl_Sub_Font.Visible = False
            End If
            ' Each caption is passed through Change_Gross_Tare_Label using the text already on the
            ' control. This runs after the Gross and Tare labels above have been loaded.
            ChkGrossWeightIsVisibleInSlipRegisterReports.Text = Change_Gross_Tare_Label(ChkGrossWeightIsVisibleInSlipRegisterReports.Text)
            ' Only the caption is set at this point. Each box captioned in this group also gets
            ' its ticked state from its own key further down, through either Checked or
            ' CheckState.
            chk_Active_Disable_Geoss_Tare_Selection_Option.Text = Change_Gross_Tare_Label(chk_Active_Disable_Geoss_Tare_Selection_Option.Text)
            chkActive_Disable_Gross_Tare_Selection_Option_Second_Wt.Text = Change_Gross_Tare_Label(chkActive_Disable_Gross_Tare_Selection_Option_Second_Wt.Text)
            chk_Gross_Tare_Disable.Text = Change_Gross_Tare_Label(chk_Gross_Tare_Disable.Text)
            chk_Select_Tare_Weight_Automatic.Text = Change_Gross_Tare_Label(chk_Select_Tare_Weight_Automatic.Text)
            chk_Select_Tare_Date_Automatic_From_Vehicle_Master.Text = Change_Gross_Tare_Label(chk_Select_Tare_Date_Automatic_From_Vehicle_Master.Text)
            chkCheckTareWeightDiffrent.Text = Change_Gross_Tare_Label(chkCheckTareWeightDiffrent.Text)
            chk_Enable_Manual_Tare_Entry.Text = Change_Gross_Tare_Label(chk_Enable_Manual_Tare_Entry.Text)
            chk_Enable_Manual_Gross_Entry.Text = Change_Gross_Tare_Label(chk_Enable_Manual_Gross_Entry.Text)
            chk_Dos_Print_Tare_Date.Text = Change_Gross_Tare_Label(chk_Dos_Print_Tare_Date.Text)
            chk_Dos_Print_Gross_Date.Text = Change_Gross_Tare_Label(chk_Dos_Print_Gross_Date.Text)
            chk_Dos_Print_Gross_Wt.Text = Change_Gross_Tare_Label(chk_Dos_Print_Gross_Wt.Text)
            chk_Dos_Print_Tare_Wt.Text = Change_Gross_Tare_Label(chk_Dos_Print_Tare_Wt.Text)
            ' The storage key is the control's Name. Renaming the control in the designer changes
            ' the key, and values saved earlier are no longer found.
            ChkApplyUserRightAddEditDelete.Checked = GetSetting_Local(ChkApplyUserRightAddEditDelete.Name, 1)
            ' Fallbacks alternate in this group: 1 for the user-right and print-prompt boxes, and
            ' 0 for this box and the manual-entry box.
            chkSlipEntryDateEditable.Checked = GetSetting_Local(chkSlipEntryDateEditable.Name, 0)
            chkAskForSlipPrinting.Checked = GetSetting_Local(chkAskForSlipPrinting.Name, 1)
            chkIsManualEntryRequire.Checked = GetSetting_Local(chkIsManualEntryRequire.Name, 0)
            ' From here on the keys are literal strings, so renaming these controls does not
            ' change where their values are looked up.
            chkSlipEntryDateVisible.Checked = GetSetting_Local("SlipEntryDateVisible", 1)
            chkSlipEntryDateVisibleInReports.Checked = GetSetting_Local("SlipEntryDateVisibleInReports", 1)
            ' This box already had its caption rewritten above. Only its ticked state is set now.
            ChkGrossWeightIsVisibleInSlipRegisterReports.Checked = GetSetting_Local("GrossWeightIsVisibleInSlipRegisterReports", 1)
            chkCheckTareWeightDiffrent.Checked = GetSetting_Local("CheckTareWeightDiffrent", 0)
            ' The key is the text box's name as a literal string, with a default of 50.
            txtTareWeightDifrent.Text = GetSetting_Local("txtTareWeightDifrent", 50)
            ChkActive_Product_Weight_Range_Facility.Checked = GetSetting_Local("Active_Product_Weight_Range_Facility", 0)
            chkActive_Use_Manual_Batch_Name.Checked = GetSetting_Local("Active_Use_Manual_Batch_Name", 0)
            chkActive_Auto_Save_Entry.Checked = GetSetting_Local("Active_Auto_Save_Entry", 0)
            chkActive_Ticket_Export_In_PDF.Checked = GetSetting_Local("Active_Ticket_Export_In_PDF", 0)
            ' The path is shown exactly as stored. Nothing here checks that the folder exists or
            ' that the PDF switch above is on.
            txtExport_PDF_File_Path.Text = GetSetting_Local("Export_PDF_File_Path", "")
            chkActive_Auto_Store_PDF_File_in_Date_Wise_Folder.Checked = GetSetting_Local("Active_Auto_Store_PDF_File_in_Date_Wise_Folder", 0)
            chkActive_Weighbridge_Capacity.Checked = GetSetting_Local("Active_Weighbridge_Capacity", 0)
            ' The fallback is passed as text, so with nothing stored the box shows "60000" without
            ' any conversion. The capacity switch on the line above does not decide whether this
            ' value is loaded.
            txtWB_Max_Capacity.Text = GetSetting_Local("WB_Max_Capacity", "60000")
            chkActive_ANPR_Read_Vehicle_No_From_File.Checked = GetSetting_Local("Active_ANPR_Read_Vehicle_No_From_File", 0)
            ' Like the PDF path, the ANPR file path is loaded regardless of the switch on the line
            ' above.
            txtANPR_Read_Vehicle_No_File_Path.Text = GetSetting_Local("ANPR_Read_Vehicle_No_File_Path", "")
            ' Unlike Checked, CheckState takes the stored number as the enum value: 0 is
            ' unchecked, 1 checked and 2 indeterminate. Any other number makes the setter throw,
            ' and this applies to every CheckState line below.
            chkActive_Check_Avg_Tare_Tolerance.CheckState = GetSetting_Local("Active_Check_Avg_Tare_Tolerance", 0)
            ' Val keeps only a leading number, so "500kg" becomes 500 and non-numeric text becomes
            ' 0. The box therefore always shows a number.
            txtTare_Tolerance_Diff_Check_WT.Text = Val(GetSetting_Local("Tare_Tolerance_Diff_Check_WT", 500))
            chkActive_Essay_Indicator.Checked = GetSetting_Local("Active_Essay_Indicator", 0)
            chkActive_Add_Dummy_Zero.Checked = GetSetting_Local("Active_Add_Dummy_Zero", 0)
            ' The dummy-zero text is loaded unfiltered, unlike the tolerance value above that goes
            ' through Val, so any stored characters appear as they are.
            txtAdd_Dummy_Zero.Text = GetSetting_Local("Add_Dummy_Zero", "")
            chkActive_Accounting_Facility.Checked = GetSetting_Local("Active_Accounting_Facility", 0)

            chkActive_InOut_Entry_Facility.Checked = GetSetting_Local("Active_InOut_Entry_Facility", 0)
            ' The reset button follows the InOut switch only as it stands at load time.
            btnReset_PK_Ticket_No_For_InOut.Visible = chkActive_InOut_Entry_Facility.Checked
            ' This key keeps the control's spelling "Faiclity", while the next two keys spell
            ' "Facility" even though their control names do not. The code that saves these values
            ' must use the same literal keys for them to be found here.
            chkActive_Axle_WB_Faiclity.Checked = GetSetting_Local("Active_Axle_WB_Faiclity", 0)
            chkActive_Batch_Entry_Faiclity.Checked = GetSetting_Local("Active_Batch_Entry_Facility", 0)
            chkActive_Multi_Product_Wt_Entry_Faiclity.Checked = GetSetting_Local("Active_Multi_Product_Wt_Entry_Facility", 0)
            chkActive_Multi_WB_Facility.Checked = GetSetting_Local("Active_Multi_WB_Facility", 0)
            chkActive_Web_Reporting_Facility.Checked = GetSetting_Local("Active_Web_Reporting_Facility", 0)
            chkActive_VPS_Facility.Checked = GetSetting_Local("Active_VPS_Facility", 0)
            chkActive_Metal_Entry_Facility.Checked = GetSetting_Local("Active_Metal_Entry_Facility", 0)
            chkActive_UDF_Field.Checked = GetSetting_Local("Active_UDF_Field", 0)
            ' The audit and report-rights switches fall back to checked, so with nothing stored
            ' both start ticked.
            chkIsAuditRequire.Checked = GetSetting_Local("IsAuditRequire", 1)
            chkIsReportsRightRequire.Checked = GetSetting_Local("IsReportsRightRequire", 1)
            chkDirectNettWeightVisibleInSlipEntry.Checked = GetSetting_Local("DirectNettWeightVisibleInSlipEntry", 0)
            chkActive_Manual_Entry_Indication_In_Reports.Checked = GetSetting_Local("Active_Manual_Entry_Indication_In_Reports", 1)
            ' The "Massage" spelling is part of the keys for these three boxes and has to match
            ' the saving side character for character, or the fallback 0 is used.
            chkDisable_Port_Open_Massage.Checked = GetSetting_Local("Disable_Port_Open_Massage", 0)
            chkDisable_Print_Slip_Massage.Checked = GetSetting_Local("Disable_Print_Slip_Massage", 0)
            chkDisable_Save_Slip_Massage.Checked = GetSetting_Local("Disable_Save_Slip_Massage", 0)
            chkActive_Allow_New_Ticket_Current_Time.Checked = GetSetting_Local("Active_Allow_New_Ticket_Current_Time", 0)
            chkActive_Allow_Only_Vehicle_Number_Format_XX00XX000.Checked = GetSetting_Local("Active_Allow_Only_Vehicle_Number_Format_XX00XX000", 0)

            ' The key keeps the "Ristrict" and "Then" spellings. Changing them here alone would
            ' send the lookup to a different key than the one values were saved under.
            chkActive_Ristrict_Vehicle_More_Then_RTO_Weight.Checked = GetSetting_Local("Active_Ristrict_Vehicle_More_Then_RTO_Weight", 0)
            chkIs_Ticket_Complete.Checked = GetSetting_Local("Is_Ticket_Complete", 0)
            chk_Active_Text_Field_Auto_Complete.Checked = GetSetting_Local("Active_Text_Field_Auto_Complete", 0)
            chkActive_Update_Tare_Weight_in_Vehicle_Master.Checked = GetSetting_Local("Active_Update_Tare_Weight_in_Vehicle_Master", 0)
            chkActive_Help_Code_Facility.Checked = GetSetting_Local("Active_Help_Code_Facility", 0)
            Chk_Is_User_Password_Auto_Expire.Checked = GetSetting_Local("Is_User_Password_Auto_Expire", 0)
            chk_Set_New_Pass_For_Edit_Delete_Option.Checked = GetSetting_Local("Set_New_Pass_For_Edit_Delete_Option", 0)
            ' Each password box receives the stored text unchanged. Whether the text is masked
            ' depends on the box's own properties, not on this code.
            txtPassword_For_Print.Text = GetSetting_Local("Password_For_Print", "")
            txtPassword_For_Edit.Text = GetSetting_Local("Password_For_Edit", "")
            txtPassword_For_Delete.Text = GetSetting_Local("Password_For_Delete", "")
            chkSet_New_Password_For_Manual_Weight_Entry.Checked = GetSetting_Local("Set_New_Password_For_Manual_Weight_Entry", 0)
            txtNew_Password_For_Manual_Weight_Entry.Text = GetSetting_Local("New_Password_For_Manual_Weight_Entry", "")
            chkMulti_Weigh_Feature_Require.Checked = GetSetting_Local("Multi_Weigh_Feature_Require", 0)
            ChkDisplay_Stable_Reading.Checked = GetSetting_Local("Display_Stable_Reading", 0)
            ' The cycle count is loaded as raw text, not through Val, so a stored value such as
            ' "10x" is shown as is, and the fallback 10 shows as "10".
            txtDisplay_Stable_Reading_Cycle.Text = GetSetting_Local("Display_Stable_Reading_Cycle", 10)
            ' The default 2 assumes the list holds at least three export formats. A stored index
            ' beyond the items throws.
            cmbExport_Format.SelectedIndex = GetSetting_Local("Export_Format", 2)
            chkActive_Export_Excel_File_Password_With_Protected.Checked = GetSetting_Local("Active_Export_Excel_File_Password_With_Protected", 0)
            chkActive_Transfer_Slip_Record_From_PC_To_Server.Checked = GetSetting_Local("Active_Transfer_Slip_Record_From_PC_To_Server", 0)
            ' The Excel password text is loaded independently of its protection switch and of the
            ' export format chosen above.
            txtExcel_File_Password.Text = GetSetting_Local("Excel_File_Password", "")
            chk_Set_Display_Color_On_SlipEntry.Checked = GetSetting_Local("Set_Display_Color_On_SlipEntry", 0)
            ' Clearing first makes the following assignment a real change whenever the stored
            ' value is not empty. A TextChanged handler on this box, if any, therefore runs even
            ' when the stored colour equals the text already shown.
            cmbBg_Color.Text = ""
            cmbBg_Color.Text = GetSetting_Local("cmbBg_Color", "")
            chk_Set_Arial_Font_on_Display.Checked = GetSetting_Local("Set_Arial_Font_on_Display", 0)
            ' The later Text assignment from "Dos_Slip_Column" on this same list runs after this
            ' one, so that value is what the list is left with. CInt rounds a fractional stored
            ' value to even, so "2.5" gives 2. An index beyond the item count throws.
            cmb_Dos_Slip_Column.SelectedIndex = CInt(Val(GetSetting_Local("View_Too_Menu", 0)))
            chkConnect_Comport_Automatic_With_Form_Opening.Checked = GetSetting_Local("Connect_Comport_Automatic_With_Form_Opening", 0)
            chk_Open_Slip_Entry_Form_After_User_Login.Checked = GetSetting_Local("Open_Slip_Entry_Form_After_User_Login", 0)
            chk_Enable_Manual_Tare_Entry.Checked = GetSetting_Local("Enable_Manual_Tare_Entry", 0)
            chk_Default_Gross_Weight_Select_Firat_Time.Checked = GetSetting_Local("Default_Gross_Weight_Select_Firat_Time", 0)
            chkActive_Focus_Require_On_Gross_Tare_Option.Checked = GetSetting_Local("Active_Focus_Require_On_Gross_Tare_Option", 0)
            chk_Enable_Manual_Gross_Entry.Checked = GetSetting_Local("Enable_Manual_Gross_Entry", 0)
            chk_Slip_No_Hide.CheckState = GetSetting_Local("Slip_No_Hide", 0)
            chk_Last_slip_No_Hide.CheckState = GetSetting_Local("Last_slip_No_Hide", 0)
            chk_Gross_Tare_Disable.CheckState = GetSetting_Local("Gross_Tare_Disable", 0)
            chk_All_Field_Disable_In_second_Entry.CheckState = GetSetting_Local("All_Field_Disable_In_second_Entry", 0)
            chk_Slip_No_Disable.CheckState = GetSetting_Local("Slip_No_Disable", 0)
            chk_Disable_Net_Weight_Negative_Indication.CheckState = GetSetting_Local("Disable_Net_Weight_Negative_Indication", 0)
            chk_Disable_Payment_Mode.CheckState = GetSetting_Local("Disable_Payment_Mode", 0)
            ' This key and the three slip-right keys after it are independent reads. Nothing in
            ' this method makes one of them override another.
            chkDisable_Right_For_All_User.CheckState = GetSetting_Local("Disable_Right_For_All_User", 0)
            chk_Disable_Slip_Delete_Right.CheckState = GetSetting_Local("Disable_Slip_Delete_Right", 0)
            chk_Disable_Slip_edit_Right.CheckState = GetSetting_Local("Disable_Slip_edit_Right", 0)
            chk_Disable_Slip_RePrint.CheckState = GetSetting_Local("Disable_Slip_RePrint", 0)
            chk_Disable_Password_Protection.CheckState = GetSetting_Local("Disable_Password_Protection", 0)
            chkActive_Ticket_Navigation_In_Slip_Entry.CheckState = GetSetting_Local("Active_Ticket_Navigation_In_Slip_Entry", 0)
            ' Defaults to checked when nothing is stored, unlike most switches here.
            chkActive_Malty_Filter_In_Reports.CheckState = GetSetting_Local("Active_Malty_Filter_In_Reports", 1)
            chkActive_Delete_Weighment_Entry_Permanently.CheckState = GetSetting_Local("Active_Delete_Weighment_Entry_Permanently", 0)
            chkActive_Auto_Delete_Ticket_on_First_Weight.CheckState = GetSetting_Local("Active_Auto_Delete_Ticket_on_First_Weight", 0)
            chkActive_Report_Filter_Fill_From_Slip_Entry.CheckState = GetSetting_Local("Active_Report_Filter_Fill_From_Slip_Entry", 0)
            chkActive_New_Weighment_Start_After_Weight_Zero.CheckState = GetSetting_Local("Active_New_Weighment_Start_After_Weight_Zero", 0)
            chkActive_Check_Vehicle_Previous_Weighment_Completed.CheckState = GetSetting_Local("Active_Check_Vehicle_Previous_Weighment_Completed", 0)
            chkActive_Bardan_Weight_Deduction_Facility.CheckState = GetSetting_Local("Active_Bardan_Weight_Deduction_Facility", 0)
            chkActive_Bardan_Qty_Per_Bardan_Wt.CheckState = GetSetting_Local("Active_Bardan_Qty_Per_Bardan_Wt", 0)
            chkActive_Tea_Leaf_Deduction_Rain_Red_Long.CheckState = GetSetting_Local("Active_Tea_Leaf_Deduction_Rain_Red_Long", 0)
            chkActive_Add_Other_Charges_In_Amount.CheckState = GetSetting_Local("Active_Add_Other_Charges_In_Amount", 0)
            chkActive_Carton_Weight_Deduction_Facility.CheckState = GetSetting_Local("Active_Carton_Weight_Deduction_Facility", 0)
            chkActive_Per_For_Bardan_Weight_Deduction_Facility.CheckState = GetSetting_Local("Active_Per_For_Bardan_Weight_Deduction_Facility", 0)
            ' Read as a .NET custom numeric format, this default gives two fixed decimals and no
            ' leading zero: 1234.5 shows as "1234.50" and 0.5 as ".50".
            txtDed_Wt_Format.Text = GetSetting_Local("Ded_Wt_Format", "####.00")
            ' The default percentage is kept as text and is not passed through Val. A stored value
            ' with extra characters therefore shows unchanged, unlike the rounding weight two
            ' lines below.
            txtDed_Default_Per.Text = GetSetting_Local("Ded_Default_Per", "0.0")
            chkActive_Round_Deduction.CheckState = GetSetting_Local("Active_Round_Deduction", 0)
            ' Val turns a missing or non-numeric value into 0, which the box shows as "0".
            cmbRound_Deduction_Weight.Text = Val(GetSetting_Local("Round_Deduction_Weight", 0))
            chkActive_Price_And_Amount_Facility.CheckState = GetSetting_Local("Active_Price_And_Amount_Facility", 0)
            chkActive_LxBxH_SFT_Calculation.CheckState = GetSetting_Local("Active_LxBxH_SFT_Calculation", 0)
            chkActive_No_Of_Bag_And_Average_Weight_Facility.CheckState = GetSetting_Local("Active_No_Of_Bag_And_Average_Weight_Facility", 0)
            chkActive_Charges_Pick_From_Field01.CheckState = GetSetting_Local("Active_Charges_Pick_From_Field01", 0)
            ' The prefix and padding below are read whether or not ticket reference generation is
            ' switched on here.
            chkActive_Generate_Ticket_Referance_No.CheckState = GetSetting_Local("Active_Generate_Ticket_Referance_No", 0)
            txtReferance_Ticket_No_Perfix.Text = GetSetting_Local("Referance_Ticket_No_Perfix", "")
            ' Non-numeric padding text turns into 0.
            txtReferance_Ticket_No_Padding_Digit.Text = Val(GetSetting_Local("Referance_Ticket_No_Padding_Digit", "0"))
            ' Val turns non-numeric text into 0 before CInt, so only an index beyond the list's
            ' items can throw here.
            cmbReferance_Ticket_No_Generate_On.SelectedIndex = CInt(Val(GetSetting_Local("Referance_Ticket_No_Generate_On", "0")))
            chkActive_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges.CheckState = GetSetting_Local("Active_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges", 0)
            chkDisable_Charge_Field.CheckState = GetSetting_Local("Disable_Charge_Field", 0)
            chkActive_Calculate_Pieces_From_Weight.CheckState = GetSetting_Local("Active_Calculate_Pieces_From_Weight", 0)
            chkActive_Calculate_NET_Weight_Before_Save_And_Display.CheckState = GetSetting_Local("Active_Calculate_NET_Weight_Before_Save_And_Display", 0)
            chkActive_Make_Net_Weight_Always_Positive.CheckState = GetSetting_Local("Active_Make_Net_Weight_Always_Positive", 0)
            ' This one falls back to checked, like the multi-filter report option above.
            chkActive_Auto_Save_Current_Date_And_Time_In_Slip_Entry.CheckState = GetSetting_Local("Active_Auto_Save_Current_Date_And_Time_In_Slip_Entry", 1)
            chkActive_Hide_Weight_Display_on_Slip_Entry.CheckState = GetSetting_Local("Active_Hide_Weight_Display_on_Slip_Entry", 0)
            chk_Use_Single_Entry.CheckState = GetSetting_Local("Use_Single_Entry", 0)
            chk_Allow_Save_Zero_Weight.CheckState = GetSetting_Local("Allow_Save_Zero_Weight", 0)
            chk_Select_Tare_Weight_Automatic.CheckState = GetSetting_Local("Select_Tare_Weight_Automatic", 0)
            chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time.CheckState = GetSetting_Local("Active_Auto_Weight_Capture_In_Ticket_Saving_Time", 0)
            chk_Select_Tare_Weight_From_Product_Master.CheckState = GetSetting_Local("Select_Tare_Weight_From_Product_Master", 0)
            chkActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master.CheckState = GetSetting_Local("Active_Single_Entry_Button_for_Direct_Capture_Tare_From_Master", 0)
            chkSelect_Price_From_Product_Master.CheckState = GetSetting_Local("Select_Price_From_Product_Master", 0)
            chkActive_Check_Vehicle_Tare_Tolerance.CheckState = GetSetting_Local("Active_Check_Vehicle_Tare_Tolerance", 0)
            chk_Select_Tare_Date_Automatic_From_Vehicle_Master.CheckState = GetSetting_Local("Select_Tare_Date_Automatic_From_Vehicle_Master", 0)
            chkActive_Reset_Vehicle_Tare_Weight_Every_24_Hours.CheckState = GetSetting_Local("Active_Reset_Vehicle_Tare_Weight_Every_24_Hours", 0)
            ' The key names 24 hours, but the box shows whatever number is stored. 24 is only the
            ' default.
            txtReset_Vehicle_Tare_Weight_Every_24_Hours.Text = GetSetting_Local("Reset_Vehicle_Tare_Weight_Every_24_Hours", 24)
            chkActive_Supp_Wt_Deduction_Facility.CheckState = GetSetting_Local("Active_Supp_Wt_Deduction_Facility", 0)
            ' A stored index beyond the deduction-source items throws and ends the load here.
            cmbSupp_Wt_Deduction_From.SelectedIndex = GetSetting_Local("Supp_Wt_Deduction_From", 0)
            chk_Active_Disable_Geoss_Tare_Selection_Option.CheckState = GetSetting_Local("Active_Disable_Geoss_Tare_Selection_Option", 0)
            chkActive_Disable_Gross_Tare_Selection_Option_Second_Wt.CheckState = GetSetting_Local("Active_Disable_Gross_Tare_Selection_Option_Second_Wt", 0)
            chk_Print_User_Name.CheckState = GetSetting_Local("Print_User_Name", 0)
            chk_Print_Duplicate_Lable_On_Re_Printing.CheckState = GetSetting_Local("Print_Duplicate_Lable_On_Re_Printing", 0)
            ' The duplicate-print label text is loaded independently of the duplicate-print switch
            ' on the line above.
            txtLable_On_Duplicate_Print.Text = GetSetting_Local("Lable_On_Duplicate_Print", "")
            chkAsk_To_User_For_Print_Another_Copy.CheckState = GetSetting_Local("Ask_To_User_For_Print_Another_Copy", 0)
            chkAsk_To_User_For_Print_1st_2nd_Wt_Copy.CheckState = GetSetting_Local("Ask_To_User_For_Print_1st_2nd_Wt_Copy", 0)
            ' Copy counts are shown as raw text with the fallback "1". Unlike the minimum time a
            ' few lines below, they skip Val, so a non-numeric stored count is shown unchanged.
            txtFirst_Wt_Print_No_Of_Copy.Text = GetSetting_Local("First_Wt_Print_No_Of_Copy", "1")
            txtSecond_Wt_Print_No_Of_Copy.Text = GetSetting_Local("Second_Wt_Print_No_Of_Copy", "1")
            chkAsk_To_User_For_Enter_No_Of_Print_Copy.CheckState = GetSetting_Local("Ask_To_User_For_Enter_No_Of_Print_Copy", 0)
            chkActive_Set_Minimun_Time_Between_2_Trip.CheckState = GetSetting_Local("Active_Set_Minimun_Time_Between_2_Trip", 0)
            ' Val keeps only the leading number, so a stored "5 min" shows as 5 and the fallback 5
            ' shows as "5".
            txtMinimum_Time.Text = Val(GetSetting_Local("Minimum_Time", 5))
            chkActive_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time.CheckState = GetSetting_Local("Active_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time", 0)

            chk_Select_Automatically_Default_Printer_Paper_Size.CheckState = GetSetting_Local("Select_Automatically_Default_Printer_Paper_Size", 0)
            chkActive_Second_Weight_Print_in_Same_Paper_Dordarel.CheckState = GetSetting_Local("Active_Second_Weight_Print_in_Same_Paper_Dordarel", 0)
            chkActive_Disable_to_Save_MAC_ID.CheckState = GetSetting_Local("Active_Disable_to_Save_MAC_ID", 0)
            ' When nothing is stored, the literal text "Default" is shown as the printer name.
            cmbPrinter_Name_FirstWt.Text = GetSetting_Local("Printer_Name_FirstWt", "Default")
            cmbPrinter_Name_SecondWt.Text = GetSetting_Local("Printer_Name_SecondWt", "Default")
            ' The default 3 needs at least four printing types in the list. A larger stored index
            ' throws.
            cmbPrinting_Type.SelectedIndex = GetSetting_Local("Printing_Type", 3)
            ' The paper size fallback "9x5" is plain text. The custom size on the next line has
            ' its own key and is loaded even when this list shows a standard size.
            cmbPaperSize.Text = GetSetting_Local("Paper_Size", "9x5")
            txtCustome_Paper_Size.Text = GetSetting_Local("Custome_Paper_Size", "")
            ' Val keeps the blank-line count numeric: "5 lines" shows 5, and empty or non-numeric
            ' text shows 0.
            txtFeed_Blank_Line.Text = Val(GetSetting_Local("Feed_Blank_Line", 5))
            ' Report names are file names shown as text, and nothing here checks that the file
            ' exists.
            cmbPrint_Report_Name.Text = GetSetting_Local("Print_Report_Name", "Company_Customize_Slip.rpt")

            ' The tooltip text is fixed and is set after the report name, so it does not reflect
            ' the stored name.
            ToolTip2.SetToolTip(cmbPrint_Report_Name, "0")
            chkTicket_Print_Not_Require.Checked = GetSetting_Local("Ticket_Print_Not_Require", 0)
            chkTicket_First_Print_Not_Require.Checked = GetSetting_Local("Ticket_First_Print_Not_Require", 0)
            chkRestrict_Copy.Checked = GetSetting_Local("Restrict_Copy", 0)
            ' Appends to the label's current text, so each call of Refresh_Setting adds another
            ' version and section suffix.
            lblExe_Vesrion.Text = lblExe_Vesrion.Text & " : -  [ " & Application.ProductVersion & " ] [ " & sSection_Name & " ] "
            chkActive_Time_Filter.CheckState = GetSetting_Local("Active_Time_Filter", 0)
            ' The export report has its own key and its own fallback file name, separate from the
            ' print report above.
            cmbExport_Report_Name.Text = GetSetting_Local("Export_Report_Name", "Company_Customize_Slip_CCTV.rpt")
            ' The generic-printer switch is read before the DOS layout options that follow.
            ' Nothing here enables or disables those options based on it.
            chk_Use_Generic_Printer.Checked = GetSetting_Local("Use_Generic_Printer", 0)
            ' The DOS print flags use mixed fallbacks. The company name, first address line, both
            ' dates, operator sign, separate weight line and the three weights start ticked, and
            ' the rest start unticked.
            chk_Dos_Print_Comp_Name.Checked = GetSetting_Local("Dos_Print_Comp_Name", 1)
            chk_Dos_Print_Address1.Checked = GetSetting_Local("Dos_Print_Address1", 1)
            chk_Dos_Print_Address2.Checked = GetSetting_Local("Dos_Print_Address2", 0)
            chk_Dos_Print_end_Line.Checked = GetSetting_Local("Dos_Print_end_Line", 0)
            chk_Dos_Print_Footer.Checked = GetSetting_Local("Dos_Print_Footer", 0)
            chk_Dos_Print_Gross_Date.Checked = GetSetting_Local("Dos_Print_Gross_Date", 1)
            chk_Dos_Print_Tare_Date.Checked = GetSetting_Local("Dos_Print_Tare_Date", 1)
            chk_Dos_Print_Op_sign.Checked = GetSetting_Local("Dos_Print_Op_sign", 1)
            chk_Dos_Print_Wt_Seprate_line.Checked = GetSetting_Local("Dos_Print_Wt_Seprate_line", 1)
            chk_Dos_Print_Gross_Wt.Checked = GetSetting_Local("Dos_Print_Gross_Wt", 1)
            chk_Dos_Print_Tare_Wt.Checked = GetSetting_Local("Dos_Print_Tare_Wt", 1)
            chk_Dos_Print_Net_Wt.Checked = GetSetting_Local("Dos_Print_Net_Wt", 1)
            chk_Dos_Print_Date.Checked = GetSetting_Local("Dos_Print_Date", 0)
            chk_Dos_Print_Time.Checked = GetSetting_Local("Dos_Print_Time", 0)
            chk_Dos_Print_User.Checked = GetSetting_Local("Dos_Print_User", 0)
            chk_Dos_Print_Charge.Checked = GetSetting_Local("Dos_Print_Charge", 0)
            ' These layout numbers go to Text without Val, so whatever is stored appears as is.
            ' With nothing stored, the fallbacks give a total width of 75 with left, middle and
            ' right spaces of 5 each.
            txt_Dos_Bottom_space.Text = GetSetting_Local("Dos_Bottom_space", 10)
            txt_Dos_Column_Header_Width.Text = GetSetting_Local("Dos_Column_Header_Width", 12)
            txt_Dos_Column_Value_width.Text = GetSetting_Local("Dos_Column_Value_width", 15)
            txt_Dos_Left_Space.Text = GetSetting_Local("Dos_Left_Space", 5)
            txt_Dos_Mid_Space.Text = GetSetting_Local("Dos_Mid_Space", 5)
            txt_Dos_Right_space.Text = GetSetting_Local("Dos_Right_space", 5)
            ' The fallback 1 is a number and is assigned as the text "1". A matching item, if the
            ' list has one, becomes the selection.
            cmb_Dos_Slip_Column.Text = GetSetting_Local("Dos_Slip_Column", 1)
            txt_Dos_Total_Width.Text = GetSetting_Local("Dos_Total_Width", 75)
            txt_Dos_Weight_Char.Text = GetSetting_Local("Dos_Weight_Char", 10)
            txt_Dos_Footer_Text.Text = GetSetting_Local("Dos_Footer_Text", "")
            ' The two caption boxes get fixed fallback text, while the footer text above falls
            ' back to empty.
            txtDos_Slip_No_Caption.Text = GetSetting_Local("Dos_Slip_No_Caption", "Slip No")
            txt_Dos_Net_Wt_Caption.Text = GetSetting_Local("Dos_Net_Wt_Caption", "Net Weight")
            chk_Print_Continue.CheckState = GetSetting_Local("Print_Continue", 0)
            chk_Dos_Print_Price.CheckState = GetSetting_Local("Dos_Print_Price", 0)
            chk_Dos_Print_Amount.CheckState = GetSetting_Local("Dos_Print_Amount", 0)
            chk_Dos_Print_Deduction.CheckState = GetSetting_Local("Dos_Print_Deduction", 0)
            chk_Dos_Print_Final_Wt.CheckState = GetSetting_Local("Dos_Print_Final_Wt", 0)
            ' The master auto-save switch and the per-master switches after it (customer,
            ' supplier, item, vehicle and three fields) are read as independent values. A
            ' per-master box can therefore be ticked while the main switch is off.
            chkActive_Auto_Master_Entry_On_Ticket_Saving_Time.CheckState = GetSetting_Local("Active_Auto_Master_Entry_On_Ticket_Saving_Time", 0)
            chkActive_For_Customer_Auto_Save_In_Master.CheckState = GetSetting_Local("Active_For_Customer_Auto_Save_In_Master", 0)
            chkActive_For_Supplier_Auto_Save_In_Master.CheckState = GetSetting_Local("Active_For_Supplier_Auto_Save_In_Master", 0)
            chkActive_For_Item_Auto_Save_In_Master.CheckState = GetSetting_Local("Active_For_Item_Auto_Save_In_Master", 0)
            chkActive_For_Vehicle_Auto_Save_In_Master.CheckState = GetSetting_Local("Active_For_Vehicle_Auto_Save_In_Master", 0)
            chkActive_For_Field01_Auto_Save_In_Master.CheckState = GetSetting_Local("Active_For_Field01_Auto_Save_In_Master", 0)
            chkActive_For_Field02_Auto_Save_In_Master.CheckState = GetSetting_Local("Active_For_Field02_Auto_Save_In_Master", 0)
            chkActive_For_Field03_Auto_Save_In_Master.CheckState = GetSetting_Local("Active_For_Field03_Auto_Save_In_Master", 0)
            chkActive_Anti_Theft_Facility.CheckState = GetSetting_Local("Active_Anti_Theft_Facility", 0)
            ' The anti-theft limit is the last value read, so it is loaded only if every earlier
            ' line in the Try succeeded. Its fallback 2000 is shown as the text "2000".
            txtAnti_Theft_Weight_Limit.Text = GetSetting_Local("Anti_Theft_Weight_Limit", 2000)

        Catch ex As Exception
            ' The entry is logged under this method's name, taken through reflection, so renaming
            ' the method changes the logged name.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.None, True)
        End Try

    End Sub

End Class
End Namespace
