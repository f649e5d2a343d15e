Namespace ZenmeVo
Partial Class FrmSystemSetting
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtLED_Display_Line_PreFix As UserControlLibrery.NumericTextBox
    Private WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Private WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents chkActive_UDF_Field As System.Windows.Forms.CheckBox
    Friend WithEvents txtLable_On_Duplicate_Print As UserControlLibrery.NumericTextBox
    Friend WithEvents chkAsk_To_User_For_Print_Another_Copy As System.Windows.Forms.CheckBox
    Friend WithEvents txtFirst_Wt_Print_No_Of_Copy As UserControlLibrery.NumericTextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtSecond_Wt_Print_No_Of_Copy As UserControlLibrery.NumericTextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAsk_To_User_For_Print_1st_2nd_Wt_Copy As System.Windows.Forms.CheckBox
    Friend WithEvents chkAsk_To_User_For_Enter_No_Of_Print_Copy As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Second_Weight_Print_in_Same_Paper_Dordarel As System.Windows.Forms.CheckBox
    Friend WithEvents TabPrintSetting As System.Windows.Forms.TabControl
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage17 As System.Windows.Forms.TabPage
    Friend WithEvents GrpPrintingSetting As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtFeed_Blank_Line As UserControlLibrery.NumericTextBox
    Friend WithEvents grpSub_Metal_Entry_Facility As System.Windows.Forms.GroupBox
    Friend WithEvents chkActive_Metal_Entry_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents PnlOther_Setting2 As System.Windows.Forms.Panel
    Private WithEvents cmbVps_Controller_Type As System.Windows.Forms.ComboBox
    Private WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents chkActive_PA_System_For_Announcement As System.Windows.Forms.CheckBox
    Friend WithEvents btnUDF_Setting As System.Windows.Forms.Button
    Friend WithEvents btnUpdate_Resource_File As System.Windows.Forms.Button
    Friend WithEvents btnAPI_Interface As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents chk_Enable_Manual_Gross_Entry As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time As System.Windows.Forms.CheckBox
    Friend WithEvents txtMinimum_Time As UserControlLibrery.NumericTextBox
    Friend WithEvents txtDisplay_Stable_Reading_Cycle As UserControlLibrery.NumericTextBox
    Friend WithEvents chkActive_Set_Minimun_Time_Between_2_Trip As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Ristrict_Vehicle_More_Then_RTO_Weight As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Allow_New_Ticket_Current_Time As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Allow_Only_Vehicle_Number_Format_XX00XX000 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Allow_Save_Zero_Weight As System.Windows.Forms.CheckBox
    Friend WithEvents chkSlipEntryDateEditable As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Enable_Manual_Tare_Entry As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsManualEntryRequire As System.Windows.Forms.CheckBox
    Friend WithEvents chkSlipEntryDateVisible As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Open_Slip_Entry_Form_After_User_Login As System.Windows.Forms.CheckBox
    Friend WithEvents chkConnect_Comport_Automatic_With_Form_Opening As System.Windows.Forms.CheckBox
End Class
End Namespace
