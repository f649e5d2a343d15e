' Saves every option on the system-setting form, then copies the new values into the program's
' shared variables so the running application uses them straight away. Save_Setting first calls
' Fill_Setting_DS and raises blnSave_All_Setting when DW_Setting_Data is empty. It then passes
' each control's value to SaveSetting_Local with Setting_Type.ROAMING_Setting and that control's
' ToolTip2 text. A few machine keys go straight to the INI file through clsApp.INIWrite, and each
' is written only when the control's tooltip text is "1" or blnSave_All_Setting is set. When the
' facility file allows it, a language change writes the new language, then ends or restarts the
' process, so the shared-variable refresh after it never runs in that case. Any exception stops
' all remaining steps and is logged, and whatever was already written stays written.
Imports UsrRegister.ModVariable
Imports UsrRegister.ModRegister
Imports UsrRegister.ModDataBase_Function
Imports UsrRegister.ModFunction
Imports System.Security.Cryptography
Imports UsrRegister.ModErrorHand
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Tab
Imports UsrRegister
Imports UsrNet_Printing_Moving_Controls.Printing_Code_Moving_Controls
Imports ThoughtWorks.QRCode.Codec
Imports System.Drawing.Printing
Imports UsrNet_Printing_Moving_Controls
Imports System.Reflection

Namespace ZenmeVo
Partial Public Class FrmSystemSetting
    Inherits System.Windows.Forms.Form


