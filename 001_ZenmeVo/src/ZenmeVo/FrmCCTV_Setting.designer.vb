Namespace ZenmeVo
Partial Class FrmCCTV_Setting
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblSetting As System.Windows.Forms.Label
    Friend WithEvents TrvReports As System.Windows.Forms.TreeView
    Friend WithEvents PnlFooter As System.Windows.Forms.Panel
    Friend WithEvents Pr As System.Windows.Forms.ProgressBar
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GrpCCTV As System.Windows.Forms.GroupBox
    Friend WithEvents btnActive_CCTV As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents chkIs_CCTV_Enable As System.Windows.Forms.CheckBox
    Friend WithEvents btnCCTV_Browse As System.Windows.Forms.Button
    Friend WithEvents lblImage_Path As System.Windows.Forms.Label
    Friend WithEvents txtCCTV_File_Path As UserControlLibrery.NumericTextBox
    Friend WithEvents grpCCTV_Connection_Type As System.Windows.Forms.GroupBox
    Friend WithEvents OpsIP_Camera As System.Windows.Forms.RadioButton
    Friend WithEvents OpsDVR As System.Windows.Forms.RadioButton
    Friend WithEvents pnlCam4 As System.Windows.Forms.Panel
    Friend WithEvents txtChanel_No_4 As UserControlLibrery.NumericTextBox
    Friend WithEvents lblFour_Chanel_No As System.Windows.Forms.Label
    Friend WithEvents chkActive_Four_Camera As System.Windows.Forms.CheckBox
    Friend WithEvents pnlCam3 As System.Windows.Forms.Panel
    Friend WithEvents txtChanel_No_3 As UserControlLibrery.NumericTextBox
    Friend WithEvents lblThird_Chanel_No As System.Windows.Forms.Label
    Friend WithEvents chkActive_Third_Camera As System.Windows.Forms.CheckBox
    Friend WithEvents pnlCam2 As System.Windows.Forms.Panel
    Friend WithEvents txtChanel_No_2 As UserControlLibrery.NumericTextBox
    Friend WithEvents lblSecond_Chanel_No As System.Windows.Forms.Label
    Friend WithEvents chkActive_Second_Camera As System.Windows.Forms.CheckBox
    Friend WithEvents pnlCam1 As System.Windows.Forms.Panel
    Friend WithEvents txtChanel_No_1 As UserControlLibrery.NumericTextBox
    Friend WithEvents lblFirst_Chanel_No As System.Windows.Forms.Label
    Friend WithEvents chkActive_First_Camera As System.Windows.Forms.CheckBox
    Friend WithEvents grpDVR_Setting As System.Windows.Forms.GroupBox
    Friend WithEvents txtDVR_IP As UserControlLibrery.NumericTextBox
    Friend WithEvents txtDVR_Password As UserControlLibrery.NumericTextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtDVR_User_Name As UserControlLibrery.NumericTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDVR_Port As UserControlLibrery.NumericTextBox
    Friend WithEvents lblDVR_Port As System.Windows.Forms.Label
    Friend WithEvents lblDVR_IP As System.Windows.Forms.Label
    Friend WithEvents grpIP1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtIPCamera_IP1 As UserControlLibrery.NumericTextBox
    Friend WithEvents chkActive_First_IP_Camera As System.Windows.Forms.CheckBox
    Friend WithEvents txtIPCamera_Pass1 As UserControlLibrery.NumericTextBox
    Friend WithEvents lblIPCamera_Pass1 As System.Windows.Forms.Label
    Friend WithEvents txtIPCamera_User1 As UserControlLibrery.NumericTextBox
    Friend WithEvents lblIPCamera_User1 As System.Windows.Forms.Label
    Friend WithEvents txtIPCamera_Port1 As UserControlLibrery.NumericTextBox
    Friend WithEvents lblIPCamera_Port1 As System.Windows.Forms.Label
    Friend WithEvents lblIPCamera_IP1 As System.Windows.Forms.Label
    Friend WithEvents grpIP4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtIPCamera_IP4 As UserControlLibrery.NumericTextBox
    Friend WithEvents txtIPCamera_Pass4 As UserControlLibrery.NumericTextBox
    Friend WithEvents chkActive_Four_IP_Camera As System.Windows.Forms.CheckBox
End Class
End Namespace
