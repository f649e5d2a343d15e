Namespace ZenmeVo
Partial Class FrmSystemSetting
    Inherits System.Windows.Forms.Form

    Friend WithEvents ChkDisplay_Stable_Reading As System.Windows.Forms.CheckBox
    Friend WithEvents chkSlipEntryDateVisibleInReports As System.Windows.Forms.CheckBox
    Friend WithEvents chkMulti_Weigh_Feature_Require As CheckBox
    Friend WithEvents ChkGrossWeightIsVisibleInSlipRegisterReports As CheckBox
    Friend WithEvents Chk_Is_User_Password_Auto_Expire As CheckBox
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents chk_Disable_Slip_edit_Right As CheckBox
    Friend WithEvents chkDisable_Right_For_All_User As CheckBox
    Friend WithEvents chk_Disable_Slip_Delete_Right As CheckBox
    Friend WithEvents chk_Disable_Slip_RePrint As CheckBox
    Friend WithEvents chk_Last_slip_No_Hide As CheckBox
    Friend WithEvents chk_Slip_No_Hide As CheckBox
    Friend WithEvents chk_Disable_Payment_Mode As CheckBox
    Friend WithEvents chk_Set_Arial_Font_on_Display As CheckBox
    Friend WithEvents cmbBg_Color As UserControlLibrery.ComboBoxX
    Friend WithEvents chk_Set_Display_Color_On_SlipEntry As CheckBox
    Friend WithEvents chk_Disable_Net_Weight_Negative_Indication As CheckBox
    Friend WithEvents chk_Gross_Tare_Disable As CheckBox
    Friend WithEvents chk_Slip_No_Disable As CheckBox
    Friend WithEvents chk_All_Field_Disable_In_second_Entry As CheckBox
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents chkActive_Focus_Require_On_Gross_Tare_Option As CheckBox
    Friend WithEvents txtReset_Vehicle_Tare_Weight_Every_24_Hours As UserControlLibrery.NumericTextBox
    Friend WithEvents chkActive_Reset_Vehicle_Tare_Weight_Every_24_Hours As CheckBox
    Friend WithEvents chkActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master As CheckBox
    Friend WithEvents chk_Select_Tare_Date_Automatic_From_Vehicle_Master As CheckBox
    Friend WithEvents chkActive_Help_Code_Facility As CheckBox
    Friend WithEvents chkActive_Update_Tare_Weight_in_Vehicle_Master As CheckBox
    Friend WithEvents chk_Active_Text_Field_Auto_Complete As CheckBox
    Friend WithEvents chkDisable_Print_Slip_Massage As CheckBox
    Friend WithEvents chkDisable_Save_Slip_Massage As CheckBox
    Friend WithEvents chkIs_Ticket_Complete As CheckBox
    Friend WithEvents chk_Disable_Password_Protection As CheckBox
    Friend WithEvents chk_Select_Tare_Weight_From_Product_Master As CheckBox
    Friend WithEvents chkDisable_Port_Open_Massage As CheckBox
    Friend WithEvents chkActive_Manual_Entry_Indication_In_Reports As CheckBox
    Friend WithEvents chk_Active_Disable_Geoss_Tare_Selection_Option As CheckBox
    Friend WithEvents chkDirectNettWeightVisibleInSlipEntry As CheckBox
    Friend WithEvents chk_Select_Tare_Weight_Automatic As CheckBox
End Class
End Namespace