#Region "Save Setting_Local"
    ''' <summary>
    ''' Runs from top to bottom in a fixed order: the SaveSetting_Local calls, the guarded INI keys,
    ''' the language block, the shared-variable refresh, the title update and the event-log key. The
    ''' only ways out before the end are the language restart and the Catch. Nothing is rolled back,
    ''' so a failure part way through leaves earlier keys saved and later keys and globals at their
    ''' old values. Where a new call is inserted therefore decides which other settings a failure in
    ''' it would hold back.
    ''' </summary>
    Private Sub Save_Setting()
        ' One Try covers the whole save. The first conversion or write that throws skips every
        ' line after it, including the refresh of shared variables near the end.
        Try
            'Saves the settings shown on this form.

            Call Fill_Setting_DS() ' Read current Setting Table value in DataGridView.

            ' Fill_Setting_DS has to run first, because this count is only meaningful after it. An
            ' empty DW_Setting_Data raises blnSave_All_Setting. That flag forces every INI write
            ' below guarded by "Or blnSave_All_Setting" to run even when the control's tooltip
            ' text is not "1". Nothing in this method sets the flag back to False.
            If DW_Setting_Data.Count = 0 Then blnSave_All_Setting = True
            'Gross Label,Tare Label
            SaveSetting_Local("Gross_Label", txt_Gross_Label.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txt_Gross_Label))
            ' Each SaveSetting_Local call passes a key, the control's value,
            ' Setting_Type.ROAMING_Setting and the control's ToolTip2 text. The INI writes further
            ' down test that same tooltip text against "1" to decide whether to write, so the
            ' tooltip carries per-control data and is not only hover text.
            SaveSetting_Local("Tare_Label", txt_Tare_Label.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txt_Tare_Label))
            ' The two label texts go into the shared sGross_Label and sTare_Label right after
            ' being saved, so screens that read these variables afterwards use the new captions.
            ' An empty box gives an empty caption.
            sGross_Label = txt_Gross_Label.Text
            sTare_Label = txt_Tare_Label.Text

            ' CheckTareWeightDiffrent,txtTareWeightDifrent
            SaveSetting_Local("CheckTareWeightDiffrent", chkCheckTareWeightDiffrent.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkCheckTareWeightDiffrent))
            ' The flag is handed over as the CheckState enum (Unchecked 0, Checked 1,
            ' Indeterminate 2). The tolerance is handed over as the raw box text, with no numeric
            ' check, so "5 kg" reaches SaveSetting_Local unchanged.
            SaveSetting_Local("txtTareWeightDifrent", txtTareWeightDifrent.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtTareWeightDifrent))

            'Active_UDF_Field
            SaveSetting_Local("Active_UDF_Field", chkActive_UDF_Field.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_UDF_Field))
            ' Comparing CheckState with 0 makes both Checked and Indeterminate count as active,
            ' and only Unchecked gives False. The CBool(CInt(...)) conversions and the direct
            ' CheckState assignments further down give the same result.
            blnActive_UDF_Field = chkActive_UDF_Field.CheckState() <> 0

            'IsAuditRequire
            SaveSetting_Local("IsAuditRequire", chkIsAuditRequire.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkIsAuditRequire))

            'IsReportsRightRequire
            SaveSetting_Local("IsReportsRightRequire", chkIsReportsRightRequire.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkIsReportsRightRequire))

            'DirectNettWeightVisibleInSlipEntry
            SaveSetting_Local("DirectNettWeightVisibleInSlipEntry", chkDirectNettWeightVisibleInSlipEntry.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkDirectNettWeightVisibleInSlipEntry))


            ' Export_Format,View_Too_Menu,Excel_File_Password,Active_Export_Excel_File_Password_With_Protected,Active_Transfer_Slip_Record_From_PC_To_Server
            SaveSetting_Local("Export_Format", CStr(cmbExport_Format.SelectedIndex), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(cmbExport_Format))
            ' The View_Too_Menu key receives the SelectedIndex of cmb_Dos_Slip_Column. The DOS
            ' print section later saves the text of that same combo as Dos_Slip_Column. The index
            ' is -1 when no item is selected.
            SaveSetting_Local("View_Too_Menu", cmb_Dos_Slip_Column.SelectedIndex, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(cmb_Dos_Slip_Column))
            ' The Excel password text is passed exactly as typed. A blank box passes an empty
            ' string.
            SaveSetting_Local("Excel_File_Password", txtExcel_File_Password.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtExcel_File_Password))
            SaveSetting_Local("Active_Export_Excel_File_Password_With_Protected", chkActive_Export_Excel_File_Password_With_Protected.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Export_Excel_File_Password_With_Protected))
            ' This flag is also copied into blnActive_Transfer_Slip_Record_From_PC_To_Server near
            ' the end, so the saved value and the in-memory value come from the same checkbox.
            SaveSetting_Local("Active_Transfer_Slip_Record_From_PC_To_Server", chkActive_Transfer_Slip_Record_From_PC_To_Server.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Transfer_Slip_Record_From_PC_To_Server))

            'Active_Product_Weight_Range_Facility
            SaveSetting_Local("Active_Product_Weight_Range_Facility", ChkActive_Product_Weight_Range_Facility.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(ChkActive_Product_Weight_Range_Facility))


            'Active_Use_Manual_Batch_Name,Active_Auto_Save_Entry
            SaveSetting_Local("Active_Use_Manual_Batch_Name", chkActive_Use_Manual_Batch_Name.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Use_Manual_Batch_Name))
            ' Auto-save is stored here only. No shared variable for it is updated in this method.
            SaveSetting_Local("Active_Auto_Save_Entry", chkActive_Auto_Save_Entry.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Auto_Save_Entry))

            'Active_Ticket_Export_In_PDF,Export_PDF_File_Path,Active_Auto_Store_PDF_File_in_Date_Wise_Folder
            SaveSetting_Local("Active_Ticket_Export_In_PDF", chkActive_Ticket_Export_In_PDF.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Ticket_Export_In_PDF))
            ' The PDF folder path is saved as typed, with no check that it exists. A blank box
            ' saves an empty path.
            SaveSetting_Local("Export_PDF_File_Path", txtExport_PDF_File_Path.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtExport_PDF_File_Path))
            ' The date-wise folder flag is saved independently of the path above, so it can be on
            ' while the path is blank.
            SaveSetting_Local("Active_Auto_Store_PDF_File_in_Date_Wise_Folder", chkActive_Auto_Store_PDF_File_in_Date_Wise_Folder.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Auto_Store_PDF_File_in_Date_Wise_Folder))

            'Active_Weighbridge_Capacity,WB_Max_Capacity
            SaveSetting_Local("Active_Weighbridge_Capacity", chkActive_Weighbridge_Capacity.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Weighbridge_Capacity))
            ' WB_Max_Capacity is saved as raw text rather than through Val. Minimum_Time and
            ' Tare_Tolerance_Diff_Check_WT do go through Val, so text such as "40t" reaches the
            ' store unchanged here but would have become 40 there.
            SaveSetting_Local("WB_Max_Capacity", txtWB_Max_Capacity.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtWB_Max_Capacity))

            'Active_ANPR_Read_Vehicle_No_From_File,ANPR_Read_Vehicle_No_File_Path
            SaveSetting_Local("Active_ANPR_Read_Vehicle_No_From_File", chkActive_ANPR_Read_Vehicle_No_From_File.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_ANPR_Read_Vehicle_No_From_File))
            ' The ANPR file path is stored as text beside its on/off flag. Neither updates a
            ' shared variable in this method.
            SaveSetting_Local("ANPR_Read_Vehicle_No_File_Path", txtANPR_Read_Vehicle_No_File_Path.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtANPR_Read_Vehicle_No_File_Path))

            'Active_Essay_Indicator
            SaveSetting_Local("Active_Essay_Indicator", chkActive_Essay_Indicator.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Essay_Indicator))
            ' blnActive_Essay_Indicator is refreshed right beside its save rather than in the
            ' refresh block near the end. The result is the same, because both places run before
            ' the language step.
            blnActive_Essay_Indicator = chkActive_Essay_Indicator.CheckState() <> 0

            'Active_Add_Dummy_Zero,Add_Dummy_Zero
            SaveSetting_Local("Active_Add_Dummy_Zero", chkActive_Add_Dummy_Zero.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Add_Dummy_Zero))
            ' Add_Dummy_Zero is saved as text, while the shared iAdd_Dummy_Zero is derived later
            ' with CShort(Val(...)). The stored text and the in-memory number can therefore
            ' differ: "3x" is stored as typed but held in memory as 3.
            SaveSetting_Local("Add_Dummy_Zero", txtAdd_Dummy_Zero.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtAdd_Dummy_Zero))

            'Is_Ticket_Complete,Active_Text_Field_Auto_Complete,Active_Update_Tare_Weight_in_Vehicle_Master
            SaveSetting_Local("Is_Ticket_Complete", chkIs_Ticket_Complete.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkIs_Ticket_Complete))
            SaveSetting_Local("Active_Text_Field_Auto_Complete", chk_Active_Text_Field_Auto_Complete.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Active_Text_Field_Auto_Complete))
            ' Saved only. No shared variable for the tare update option is refreshed in this
            ' method.
            SaveSetting_Local("Active_Update_Tare_Weight_in_Vehicle_Master", chkActive_Update_Tare_Weight_in_Vehicle_Master.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Update_Tare_Weight_in_Vehicle_Master))

            '********** Active_Help_Code_Facility
            SaveSetting_Local("Active_Help_Code_Facility", chkActive_Help_Code_Facility.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Help_Code_Facility))
            ' The password auto-expire flag is saved in this group with no in-memory refresh here.
            SaveSetting_Local("Is_User_Password_Auto_Expire", Chk_Is_User_Password_Auto_Expire.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(Chk_Is_User_Password_Auto_Expire))
            SaveSetting_Local("Active_Manual_Entry_Indication_In_Reports", chkActive_Manual_Entry_Indication_In_Reports.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Manual_Entry_Indication_In_Reports))

            'chkDisable_Port_Open_Massage,chkDisable_Save_Slip_Massage
            SaveSetting_Local("Disable_Port_Open_Massage", chkDisable_Port_Open_Massage.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkDisable_Port_Open_Massage))
            ' The save-message and print-message flags are copied into
            ' bln_Disable_Save_Slip_Massage and bln_Disable_Print_Slip_Massage near the end. The
            ' port-open flag above is only saved.
            SaveSetting_Local("Disable_Save_Slip_Massage", chkDisable_Save_Slip_Massage.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkDisable_Save_Slip_Massage))
            SaveSetting_Local("Disable_Print_Slip_Massage", chkDisable_Print_Slip_Massage.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkDisable_Print_Slip_Massage))

            'Active_Ristrict_Vehicle_More_Then_RTO_Weight,Active_Allow_Only_Vehicle_Number_Format_XX00XX000,Active_Allow_New_Ticket_Current_Time,Active_Set_Minimun_Time_Between_2_Trip,Minimum_Time,Active_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time
            SaveSetting_Local("Active_Ristrict_Vehicle_More_Then_RTO_Weight", chkActive_Ristrict_Vehicle_More_Then_RTO_Weight.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Ristrict_Vehicle_More_Then_RTO_Weight))
            ' Keys are matched as literal strings, so their spelling, including Ristrict, Minimun,
            ' Firat and Geoss, is part of the stored data. Changing a spelling would store the
            ' value under a different key.
            SaveSetting_Local("Active_Allow_Only_Vehicle_Number_Format_XX00XX000", chkActive_Allow_Only_Vehicle_Number_Format_XX00XX000.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Allow_Only_Vehicle_Number_Format_XX00XX000))
            SaveSetting_Local("Active_Allow_New_Ticket_Current_Time", chkActive_Allow_New_Ticket_Current_Time.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Allow_New_Ticket_Current_Time))
            SaveSetting_Local("Active_Set_Minimun_Time_Between_2_Trip", chkActive_Set_Minimun_Time_Between_2_Trip.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Set_Minimun_Time_Between_2_Trip))
            ' Val turns the text into a number before saving. "15" gives 15, "15min" gives 15, and
            ' a blank or non-numeric box gives 0, so this key never receives text.
            SaveSetting_Local("Minimum_Time", Val(txtMinimum_Time.Text), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtMinimum_Time))
            SaveSetting_Local("Active_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time", chkActive_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time))

            'Active_Check_Avg_Tare_Tolerance,Tare_Tolerance_Diff_Check_WT
            SaveSetting_Local("Active_Check_Avg_Tare_Tolerance", chkActive_Check_Avg_Tare_Tolerance.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Check_Avg_Tare_Tolerance))
            ' Val again: "2.5" gives 2.5 and "abc" gives 0. The same Val result is copied into
            ' iTare_Tolerance_Diff_Check_WT two lines below.
            SaveSetting_Local("Tare_Tolerance_Diff_Check_WT", Val(txtTare_Tolerance_Diff_Check_WT.Text), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtTare_Tolerance_Diff_Check_WT))
            ' CBool(CInt(CheckState)) gives False only for Unchecked (0). Checked (1) and
            ' Indeterminate (2) both give True.
            blnActive_Check_Avg_Tare_Tolerance = CBool(CInt(chkActive_Check_Avg_Tare_Tolerance.CheckState))
            ' Val is applied a second time to the same text, so the value in memory equals the
            ' value just saved.
            iTare_Tolerance_Diff_Check_WT = Val(txtTare_Tolerance_Diff_Check_WT.Text)
            'SlipEntryDateVisible
            SaveSetting_Local("SlipEntryDateVisible", chkSlipEntryDateVisible.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkSlipEntryDateVisible))
            ' The reports visibility flag is saved apart from the slip entry flag above, so each
            ' can be set on its own.
            SaveSetting_Local("SlipEntryDateVisibleInReports", chkSlipEntryDateVisibleInReports.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkSlipEntryDateVisibleInReports))

            'GrossWeightIsVisibleInSlipRegisterReports
            SaveSetting_Local("GrossWeightIsVisibleInSlipRegisterReports", ChkGrossWeightIsVisibleInSlipRegisterReports.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(ChkGrossWeightIsVisibleInSlipRegisterReports))

            'ChkApplyUserRightAddEditDelete
            SaveSetting_Local(ChkApplyUserRightAddEditDelete.Name, ChkApplyUserRightAddEditDelete.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(ChkApplyUserRightAddEditDelete))

            'chkSlipEntryDateEditable
            SaveSetting_Local(chkSlipEntryDateEditable.Name, chkSlipEntryDateEditable.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkSlipEntryDateEditable))

            'chkAskForSlipPrinting
            SaveSetting_Local(chkAskForSlipPrinting.Name, chkAskForSlipPrinting.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkAskForSlipPrinting))

            'chkIsManualEntryRequire
            SaveSetting_Local(chkIsManualEntryRequire.Name, chkIsManualEntryRequire.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkIsManualEntryRequire))

            ' Set_Display_Color_On_SlipEntry,cmbBg_Color
            SaveSetting_Local("Set_Display_Color_On_SlipEntry", chk_Set_Display_Color_On_SlipEntry.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Set_Display_Color_On_SlipEntry))
            ' The background colour key stores the combo's text, not its index, so the saved value
            ' depends on the wording of the item. Like the keys built from a control's .Name just
            ' above, this key keeps the control's prefix.
            SaveSetting_Local("cmbBg_Color", cmbBg_Color.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(cmbBg_Color))

            ' Set_Arial_Font_on_Display,Multi_Weigh_Feature_Require
            SaveSetting_Local("Set_Arial_Font_on_Display", chk_Set_Arial_Font_on_Display.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Set_Arial_Font_on_Display))
            ' The multi-weigh option is saved here with no in-memory refresh in this method.
            SaveSetting_Local("Multi_Weigh_Feature_Require", chkMulti_Weigh_Feature_Require.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkMulti_Weigh_Feature_Require))

            'Display_Stable_Reading,Display_Stable_Reading_Cycle
            SaveSetting_Local("Display_Stable_Reading", ChkDisplay_Stable_Reading.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(ChkDisplay_Stable_Reading))
            ' The stable-reading cycle is saved as raw text. iDisplay_Stable_Reading_Cycle is set
            ' later from Val of the same box, so "5 cycles" is stored as typed and held in memory
            ' as 5.
            SaveSetting_Local("Display_Stable_Reading_Cycle", txtDisplay_Stable_Reading_Cycle.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtDisplay_Stable_Reading_Cycle))

            ' Connect_Comport_Automatic_With_Form_Opening
            SaveSetting_Local("Connect_Comport_Automatic_With_Form_Opening", chkConnect_Comport_Automatic_With_Form_Opening.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkConnect_Comport_Automatic_With_Form_Opening))

            ' Open_Slip_Entry_Form_After_User_Login
            SaveSetting_Local("Open_Slip_Entry_Form_After_User_Login", chk_Open_Slip_Entry_Form_After_User_Login.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Open_Slip_Entry_Form_After_User_Login))

            'Enable_Manual_Tare_Entry,Default_Gross_Weight_Select_Firat_Time
            SaveSetting_Local("Enable_Manual_Tare_Entry", chk_Enable_Manual_Tare_Entry.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Enable_Manual_Tare_Entry))
            ' This option is also copied into bln_Default_Gross_Weight_Select_Firat_Time near the
            ' end, by assigning CheckState directly.
            SaveSetting_Local("Default_Gross_Weight_Select_Firat_Time", chk_Default_Gross_Weight_Select_Firat_Time.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Default_Gross_Weight_Select_Firat_Time))

            ' chk_Enable_Manual_Gross_Entry
            SaveSetting_Local("Enable_Manual_Gross_Entry", chk_Enable_Manual_Gross_Entry.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Enable_Manual_Gross_Entry))

            'Active_Focus_Require_On_Gross_Tare_Option
            SaveSetting_Local("Active_Focus_Require_On_Gross_Tare_Option", chkActive_Focus_Require_On_Gross_Tare_Option.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Focus_Require_On_Gross_Tare_Option))
            'Slip_No_Hide,Last_slip_No_Hide
            SaveSetting_Local("Slip_No_Hide", chk_Slip_No_Hide.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Slip_No_Hide))
            ' The two hide options are saved independently. The first does not imply the second.
            SaveSetting_Local("Last_slip_No_Hide", chk_Last_slip_No_Hide.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Last_slip_No_Hide))


            'chk_Gross_Tare_Disable
            SaveSetting_Local("Gross_Tare_Disable", chk_Gross_Tare_Disable.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Gross_Tare_Disable))
            ' The second-entry disable option is saved without any refresh of a shared variable
            ' here.
            SaveSetting_Local("All_Field_Disable_In_second_Entry", chk_All_Field_Disable_In_second_Entry.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_All_Field_Disable_In_second_Entry))

            'Slip_No_Disable
            SaveSetting_Local("Slip_No_Disable", chk_Slip_No_Disable.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Slip_No_Disable))

            'Disable_Net_Weight_Negative_Indication
            SaveSetting_Local("Disable_Net_Weight_Negative_Indication", chk_Disable_Net_Weight_Negative_Indication.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Disable_Net_Weight_Negative_Indication))

            'Disable_Payment_Mode
            SaveSetting_Local("Disable_Payment_Mode", chk_Disable_Payment_Mode.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Disable_Payment_Mode))

            'Active_Single_Entry_Button_for_Direct_Capture_Tare_From_Master,Use_Single_Entry
            SaveSetting_Local("Active_Single_Entry_Button_for_Direct_Capture_Tare_From_Master", chkActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master))
            ' Use_Single_Entry also sets bln_Use_Single_Entry_System near the end, assigned
            ' straight from CheckState, so Indeterminate counts as on.
            SaveSetting_Local("Use_Single_Entry", chk_Use_Single_Entry.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Use_Single_Entry))

            'Allow_Save_Zero_Weight,Select_Tare_Weight_Automatic,Active_Auto_Weight_Capture_In_Ticket_Saving_Time,Select_Price_From_Product_Master
            SaveSetting_Local("Allow_Save_Zero_Weight", chk_Allow_Save_Zero_Weight.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Allow_Save_Zero_Weight))
            ' Automatic tare selection is refreshed later into bln_Select_Tare_Weight_Automatic
            ' from the same checkbox.
            SaveSetting_Local("Select_Tare_Weight_Automatic", chk_Select_Tare_Weight_Automatic.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Select_Tare_Weight_Automatic))
            ' Auto weight capture at save time is mirrored into
            ' bln_Active_Auto_Weight_Capture_In_Ticket_Saving_Time near the end.
            SaveSetting_Local("Active_Auto_Weight_Capture_In_Ticket_Saving_Time", chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time))
            ' This checkbox also feeds bln_Select_Tare_Weight_From_Product_Master in the refresh
            ' block.
            SaveSetting_Local("Select_Tare_Weight_From_Product_Master", chk_Select_Tare_Weight_From_Product_Master.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Select_Tare_Weight_From_Product_Master))
            ' The tare date option feeds bln_Select_Tare_Date_Automatic_From_Vehicle_Master near
            ' the end.
            SaveSetting_Local("Select_Tare_Date_Automatic_From_Vehicle_Master", chk_Select_Tare_Date_Automatic_From_Vehicle_Master.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Select_Tare_Date_Automatic_From_Vehicle_Master))
            ' The 24-hour reset pair is saved as a flag plus raw text. No shared variable for
            ' either is updated in this method.
            SaveSetting_Local("Active_Reset_Vehicle_Tare_Weight_Every_24_Hours", chkActive_Reset_Vehicle_Tare_Weight_Every_24_Hours.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Reset_Vehicle_Tare_Weight_Every_24_Hours))
            SaveSetting_Local("Reset_Vehicle_Tare_Weight_Every_24_Hours", txtReset_Vehicle_Tare_Weight_Every_24_Hours.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtReset_Vehicle_Tare_Weight_Every_24_Hours))
            ' The price-from-master option is saved only, with no refresh here.
            SaveSetting_Local("Select_Price_From_Product_Master", chkSelect_Price_From_Product_Master.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkSelect_Price_From_Product_Master))


            'Active_Check_Vehicle_Tare_Tolerance,Active_Disable_Geoss_Tare_Selection_Option
            SaveSetting_Local("Active_Check_Vehicle_Tare_Tolerance", chkActive_Check_Vehicle_Tare_Tolerance.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Check_Vehicle_Tare_Tolerance))
            ' The first-weight option keeps the Geoss spelling in both its key and its control
            ' name, while the second-weight option on the next line uses Gross. Each is copied
            ' into its own shared variable near the end.
            SaveSetting_Local("Active_Disable_Geoss_Tare_Selection_Option", chk_Active_Disable_Geoss_Tare_Selection_Option.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Active_Disable_Geoss_Tare_Selection_Option))
            SaveSetting_Local("Active_Disable_Gross_Tare_Selection_Option_Second_Wt", chkActive_Disable_Gross_Tare_Selection_Option_Second_Wt.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Disable_Gross_Tare_Selection_Option_Second_Wt))


            ' Set_New_Pass_For_Edit_Delete_Option
            SaveSetting_Local("Set_New_Pass_For_Edit_Delete_Option", chk_Set_New_Pass_For_Edit_Delete_Option.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Set_New_Pass_For_Edit_Delete_Option))
            ' The three passwords are written only while this option box is checked. When it is
            ' unchecked, this call leaves those keys alone, so passwords saved earlier remain. The
            ' same condition, through bln_Set_New_Pass_For_Edit_Delete_Option, guards the update
            ' of sPassword_For_Edit_Delete near the end.
            If chk_Set_New_Pass_For_Edit_Delete_Option.Checked Then
                ' Print, edit and delete are written in this order, which matches slots 0, 1 and 2
                ' of sPassword_For_Edit_Delete filled later.
                SaveSetting_Local("Password_For_Print", txtPassword_For_Print.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtPassword_For_Print))
                SaveSetting_Local("Password_For_Edit", txtPassword_For_Edit.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtPassword_For_Edit))
                SaveSetting_Local("Password_For_Delete", txtPassword_For_Delete.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtPassword_For_Delete))
            End If
            'New_Password_For_Manual_Weight_Entry,Set_New_Password_For_Manual_Weight_Entry
            SaveSetting_Local("New_Password_For_Manual_Weight_Entry", txtNew_Password_For_Manual_Weight_Entry.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtNew_Password_For_Manual_Weight_Entry))
            ' The manual-weight password on the line above is saved every time, whether or not
            ' this enabling box is checked. A blank password box therefore stores an empty
            ' password.
            SaveSetting_Local("Set_New_Password_For_Manual_Weight_Entry", chkSet_New_Password_For_Manual_Weight_Entry.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkSet_New_Password_For_Manual_Weight_Entry))

            'chkDisable_Right_For_All_User,chk_Disable_Slip_Delete_Right
            SaveSetting_Local("Disable_Right_For_All_User", chkDisable_Right_For_All_User.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkDisable_Right_For_All_User))
            ' The delete, edit and reprint right flags are saved only. None of them updates a
            ' shared variable here.
            SaveSetting_Local("Disable_Slip_Delete_Right", chk_Disable_Slip_Delete_Right.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Disable_Slip_Delete_Right))
            SaveSetting_Local("Disable_Slip_edit_Right", chk_Disable_Slip_edit_Right.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Disable_Slip_edit_Right))
            SaveSetting_Local("Disable_Slip_RePrint", chk_Disable_Slip_RePrint.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Disable_Slip_RePrint))
            ' Disable_Password_Protection also sets bln_Disable_Password_Protection near the end,
            ' by direct assignment from CheckState.
            SaveSetting_Local("Disable_Password_Protection", chk_Disable_Password_Protection.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Disable_Password_Protection))


            'Active_Ticket_Navigation_In_Slip_Entry,Active_Malty_Filter_In_Reports
            SaveSetting_Local("Active_Ticket_Navigation_In_Slip_Entry", chkActive_Ticket_Navigation_In_Slip_Entry.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Ticket_Navigation_In_Slip_Entry))
            ' The multi-filter option is saved with no in-memory refresh in this method.
            SaveSetting_Local("Active_Malty_Filter_In_Reports", chkActive_Malty_Filter_In_Reports.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Malty_Filter_In_Reports))

            'Active_Delete_Weighment_Entry_Permanently
            SaveSetting_Local("Active_Delete_Weighment_Entry_Permanently", chkActive_Delete_Weighment_Entry_Permanently.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Delete_Weighment_Entry_Permanently))
            'Active_Auto_Delete_Ticket_on_First_Weight,Active_Report_Filter_Fill_From_Slip_Entry,Active_New_Weighment_Start_After_Weight_Zero
            SaveSetting_Local("Active_Auto_Delete_Ticket_on_First_Weight", chkActive_Auto_Delete_Ticket_on_First_Weight.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Auto_Delete_Ticket_on_First_Weight))
            ' The report filter option is saved only. The two options around it are both refreshed
            ' near the end.
            SaveSetting_Local("Active_Report_Filter_Fill_From_Slip_Entry", chkActive_Report_Filter_Fill_From_Slip_Entry.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Report_Filter_Fill_From_Slip_Entry))
            ' Copied into blnActive_New_Weighment_Start_After_Weight_Zero in the refresh block.
            SaveSetting_Local("Active_New_Weighment_Start_After_Weight_Zero", chkActive_New_Weighment_Start_After_Weight_Zero.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_New_Weighment_Start_After_Weight_Zero))

            ' Active_Check_Vehicle_Previous_Weighment_Completed
            SaveSetting_Local("Active_Check_Vehicle_Previous_Weighment_Completed", chkActive_Check_Vehicle_Previous_Weighment_Completed.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Check_Vehicle_Previous_Weighment_Completed))

            '*******************************    End  New Parameter on PC Setting Screen **************************
            'New Parameter for D2000 Project PC Setting

            'Active_Bardan_Weight_Deduction_Facility
            SaveSetting_Local("Active_Bardan_Weight_Deduction_Facility", chkActive_Bardan_Weight_Deduction_Facility.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Bardan_Weight_Deduction_Facility))

            'Active_Bardan_Qty_Per_Bardan_Wt
            SaveSetting_Local("Active_Bardan_Qty_Per_Bardan_Wt", chkActive_Bardan_Qty_Per_Bardan_Wt.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Bardan_Qty_Per_Bardan_Wt))

            '********* Active_Tea_Leaf_Deduction_Rain_Red_Long 
            SaveSetting_Local("Active_Tea_Leaf_Deduction_Rain_Red_Long", chkActive_Tea_Leaf_Deduction_Rain_Red_Long.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Tea_Leaf_Deduction_Rain_Red_Long))

            'Active_Add_Other_Charges_In_Amount
            SaveSetting_Local("Active_Add_Other_Charges_In_Amount", chkActive_Add_Other_Charges_In_Amount.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Add_Other_Charges_In_Amount))

            'Active_Carton_Weight_Deduction_Facility
            SaveSetting_Local("Active_Carton_Weight_Deduction_Facility", chkActive_Carton_Weight_Deduction_Facility.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Carton_Weight_Deduction_Facility))

            'Active_Per_For_Bardan_Weight_Deduction_Facility
            SaveSetting_Local("Active_Per_For_Bardan_Weight_Deduction_Facility", chkActive_Per_For_Bardan_Weight_Deduction_Facility.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Per_For_Bardan_Weight_Deduction_Facility))

            'Ded_Wt_Format
            SaveSetting_Local("Ded_Wt_Format", txtDed_Wt_Format.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtDed_Wt_Format))

            'Ded_Default_Per
            SaveSetting_Local("Ded_Default_Per", txtDed_Default_Per.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtDed_Default_Per))

            'Active_Round_Deduction
            SaveSetting_Local("Active_Round_Deduction", chkActive_Round_Deduction.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Round_Deduction))

            'Round_Deduction_Weight
            SaveSetting_Local("Round_Deduction_Weight", cmbRound_Deduction_Weight.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(cmbRound_Deduction_Weight))


            'Active_Price_And_Amount_Facility
            SaveSetting_Local("Active_Price_And_Amount_Facility", chkActive_Price_And_Amount_Facility.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Price_And_Amount_Facility))

            'Active_LxBxH_SFT_Calculation
            SaveSetting_Local("Active_LxBxH_SFT_Calculation", chkActive_LxBxH_SFT_Calculation.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_LxBxH_SFT_Calculation))

            'Active_No_Of_Bag_And_Average_Weight_Facility
            SaveSetting_Local("Active_No_Of_Bag_And_Average_Weight_Facility", chkActive_No_Of_Bag_And_Average_Weight_Facility.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_No_Of_Bag_And_Average_Weight_Facility))

            'Active_Hide_Weight_Display_on_Slip_Entry
            SaveSetting_Local("Active_Hide_Weight_Display_on_Slip_Entry", chkActive_Hide_Weight_Display_on_Slip_Entry.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Hide_Weight_Display_on_Slip_Entry))

            'Active_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges
            SaveSetting_Local("Active_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges", chkActive_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges))

            'Disable_Charge_Field
            SaveSetting_Local("Disable_Charge_Field", chkDisable_Charge_Field.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkDisable_Charge_Field))

            'Active_Generate_Ticket_Referance_No,Referance_Ticket_No_Perfix,Referance_Ticket_No_Padding_Digit,Referance_Ticket_No_Generate_On
            SaveSetting_Local("Active_Generate_Ticket_Referance_No", chkActive_Generate_Ticket_Referance_No.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Generate_Ticket_Referance_No))
            ' The prefix and padding digits are stored as raw text, with no check that the padding
            ' is numeric. "abc" is stored as typed.
            SaveSetting_Local("Referance_Ticket_No_Perfix", txtReferance_Ticket_No_Perfix.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtReferance_Ticket_No_Perfix))
            SaveSetting_Local("Referance_Ticket_No_Padding_Digit", txtReferance_Ticket_No_Padding_Digit.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtReferance_Ticket_No_Padding_Digit))
            ' The generate-on choice is stored as SelectedIndex converted with CStr, so the first
            ' item is "0" and no selection is "-1". The stored value therefore depends on the
            ' order of the combo items.
            SaveSetting_Local("Referance_Ticket_No_Generate_On", CStr(cmbReferance_Ticket_No_Generate_On.SelectedIndex), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(cmbReferance_Ticket_No_Generate_On))

            'Active_Calculate_Pieces_From_Weight
            SaveSetting_Local("Active_Calculate_Pieces_From_Weight", chkActive_Calculate_Pieces_From_Weight.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Calculate_Pieces_From_Weight))

            'Active_Calculate_NET_Weight_Before_Save_And_Display
            SaveSetting_Local("Active_Calculate_NET_Weight_Before_Save_And_Display", chkActive_Calculate_NET_Weight_Before_Save_And_Display.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Calculate_NET_Weight_Before_Save_And_Display))

            'Active_Charges_Pick_From_Field01
            SaveSetting_Local("Active_Charges_Pick_From_Field01", chkActive_Charges_Pick_From_Field01.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Charges_Pick_From_Field01))

            'Active_Make_Net_Weight_Always_Positive
            SaveSetting_Local("Active_Make_Net_Weight_Always_Positive", chkActive_Make_Net_Weight_Always_Positive.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Make_Net_Weight_Always_Positive))

            'Active_Auto_Save_Current_Date_And_Time_In_Slip_Entry
            SaveSetting_Local("Active_Auto_Save_Current_Date_And_Time_In_Slip_Entry", chkActive_Auto_Save_Current_Date_And_Time_In_Slip_Entry.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Auto_Save_Current_Date_And_Time_In_Slip_Entry))

            'Active_Supp_Wt_Deduction_Facility,Supp_Wt_Deduction_From
            SaveSetting_Local("Active_Supp_Wt_Deduction_Facility", chkActive_Supp_Wt_Deduction_Facility.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Supp_Wt_Deduction_Facility))
            ' Supp_Wt_Deduction_From receives the raw SelectedIndex integer, without the CStr used
            ' for some other combos. The same index is copied into iSupplier_Wt_Deduction_From two
            ' lines down.
            SaveSetting_Local("Supp_Wt_Deduction_From", cmbSupp_Wt_Deduction_From.SelectedIndex, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(cmbSupp_Wt_Deduction_From))
            ' The supplier deduction pair is refreshed beside its save. The flag uses the <> 0
            ' test, so Indeterminate counts as on.
            blnActive_Supplier_Wt_Facility = chkActive_Supp_Wt_Deduction_Facility.CheckState() <> 0
            ' No selection gives -1 here as well as in the stored value.
            iSupplier_Wt_Deduction_From = cmbSupp_Wt_Deduction_From.SelectedIndex

            ' End New Parameter New Screen *******************************************************************
            'Printing Setting
            'Printing_Type,Paper_Size,Custome_Paper_Size,Printer_Name_FirstWt,Printer_Name_SecondWt,Feed_Blank_Line,Restrict_Copy
            SaveSetting_Local("Printing_Type", cmbPrinting_Type.SelectedIndex, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(cmbPrinting_Type))
            ' Paper_Size stores the combo's text, while Printing_Type just above stores its index,
            ' so the two keys hold different kinds of value.
            SaveSetting_Local("Paper_Size", cmbPaperSize.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(cmbPaperSize))
            SaveSetting_Local("Custome_Paper_Size", txtCustome_Paper_Size.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtCustome_Paper_Size))
            ' Printer names are stored as the displayed text. If a printer is later renamed, the
            ' stored string no longer equals its name.
            SaveSetting_Local("Printer_Name_FirstWt", cmbPrinter_Name_FirstWt.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(cmbPrinter_Name_FirstWt))
            SaveSetting_Local("Printer_Name_SecondWt", cmbPrinter_Name_SecondWt.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(cmbPrinter_Name_SecondWt))

            ' Feed_Blank_Line is saved as text. iFeedBlank_Line is set from Val of the same box
            ' later, so "3 lines" is stored as typed and held in memory as 3.
            SaveSetting_Local("Feed_Blank_Line", txtFeed_Blank_Line.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtFeed_Blank_Line))
            SaveSetting_Local("Restrict_Copy", chkRestrict_Copy.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkRestrict_Copy))

            'Print_Report_Name,Ticket_Print_Not_Require,Ticket_First_Print_Not_Require,Print_User_Name
            SaveSetting_Local("Print_Report_Name", cmbPrint_Report_Name.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(cmbPrint_Report_Name))
            ' Both print-not-required flags are refreshed near the end with CBool(CInt(...)).
            SaveSetting_Local("Ticket_Print_Not_Require", chkTicket_Print_Not_Require.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkTicket_Print_Not_Require))
            SaveSetting_Local("Ticket_First_Print_Not_Require", chkTicket_First_Print_Not_Require.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkTicket_First_Print_Not_Require))
            ' Print_User_Name also sets bln_Print_User_Name in the refresh block.
            SaveSetting_Local("Print_User_Name", chk_Print_User_Name.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Print_User_Name))

            'Print_Duplicate_Lable_On_Re_Printing,Lable_On_Duplicate_Print,Ask_To_User_For_Print_Another_Copy
            SaveSetting_Local("Print_Duplicate_Lable_On_Re_Printing", chk_Print_Duplicate_Lable_On_Re_Printing.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Print_Duplicate_Lable_On_Re_Printing))
            ' The duplicate label text is saved, but no shared variable for it is updated here.
            ' Only the on/off flag above is copied, into bln_Print_Duplicate_Lable_On_Re_Printing.
            SaveSetting_Local("Lable_On_Duplicate_Print", txtLable_On_Duplicate_Print.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtLable_On_Duplicate_Print))

            SaveSetting_Local("Ask_To_User_For_Print_Another_Copy", chkAsk_To_User_For_Print_Another_Copy.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkAsk_To_User_For_Print_Another_Copy))
            ' The 1st/2nd weight copy prompt flag is refreshed later into
            ' blnAsk_To_User_For_Print_1st_2nd_Wt_Copy.
            SaveSetting_Local("Ask_To_User_For_Print_1st_2nd_Wt_Copy", chkAsk_To_User_For_Print_1st_2nd_Wt_Copy.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkAsk_To_User_For_Print_1st_2nd_Wt_Copy))

            ' Copy counts are saved as text and later turned into integers with CInt(Val(...)).
            ' "2" gives 2, a blank box gives 0, "2.5" gives 2 by banker's rounding, and a value
            ' beyond Integer range throws, which the Catch logs.
            SaveSetting_Local("First_Wt_Print_No_Of_Copy", txtFirst_Wt_Print_No_Of_Copy.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtFirst_Wt_Print_No_Of_Copy))
            SaveSetting_Local("Second_Wt_Print_No_Of_Copy", txtSecond_Wt_Print_No_Of_Copy.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtSecond_Wt_Print_No_Of_Copy))
            ' The prompt for the number of copies is saved beside the fixed counts above, and both
            ' are kept.
            SaveSetting_Local("Ask_To_User_For_Enter_No_Of_Print_Copy", chkAsk_To_User_For_Enter_No_Of_Print_Copy.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkAsk_To_User_For_Enter_No_Of_Print_Copy))

            'Active_Second_Weight_Print_in_Same_Paper_Dordarel
            SaveSetting_Local("Active_Second_Weight_Print_in_Same_Paper_Dordarel", chkActive_Second_Weight_Print_in_Same_Paper_Dordarel.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Second_Weight_Print_in_Same_Paper_Dordarel))
            ' The trailing note says True only if checked, but the <> 0 test also gives True for
            ' Indeterminate.
            blnActive_Second_Weight_Print_in_Same_Paper_Dordarel = chkActive_Second_Weight_Print_in_Same_Paper_Dordarel.CheckState() <> 0 'True only if checked

            'Export Report Name
            SaveSetting_Local("Export_Report_Name", cmbExport_Report_Name.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(cmbExport_Report_Name))
            ' sExport_Report_Name takes the combo text first, because the export printing type on
            ' the next line is derived from it.
            sExport_Report_Name = cmbExport_Report_Name.Text
            ' The part after the first dot becomes sExport_Printing_Type: "Slip.pdf" gives "pdf"
            ' and "A.B.C" gives "B". A non-empty name with no dot makes index 1 fall outside the
            ' array, which throws and jumps to the Catch, so nothing after this line runs. An
            ' empty name leaves sExport_Printing_Type at its previous value.
            If sExport_Report_Name <> "" Then sExport_Printing_Type = sExport_Report_Name.Split(New Char() {"."c})(1).ToString

            'Select_Automatically_Default_Printer_Paper_Size
            SaveSetting_Local("Select_Automatically_Default_Printer_Paper_Size", chk_Select_Automatically_Default_Printer_Paper_Size.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Select_Automatically_Default_Printer_Paper_Size))


            'Active_Disable_to_Save_MAC_ID
            SaveSetting_Local("Active_Disable_to_Save_MAC_ID", chkActive_Disable_to_Save_MAC_ID.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Disable_to_Save_MAC_ID))
            ' blnActive_Disable_to_Save_MAC_ID is refreshed right after its save, with the same <>
            ' 0 test.
            blnActive_Disable_to_Save_MAC_ID = chkActive_Disable_to_Save_MAC_ID.CheckState() <> 0

            '************************************* DOS PRINT TAB *********************************
            'chk_Use_Generic_Printer,chk_Dos_Print_Comp_Name,chk_Dos_Print_Address1,chk_Dos_Print_Address2,chk_Dos_Print_end_Line
            SaveSetting_Local("Use_Generic_Printer", chk_Use_Generic_Printer.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Use_Generic_Printer))
            ' The DOS print content flags from here to the footer and weight options are saved
            ' only. None of them updates a shared variable in this method.
            SaveSetting_Local("Dos_Print_Comp_Name", chk_Dos_Print_Comp_Name.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Dos_Print_Comp_Name))
            SaveSetting_Local("Dos_Print_Address1", chk_Dos_Print_Address1.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Dos_Print_Address1))
            SaveSetting_Local("Dos_Print_Address2", chk_Dos_Print_Address2.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Dos_Print_Address2))
            SaveSetting_Local("Dos_Print_end_Line", chk_Dos_Print_end_Line.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Dos_Print_end_Line))

            'chk_Dos_Print_Footer,chk_Dos_Print_Gross_Date,chk_Dos_Print_Tare_Date,chk_Dos_Print_Op_sign
            SaveSetting_Local("Dos_Print_Footer", chk_Dos_Print_Footer.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Dos_Print_Footer))
            SaveSetting_Local("Dos_Print_Gross_Date", chk_Dos_Print_Gross_Date.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Dos_Print_Gross_Date))
            SaveSetting_Local("Dos_Print_Tare_Date", chk_Dos_Print_Tare_Date.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Dos_Print_Tare_Date))
            SaveSetting_Local("Dos_Print_Op_sign", chk_Dos_Print_Op_sign.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Dos_Print_Op_sign))

            'chk_Dos_Print_Wt_Seprate_line,chk_Dos_Print_Gross_Wt,chk_Dos_Print_Tare_Wt,chk_Dos_Print_Net_Wt
            SaveSetting_Local("Dos_Print_Wt_Seprate_line", chk_Dos_Print_Wt_Seprate_line.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Dos_Print_Wt_Seprate_line))
            ' The gross, tare and net flags are stored separately, so any combination of them can
            ' be kept.
            SaveSetting_Local("Dos_Print_Gross_Wt", chk_Dos_Print_Gross_Wt.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Dos_Print_Gross_Wt))
            SaveSetting_Local("Dos_Print_Tare_Wt", chk_Dos_Print_Tare_Wt.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Dos_Print_Tare_Wt))
            SaveSetting_Local("Dos_Print_Net_Wt", chk_Dos_Print_Net_Wt.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Dos_Print_Net_Wt))

            'chk_Dos_Print_Date,chk_Dos_Print_Time,chk_Dos_Print_User,chk_Dos_Print_Charge
            SaveSetting_Local("Dos_Print_Date", chk_Dos_Print_Date.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Dos_Print_Date))
            ' The date, time, user and charge flags follow the same pattern: CheckState handed
            ' over, no refresh here.
            SaveSetting_Local("Dos_Print_Time", chk_Dos_Print_Time.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Dos_Print_Time))
            SaveSetting_Local("Dos_Print_User", chk_Dos_Print_User.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Dos_Print_User))
            SaveSetting_Local("Dos_Print_Charge", chk_Dos_Print_Charge.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Dos_Print_Charge))

            'txt_Dos_Bottom_space,txt_Dos_Column_Header_Width,txt_Dos_Column_Value_width,txt_Dos_Footer_Text
            SaveSetting_Local("Dos_Bottom_space", txt_Dos_Bottom_space.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txt_Dos_Bottom_space))
            ' Widths and spaces are stored as raw text. Nothing here checks that they are numeric.
            SaveSetting_Local("Dos_Column_Header_Width", txt_Dos_Column_Header_Width.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txt_Dos_Column_Header_Width))
            SaveSetting_Local("Dos_Column_Value_width", txt_Dos_Column_Value_width.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txt_Dos_Column_Value_width))
            SaveSetting_Local("Dos_Footer_Text", txt_Dos_Footer_Text.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txt_Dos_Footer_Text))

            'txt_Dos_Left_Space,txt_Dos_Mid_Space,txt_Dos_Right_space,txt_Dos_Total_Width,txt_Dos_Weight_Char,cmb_Dos_Slip_Column,txtDos_Slip_No_Caption,txt_Dos_Net_Wt_Caption,chk_Print_Continue

            SaveSetting_Local("Dos_Left_Space", txt_Dos_Left_Space.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txt_Dos_Left_Space))
            SaveSetting_Local("Dos_Mid_Space", txt_Dos_Mid_Space.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txt_Dos_Mid_Space))
            SaveSetting_Local("Dos_Right_space", txt_Dos_Right_space.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txt_Dos_Right_space))
            ' Dos_Total_Width is saved apart from the left, mid and right spaces, and no check
            ' here compares it with their sum.
            SaveSetting_Local("Dos_Total_Width", txt_Dos_Total_Width.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txt_Dos_Total_Width))
            SaveSetting_Local("Dos_Weight_Char", txt_Dos_Weight_Char.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txt_Dos_Weight_Char))

            ' CStr on Text leaves it unchanged, because Text is already a String. Dos_Slip_Column
            ' stores the combo's visible text, while View_Too_Menu earlier took its index.
            SaveSetting_Local("Dos_Slip_Column", CStr(cmb_Dos_Slip_Column.Text), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(cmb_Dos_Slip_Column))
            SaveSetting_Local("Dos_Slip_No_Caption", txtDos_Slip_No_Caption.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtDos_Slip_No_Caption))
            SaveSetting_Local("Dos_Net_Wt_Caption", txt_Dos_Net_Wt_Caption.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txt_Dos_Net_Wt_Caption))
            ' Print_Continue and the four print-content flags after it are saved without any
            ' refresh of a shared variable.
            SaveSetting_Local("Print_Continue", chk_Print_Continue.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Print_Continue))
            SaveSetting_Local("Dos_Print_Price", chk_Dos_Print_Price.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Dos_Print_Price))
            SaveSetting_Local("Dos_Print_Amount", chk_Dos_Print_Amount.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Dos_Print_Amount))
            SaveSetting_Local("Dos_Print_Deduction", chk_Dos_Print_Deduction.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Dos_Print_Deduction))
            SaveSetting_Local("Dos_Print_Final_Wt", chk_Dos_Print_Final_Wt.CheckState(), Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Dos_Print_Final_Wt))

            ' Master Entry
            SaveSetting_Local("Active_Auto_Master_Entry_On_Ticket_Saving_Time", chkActive_Auto_Master_Entry_On_Ticket_Saving_Time.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Auto_Master_Entry_On_Ticket_Saving_Time))
            ' The per-master auto-save flags for customer, supplier, item, vehicle and the three
            ' fields are each saved apart from the overall switch above. Each keeps its own stored
            ' value even when that switch is off.
            SaveSetting_Local("Active_For_Customer_Auto_Save_In_Master", chkActive_For_Customer_Auto_Save_In_Master.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_For_Customer_Auto_Save_In_Master))
            SaveSetting_Local("Active_For_Supplier_Auto_Save_In_Master", chkActive_For_Supplier_Auto_Save_In_Master.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_For_Supplier_Auto_Save_In_Master))
            SaveSetting_Local("Active_For_Item_Auto_Save_In_Master", chkActive_For_Item_Auto_Save_In_Master.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_For_Item_Auto_Save_In_Master))
            SaveSetting_Local("Active_For_Vehicle_Auto_Save_In_Master", chkActive_For_Vehicle_Auto_Save_In_Master.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_For_Vehicle_Auto_Save_In_Master))
            SaveSetting_Local("Active_For_Field01_Auto_Save_In_Master", chkActive_For_Field01_Auto_Save_In_Master.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_For_Field01_Auto_Save_In_Master))
            SaveSetting_Local("Active_For_Field02_Auto_Save_In_Master", chkActive_For_Field02_Auto_Save_In_Master.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_For_Field02_Auto_Save_In_Master))
            SaveSetting_Local("Active_For_Field03_Auto_Save_In_Master", chkActive_For_Field03_Auto_Save_In_Master.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_For_Field03_Auto_Save_In_Master))


            'Active_Anti_Theft_Facility,Anti_Theft_Weight_Limit
            SaveSetting_Local("Active_Anti_Theft_Facility", chkActive_Anti_Theft_Facility.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Anti_Theft_Facility))
            ' The limit is saved as text here. iAnti_Theft_Weight_Limit later uses
            ' CShort(Val(...)), so a limit above 32767 throws OverflowException at that point even
            ' though this save has already succeeded.
            SaveSetting_Local("Anti_Theft_Weight_Limit", txtAnti_Theft_Weight_Limit.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(txtAnti_Theft_Weight_Limit))

            'Active_Time_Filter
            SaveSetting_Local("Active_Time_Filter", chkActive_Time_Filter.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chkActive_Time_Filter))


            '*****************************  End DOS PRINT TAB *********************************
            If ToolTip2.GetToolTip(chkActive_Default_Blank_User_Name_in_Login_Screen) = "1" Or blnSave_All_Setting Then clsApp.INIWrite("", sSection_Name, "Active_Default_Blank_User_Name_in_Login_Screen", chkActive_Default_Blank_User_Name_in_Login_Screen.CheckState)
            ' These INI keys bypass SaveSetting_Local. They are written to section sSection_Name
            ' only when the control's tooltip text is "1" or blnSave_All_Setting is set, and
            ' otherwise the existing INI value stays. VB's Or evaluates both sides, which only
            ' reads values here.
            If ToolTip2.GetToolTip(txtMain_BG_Image_Path) = "1" Or blnSave_All_Setting Then clsApp.INIWrite("", sSection_Name, "Main_Background_Image_Path", txtMain_BG_Image_Path.Text)
            ' Provide_By goes to the INI exactly as typed, including an empty string. The fallback
            ' text is applied only to the in-memory sProvide_By near the end.
            If ToolTip2.GetToolTip(txtProvide_By) = "1" Or blnSave_All_Setting Then clsApp.INIWrite("", sSection_Name, "Provide_By", txtProvide_By.Text)
            ' The login label option uses the same guard, with its CheckState handed to INIWrite
            ' as the value.
            If ToolTip2.GetToolTip(chkRemove_Lable_From_Login_Screen) = "1" Or blnSave_All_Setting Then clsApp.INIWrite("", sSection_Name, "Remove_Lable_From_Login_Screen", chkRemove_Lable_From_Login_Screen.CheckState)
            'Active_Time_Interval,DtpTimeInterval
            If ToolTip2.GetToolTip(chkActive_Time_Interval) = "1" Or ToolTip2.GetToolTip(DtpTimeInterval) = "1" Or blnSave_All_Setting Then
                ' Marking either control writes both keys and refreshes both shared values, so the
                ' flag and the interval are always saved together in this branch.
                clsApp.INIWrite("", sSection_Name, "Active_Time_Interval", chkActive_Time_Interval.CheckState)
                ' DtpTimeInterval.Value is a DateTime handed straight to INIWrite. How it is
                ' turned into text is left to INIWrite.
                clsApp.INIWrite("", sSection_Name, "DtpTimeInterval", DtpTimeInterval.Value)
                ' CBool(CInt(...)) again, so Indeterminate also enables the interval.
                blnActive_Time_Interval = CBool(CInt(chkActive_Time_Interval.CheckState))
                ' Format with "yyyyMMdd" turns the picker date into eight digits, year then month
                ' then day, and Val reads them as one number. A later day therefore always gives a
                ' larger value, and the values compare as plain integers.
                iTimeInterval = Val((Format(DtpTimeInterval.Value, "yyyyMMdd")))
            End If

            'Font_Size,Font_Name,Apply_Language_On_Label,Apply_Language_On_InputBox
            SaveSetting_Local("Font_Size", cmbFont_Size.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(cmbFont_Size))
            ' Font name and size are stored as combo text, so a free-typed size such as "11.5" is
            ' kept as typed.
            SaveSetting_Local("Font_Name", cmbFont_Name.Text, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(cmbFont_Name))
            SaveSetting_Local("Apply_Language_On_Label", chk_Apply_On_Label.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Apply_On_Label))
            ' The two apply-language flags go through SaveSetting_Local like the other options.
            ' The language index itself is handled in the block below.
            SaveSetting_Local("Apply_Language_On_InputBox", chk_Apply_On_Input_Text.CheckState, Setting_Type.ROAMING_Setting, Me.ToolTip2.GetToolTip(chk_Apply_On_Input_Text))


            ' clsxFacility reads sIni_xFacility. The language can only be changed, and the
            ' application restarted, when that read returns True and Para3 evaluates to 1.
            Dim objxFacility As New clsxFacility
            If objxFacility.iniFileRead(sIni_xFacility) = True Then
                ' Val(Para3) = 1 passes for "1" and "1.0". Blank or non-numeric text gives 0 and
                ' skips the language step entirely.
                If Val(objxFacility.Para3) = 1 Then
                    'Save the language and restart the application.
                    If iLanguage_Type <> cmbLanguage_Type.SelectedIndex Then
                        ' Language_Type is written without the tooltip and blnSave_All_Setting
                        ' guard used by the other INI keys. It is written before the process ends,
                        ' so the new index is already stored when the next instance starts.
                        Call clsApp.INIWrite("", sSection_Name, "Language_Type", cmbLanguage_Type.SelectedIndex)
                        ' RunApplicationEnd is called before both exit paths, so it runs whether
                        ' or not a debugger is attached.
                        Call RunApplicationEnd()
                        ' With a debugger attached the process only exits. Otherwise
                        ' Application.Restart starts a new instance.
                        If System.Diagnostics.Debugger.IsAttached Then
                            Application.Exit()
                            ' We do not Application.Restart during debugging
                        Else
                            ' The End statement after this If terminates the process at once. The
                            ' refresh of shared variables, Set_MDI_Title and the event-log INI
                            ' write below therefore never run when the language changes.
                            Application.Restart()
                        End If
                        End
                    End If
                End If
            End If

            ' From here to Set_MDI_Title the shared variables are refreshed from the controls, so
            ' the running program uses the saved values. These lines run only when no earlier step
            ' threw and the language step did not end the process.
            blnAskForSlipPrint = CBool(CInt(chkAskForSlipPrinting.CheckState)) 'True only if checked
            ' The duplicate-label flag is refreshed from the same checkbox whose state was saved
            ' in the printing section.
            bln_Print_Duplicate_Lable_On_Re_Printing = CBool(CInt(chk_Print_Duplicate_Lable_On_Re_Printing.CheckState))

            ' .Checked is True for both Checked and Indeterminate, the same result as the
            ' CBool(CInt(...)) form on the lines around it.
            blnAsk_To_User_For_Print_Another_Copy = chkAsk_To_User_For_Print_Another_Copy.Checked
            blnAsk_To_User_For_Print_1st_2nd_Wt_Copy = CBool(CInt(chkAsk_To_User_For_Print_1st_2nd_Wt_Copy.CheckState))
            blnAsk_To_User_For_Enter_No_Of_Print_Copy = CBool(CInt(chkAsk_To_User_For_Enter_No_Of_Print_Copy.CheckState))

            ' Copy counts use CInt(Val(...)): a blank box gives 0, "2.5" gives 2, and out-of-range
            ' text throws into the Catch.
            iFirst_Wt_Print_No_Of_Copy = CInt(Val(txtFirst_Wt_Print_No_Of_Copy.Text))
            iSecond_Wt_Print_No_Of_Copy = CInt(Val(txtSecond_Wt_Print_No_Of_Copy.Text))

            ' The note says True only if checked, yet Indeterminate (2) also converts to True.
            bln_Ticket_Print_Not_Require = CBool(CInt(chkTicket_Print_Not_Require.CheckState)) 'True only if checked
            bln_Ticket_First_Print_Not_Require = CBool(CInt(chkTicket_First_Print_Not_Require.CheckState))

            ' The print report name is copied as the combo text that was saved above.
            sPrint_Report_Name = cmbPrint_Report_Name.Text
            bln_Print_User_Name = CBool(CInt(chk_Print_User_Name.CheckState))
            ' The flag is assigned straight from CheckState rather than through CBool. Several
            ' lines below do the same, and 0 maps to False while any other state maps to True.
            bln_Disable_Password_Protection = chk_Disable_Password_Protection.CheckState

            blnActive_Add_Dummy_Zero = CBool(CInt(chkActive_Add_Dummy_Zero.CheckState))
            ' CShort uses banker's rounding, so "2.5" gives 2 and "3.5" gives 4. Anything above
            ' 32767 or below -32768 throws OverflowException, which the Catch logs and which skips
            ' every later refresh.
            iAdd_Dummy_Zero = CShort(Val(txtAdd_Dummy_Zero.Text))

            blnActive_Anti_Theft_Facility = CBool(CInt(chkActive_Anti_Theft_Facility.CheckState))
            ' The same CShort(Val(...)) rule applies to the anti-theft limit, so an over-range
            ' limit stops the refresh here.
            iAnti_Theft_Weight_Limit = CShort(Val(txtAnti_Theft_Weight_Limit.Text))

            blnDisplay_Stable_Reading = CBool(CInt(ChkDisplay_Stable_Reading.CheckState))
            ' iDisplay_Stable_Reading_Cycle takes Val with no range check, so blank text gives 0.
            iDisplay_Stable_Reading_Cycle = Val(txtDisplay_Stable_Reading_Cycle.Text)
            bln_Disable_Print_Slip_Massage = CBool(CInt(chkDisable_Print_Slip_Massage.CheckState))
            bln_Disable_Save_Slip_Massage = CBool(CInt(chkDisable_Save_Slip_Massage.CheckState))

            ' SelectedIndex is already a number and Val keeps it as it is, so no selection gives
            ' -1.
            iPrinting_Type = Val(cmbPrinting_Type.SelectedIndex)
            ' Val reads the leading number of the feed-line text, and a blank box gives 0 lines.
            iFeedBlank_Line = Val(txtFeed_Blank_Line.Text)

            ' Printer names are copied as the displayed text saved above, so memory and the store
            ' hold the same strings.
            sPrinter_Name_FirstWt = cmbPrinter_Name_FirstWt.Text
            sPrinter_Name_SecondWt = cmbPrinter_Name_SecondWt.Text
            ' These flags take CheckState without conversion, as do several of the lines that
            ' follow. Indeterminate counts as on.
            bln_Use_Single_Entry_System = chk_Use_Single_Entry.CheckState
            blnActive_Ticket_Navigation_In_Slip_Entry = chkActive_Ticket_Navigation_In_Slip_Entry.CheckState
            bln_Active_Disable_Geoss_Tare_Selection_Option = chk_Active_Disable_Geoss_Tare_Selection_Option.CheckState
            blnActive_Disable_Gross_Tare_Selection_Option_Second_Wt = chkActive_Disable_Gross_Tare_Selection_Option_Second_Wt.CheckState 'True only if checked
            bln_Active_Auto_Weight_Capture_In_Ticket_Saving_Time = chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time.CheckState

            ' The auto-delete and ticket-complete options are refreshed from the same checkboxes
            ' saved earlier.
            blnActive_Auto_Delete_Ticket_on_First_Weight = chkActive_Auto_Delete_Ticket_on_First_Weight.CheckState
            blnIs_Ticket_Complete = chkIs_Ticket_Complete.CheckState()

            ' .Checked again, so Indeterminate counts as on.
            blnActive_Calculate_Pieces_From_Weight = chkActive_Calculate_Pieces_From_Weight.Checked

            ' The transfer flag is assigned from the checkbox whose state was saved in the export
            ' group.
            blnActive_Transfer_Slip_Record_From_PC_To_Server = chkActive_Transfer_Slip_Record_From_PC_To_Server.CheckState

            ' The always-positive, auto date, zero-weight start and current-time flags take
            ' CheckState directly.
            blnActive_Make_Net_Weight_Always_Positive = chkActive_Make_Net_Weight_Always_Positive.CheckState()
            blnActive_Auto_Save_Current_Date_And_Time_In_Slip_Entry = chkActive_Auto_Save_Current_Date_And_Time_In_Slip_Entry.CheckState
            blnActive_New_Weighment_Start_After_Weight_Zero = chkActive_New_Weighment_Start_After_Weight_Zero.CheckState()
            blnActive_Allow_New_Ticket_Current_Time = chkActive_Allow_New_Ticket_Current_Time.CheckState()

            ' The vehicle-format and RTO-weight restrictions are refreshed from the same
            ' checkboxes saved in the restriction group.
            blnActive_Allow_Only_Vehicle_Number_Format_XX00XX000 = chkActive_Allow_Only_Vehicle_Number_Format_XX00XX000.CheckState()
            blnActive_Ristrict_Vehicle_More_Then_RTO_Weight = chkActive_Ristrict_Vehicle_More_Then_RTO_Weight.CheckState()

            ' CBool(CInt(...)) gives True for Checked and Indeterminate.
            blnSet_New_Password_For_Manual_Weight_Entry = CBool(CInt(chkSet_New_Password_For_Manual_Weight_Entry.CheckState))

            ' The manual-weight password is copied as typed even when the enabling box is
            ' unchecked, matching the save above that always runs.
            sNew_Password_For_Manual_Weight_Entry = txtNew_Password_For_Manual_Weight_Entry.Text
            ' The manual tare, default gross, zero weight and automatic tare flags follow below in
            ' the same way.
            bln_Enable_Manual_Tare_Entry = CBool(CInt(chk_Enable_Manual_Tare_Entry.CheckState))
            bln_Default_Gross_Weight_Select_Firat_Time = chk_Default_Gross_Weight_Select_Firat_Time.CheckState
            bln_Allow_Save_Zero_Weight = chk_Allow_Save_Zero_Weight.CheckState()
            bln_Select_Tare_Weight_Automatic = chk_Select_Tare_Weight_Automatic.CheckState

            ' The tare-source and tolerance flags take CheckState directly.
            bln_Select_Tare_Weight_From_Product_Master = chk_Select_Tare_Weight_From_Product_Master.CheckState()
            bln_Select_Tare_Date_Automatic_From_Vehicle_Master = chk_Select_Tare_Date_Automatic_From_Vehicle_Master.CheckState
            blnActive_Check_Vehicle_Tare_Tolerance = chkActive_Check_Vehicle_Tare_Tolerance.CheckState 'True only if checked
            ' The previous-weighment check is refreshed from the checkbox saved in its own group.
            blnActive_Check_Vehicle_Previous_Weighment_Completed = chkActive_Check_Vehicle_Previous_Weighment_Completed.CheckState()
            bln_Enable_Manual_Gross_Entry = chk_Enable_Manual_Gross_Entry.CheckState
            ' This flag, computed here, decides whether the three passwords are copied below. It
            ' matches the .Checked test that guarded their save.
            bln_Set_New_Pass_For_Edit_Delete_Option = CBool(CInt(chk_Set_New_Pass_For_Edit_Delete_Option.CheckState))


            If bln_Set_New_Pass_For_Edit_Delete_Option Then ' If Change Password for Print,Edit and Delete Slip
                ' Slot 0 holds the print password, 1 the edit password and 2 the delete password.
                ' When the option is off, the array keeps its previous contents.
                sPassword_For_Edit_Delete(0) = txtPassword_For_Print.Text : sPassword_For_Edit_Delete(1) = txtPassword_For_Edit.Text : sPassword_For_Edit_Delete(2) = txtPassword_For_Delete.Text
            End If
            ' Empty provider text falls back to "ZenmeVo". The value is assigned before
            ' Set_MDI_Title runs. IIf evaluates both branches, which has no effect here because
            ' both are plain strings.
            sProvide_By = IIf(txtProvide_By.Text = "", "ZenmeVo", txtProvide_By.Text)
            ' The event-log INI key after this call is the last step, so it is skipped if the
            ' title update or any earlier step throws.
            Set_MDI_Title()

            'Event Log Facility
            If ToolTip2.GetToolTip(chkActive_Event_Log_Facility_For_This_PC) = "1" Or blnSave_All_Setting Then clsApp.INIWrite("", sSection_Name, "Active_Event_Log_Facility_For_This_PC", chkActive_Event_Log_Facility_For_This_PC.CheckState)
        Catch ex As Exception
            ' The current method's name, the form name and the exception's message and source go
            ' to ErrorLogWrite as an Err_Log_Msg. Nothing is rolled back: keys written before the
            ' failure stay saved, and the rest keep their old values.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.Err_Log_Msg, True)
        End Try
    End Sub
#End Region


End Class
End Namespace
