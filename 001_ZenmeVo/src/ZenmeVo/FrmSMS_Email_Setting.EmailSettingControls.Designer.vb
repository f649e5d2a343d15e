Namespace ZenmeVo
Partial Class FrmSMS_Email_Setting
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblEmail_Port As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFrom_Email_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail_Password As System.Windows.Forms.TextBox
    Friend WithEvents lblPass As System.Windows.Forms.Label
    Friend WithEvents lblUser_Name As System.Windows.Forms.Label
    Friend WithEvents txtEmail_User_Name As System.Windows.Forms.TextBox
    Friend WithEvents TabEmail_ID_List As System.Windows.Forms.TabPage
    Friend WithEvents Sub_grp_Email_ID_List As System.Windows.Forms.GroupBox
    Friend WithEvents txtEmailAdd As System.Windows.Forms.TextBox
    Friend WithEvents Lv_Mail As System.Windows.Forms.ListView
    Friend WithEvents lblMailAdd As System.Windows.Forms.Label
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents TabTest_Email As System.Windows.Forms.TabPage
    Friend WithEvents btnSend_Test_Mail As System.Windows.Forms.Button
    Friend WithEvents btnEmail_Attachment_File As System.Windows.Forms.Button
    Friend WithEvents GrpSMS_Setting As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents chk_Active_Send_SMS_On_Supplier As System.Windows.Forms.CheckBox
    Friend WithEvents ChkActive_Send_Email_On_Supplier_EmailID As System.Windows.Forms.CheckBox
    Friend WithEvents ChkActive_Send_Email_On_Customer_EmailID As System.Windows.Forms.CheckBox
    Friend WithEvents ChkActive_Use_Mobile_No_List_Only_For_Summary_SMS As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Daily_Summary_SMS As System.Windows.Forms.CheckBox
    Friend WithEvents TabSMS_Send_By As System.Windows.Forms.TabPage
    Friend WithEvents cmbWeb_SMS_Provider As System.Windows.Forms.ComboBox
    Friend WithEvents lblWeb_SMS_Provider As System.Windows.Forms.Label
    Friend WithEvents btnTest_SMS As System.Windows.Forms.Button
    Friend WithEvents btnTest_GSM_Modem As System.Windows.Forms.Button
    Friend WithEvents btnDelete_SMS_Email_Entry As System.Windows.Forms.Button
    Friend WithEvents txtAPI_URL_For_WEB_SMS As System.Windows.Forms.TextBox
    Friend WithEvents lblAPI_URL As System.Windows.Forms.Label
    Friend WithEvents grp_sub_Web_SMS_General As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents btnDisplayPendingEntryList As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbEmail_ID_Type As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DtpSummary_Test_Mail_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSend_Summary_Test_Mail As System.Windows.Forms.Button
    Friend WithEvents lblTareDate As System.Windows.Forms.Label
    Friend WithEvents ChkActive_Truncate_SMS_Text As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Check_Internet_Availability_Via_Ping As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtMobile_No_Seprator As TextBox
    Friend WithEvents TabSMS_Query_And_Formt As TabPage
    Friend WithEvents txtSMS_Format As TextBox
    Friend WithEvents lblSMS_Format As Label
    Friend WithEvents txtSMS_Query As TextBox
    Friend WithEvents lblSMS_Query As Label
    Friend WithEvents btnGenerate_SMS_Sample As Button
End Class
End Namespace
