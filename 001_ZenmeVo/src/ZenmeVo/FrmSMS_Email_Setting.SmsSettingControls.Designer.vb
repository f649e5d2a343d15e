Namespace ZenmeVo
Partial Class FrmSMS_Email_Setting
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnMobile_No As Button
    Friend WithEvents GrpGeneral_Setting As GroupBox
    Friend WithEvents btnDelete_All_OLD_Setting As Button
    Friend WithEvents chkSend_Email_In_This_PC As CheckBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblLicense_Status As Label
    Friend WithEvents chk_Send_SMS_EMail_Only_Finle_Weighment As CheckBox
    Friend WithEvents Label15 As Label
    Friend WithEvents chk_Enable_SMS_Email_On_Every_Weighment As CheckBox
    Friend WithEvents btn_Active_SMS_License As Button
    Friend WithEvents grpMobile_No_sub As GroupBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtMobile_No As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtPerson_Name As TextBox
    Friend WithEvents TabSMS_Mail_Setting2 As TabPage
    Friend WithEvents grpSM_Setting1 As GroupBox
    Friend WithEvents txt_SMS_Sent_By_lbl As TextBox
    Friend WithEvents chk_SMS_Sent_By As CheckBox
    Friend WithEvents chkActive_Send_SMS_On_Other_Three_No As CheckBox
    Friend WithEvents grp_sub_Comport_setup As GroupBox
    Friend WithEvents lblCom_Description As Label
    Friend WithEvents txtSMS_Comp_Port_No As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cmbSMS_Buad_rate As ComboBox
    Friend WithEvents lblBard_rate As Label
    Friend WithEvents Lv_SMS As ListView
    Friend WithEvents TabMobile_No_List As TabPage
    Friend WithEvents txtEmail_Subject As UserControlLibrery.NumericTextBox
    Friend WithEvents txtEmail_Attachment_File As UserControlLibrery.NumericTextBox
    Friend WithEvents lblEmail_Attachment_File As Label
    Friend WithEvents chk_Field_Seprator_Require As CheckBox
    Friend WithEvents chk_Active_Send_SMS_On_Customer As CheckBox
    Friend WithEvents cmbSend_SMS_By_Dongle_Or_Web As ComboBox
    Friend WithEvents chkActive_SMS_Sending_Facility As CheckBox
    Friend WithEvents lblEmail_Subject As Label
    Friend WithEvents TabSMS_Setting As TabControl
    Friend WithEvents PnlFooter As Panel
    Friend WithEvents Pr As ProgressBar
    Friend WithEvents TrvReports As TreeView
    Friend WithEvents lblSetting As Label
    Friend WithEvents ImgList As ImageList
    Friend WithEvents GrpEmail_Setting As GroupBox
    Friend WithEvents TabEmail_Setting As TabControl
    Friend WithEvents TabEmail_Mail_Setting As TabPage
    Friend WithEvents chkActive_Email_Sending_Facility As CheckBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents Label17 As Label
    Friend WithEvents chkActive_Send_Email_Daily_Summary_Excel_Sheet As CheckBox
    Friend WithEvents TabSMTP_Setting As TabPage
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents chkEmail_EnableSsl As CheckBox
    Friend WithEvents txtEmail_SMTP As TextBox
    Friend WithEvents lblEmail_SMTP As Label
    Friend WithEvents txtEmail_Port As TextBox
End Class
End Namespace
