Namespace ZenmeVo
Partial Class FrmSystemSetting
    Inherits System.Windows.Forms.Form

    Friend WithEvents grpMulti_WB As System.Windows.Forms.GroupBox
    Friend WithEvents cmbWeighbridge_Name_Second As UserControlLibrery.ComboBoxX
    Friend WithEvents grpExcel_Password As System.Windows.Forms.GroupBox
    Friend WithEvents txtExcel_File_Password As UserControlLibrery.NumericTextBox
    Friend WithEvents chkActive_Export_Excel_File_Password_With_Protected As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbWeighbridge_Name_First As UserControlLibrery.ComboBoxX
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbLocal_Indicator_Name_First As UserControlLibrery.ComboBoxX
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkActive_First_Weighbridge_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Cumulative_Both_Weighbridge_Weight As System.Windows.Forms.CheckBox
    Friend WithEvents txtProvide_By As UserControlLibrery.NumericTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkRemove_Lable_From_Login_Screen As System.Windows.Forms.CheckBox
    Friend WithEvents grpOEM_Setting As System.Windows.Forms.GroupBox
    Friend WithEvents btnReset_Ticket_No As System.Windows.Forms.Button
    Friend WithEvents chkRestrict_Copy As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents grpLanguage_Setting As System.Windows.Forms.GroupBox
    Friend WithEvents cmbLanguage_Type As UserControlLibrery.ComboBoxX
    Friend WithEvents lblLanguage As System.Windows.Forms.Label
    Friend WithEvents pnl_Language As System.Windows.Forms.Panel
    Friend WithEvents chk_Apply_On_Label As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Apply_On_Input_Text As System.Windows.Forms.CheckBox
    Friend WithEvents lblFont_Name As System.Windows.Forms.Label
    Friend WithEvents cmbFont_Name As UserControlLibrery.ComboBoxX
    Friend WithEvents lblFont_Size As System.Windows.Forms.Label
    Friend WithEvents cmbFont_Size As UserControlLibrery.ComboBoxX
    Friend WithEvents pnl_Sub_Font As System.Windows.Forms.Panel
    Friend WithEvents btnInstall_Signature As System.Windows.Forms.Button
    Friend WithEvents grpSub_Time_Interval As System.Windows.Forms.GroupBox
    Friend WithEvents DtpTimeInterval As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkActive_Time_Interval As System.Windows.Forms.CheckBox
    Friend WithEvents btnDelete_Slip As System.Windows.Forms.Button
    Friend WithEvents GrpAnti_Theft As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtAnti_Theft_Weight_Limit As UserControlLibrery.NumericTextBox
    Friend WithEvents chkActive_Anti_Theft_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents chkActive_Accounting_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents GrpOther_Setting As System.Windows.Forms.GroupBox
	Friend WithEvents chkActive_InOut_Entry_Facility As System.Windows.Forms.CheckBox
	Friend WithEvents Label23 As System.Windows.Forms.Label
	Friend WithEvents btnReset_PK_Ticket_No_For_InOut As System.Windows.Forms.Button
    Friend WithEvents btnAdd_Client As System.Windows.Forms.Button
	Friend WithEvents btnVerify_License As System.Windows.Forms.Button
	Friend WithEvents grpSub_InOut As System.Windows.Forms.GroupBox
	Friend WithEvents grpSub_Account_Setting As System.Windows.Forms.GroupBox
	Friend WithEvents pnlPrinter_Type As System.Windows.Forms.Panel
End Class
End Namespace
