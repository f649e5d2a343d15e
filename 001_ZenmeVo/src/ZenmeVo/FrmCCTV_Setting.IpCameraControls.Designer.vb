Namespace ZenmeVo
Partial Class FrmCCTV_Setting
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblIPCamera_Pass4 As System.Windows.Forms.Label
    Friend WithEvents txtIPCamera_User4 As UserControlLibrery.NumericTextBox
    Friend WithEvents lblIPCamera_User4 As System.Windows.Forms.Label
    Friend WithEvents txtIPCamera_Port4 As UserControlLibrery.NumericTextBox
    Friend WithEvents lblIPCamera_Port4 As System.Windows.Forms.Label
    Friend WithEvents lblIPCamera_IP4 As System.Windows.Forms.Label
    Friend WithEvents grpIP3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtIPCamera_IP3 As UserControlLibrery.NumericTextBox
    Friend WithEvents txtIPCamera_Pass3 As UserControlLibrery.NumericTextBox
    Friend WithEvents chkActive_Third_IP_Camera As System.Windows.Forms.CheckBox
    Friend WithEvents lblIPCamera_Pass3 As System.Windows.Forms.Label
    Friend WithEvents txtIPCamera_User3 As UserControlLibrery.NumericTextBox
    Friend WithEvents lblIPCamera_User3 As System.Windows.Forms.Label
    Friend WithEvents txtIPCamera_Port3 As UserControlLibrery.NumericTextBox
    Friend WithEvents lblIPCamera_Port3 As System.Windows.Forms.Label
    Friend WithEvents lblIPCamera_IP3 As System.Windows.Forms.Label
    Friend WithEvents grpIP2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtIPCamera_IP2 As UserControlLibrery.NumericTextBox
    Friend WithEvents txtIPCamera_Pass2 As UserControlLibrery.NumericTextBox
    Friend WithEvents lblIPCamera_Pass2 As System.Windows.Forms.Label
    Friend WithEvents txtIPCamera_User2 As UserControlLibrery.NumericTextBox
    Friend WithEvents lblIPCamera_User2 As System.Windows.Forms.Label
    Friend WithEvents chkActive_Second_IP_Camera As System.Windows.Forms.CheckBox
    Friend WithEvents txtIPCamera_Port2 As UserControlLibrery.NumericTextBox
    Friend WithEvents lblIPCamera_Port2 As System.Windows.Forms.Label
    Friend WithEvents lblIPCamera_IP2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkCompress_Image_File As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnable_Photo_Viewer As System.Windows.Forms.CheckBox
    Friend WithEvents txtSnap_Delay As UserControlLibrery.NumericTextBox
    Friend WithEvents grpGeneral_Setting As System.Windows.Forms.GroupBox
    Friend WithEvents GrpIPCamera_Setting As System.Windows.Forms.GroupBox
    Friend WithEvents lblCCTV_License As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btnRestore_Default As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkActive_Auto_Store_Image_File_In_Date_Wise_Folder As System.Windows.Forms.CheckBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkActive_Vehicle_Image_Attached_On_Email As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents opsRTSP As System.Windows.Forms.RadioButton
    Friend WithEvents grpRTSP_Camera_Setting As System.Windows.Forms.GroupBox
    Friend WithEvents grpRTSP4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRTSPCamera_Link4 As UserControlLibrery.NumericTextBox
    Friend WithEvents chkActive_Four_RTSP_Camera As System.Windows.Forms.CheckBox
    Friend WithEvents lblRTSPCamera_Link4 As System.Windows.Forms.Label
    Friend WithEvents grpRTSP1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRTSPCamera_Link1 As UserControlLibrery.NumericTextBox
    Friend WithEvents chkActive_First_RTSP_Camera As System.Windows.Forms.CheckBox
    Friend WithEvents lblRTSPCamera_Link1 As System.Windows.Forms.Label
    Friend WithEvents grpRTSP2 As System.Windows.Forms.GroupBox
End Class
End Namespace
