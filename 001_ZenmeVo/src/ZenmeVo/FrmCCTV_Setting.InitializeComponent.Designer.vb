Namespace ZenmeVo
Partial Class FrmCCTV_Setting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.TrvReports = New System.Windows.Forms.TreeView()
        Me.lblSetting = New System.Windows.Forms.Label()
        Me.PnlFooter = New System.Windows.Forms.Panel()
        Me.Pr = New System.Windows.Forms.ProgressBar()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.grpGeneral_Setting = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.chkIs_CCTV_Enable = New System.Windows.Forms.CheckBox()
        Me.lblImage_Path = New System.Windows.Forms.Label()
        Me.txtCCTV_File_Path = New UserControlLibrery.NumericTextBox()
        Me.btnCCTV_Browse = New System.Windows.Forms.Button()
        Me.chkActive_Auto_Store_Image_File_In_Date_Wise_Folder = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtSnap_Delay = New UserControlLibrery.NumericTextBox()
        Me.chkCompress_Image_File = New System.Windows.Forms.CheckBox()
        Me.chkEnable_Photo_Viewer = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkActive_Vehicle_Image_Attached_On_Email = New System.Windows.Forms.CheckBox()
        Me.chkActive_Vehicle_Both_Image_Attached_On_Email = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblCCTV_License = New System.Windows.Forms.Label()
        Me.btnActive_CCTV = New System.Windows.Forms.Button()
        Me.btnRestore_Default = New System.Windows.Forms.Button()
        Me.GrpCCTV = New System.Windows.Forms.GroupBox()
        Me.grpCCTV_Connection_Type = New System.Windows.Forms.GroupBox()
        Me.OpsDVR = New System.Windows.Forms.RadioButton()
        Me.OpsIP_Camera = New System.Windows.Forms.RadioButton()
        Me.opsRTSP = New System.Windows.Forms.RadioButton()
        Me.btnView_Password = New System.Windows.Forms.Button()
        Me.grpDVR_Setting = New System.Windows.Forms.GroupBox()
        Me.lblDVR_IP = New System.Windows.Forms.Label()
        Me.txtDVR_IP = New UserControlLibrery.NumericTextBox()
        Me.lblDVR_Port = New System.Windows.Forms.Label()
        Me.txtDVR_Port = New UserControlLibrery.NumericTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDVR_User_Name = New UserControlLibrery.NumericTextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtDVR_Password = New UserControlLibrery.NumericTextBox()
        Me.pnlCam1 = New System.Windows.Forms.Panel()
        Me.chkActive_First_Camera = New System.Windows.Forms.CheckBox()
        Me.lblFirst_Chanel_No = New System.Windows.Forms.Label()
        Me.txtChanel_No_1 = New UserControlLibrery.NumericTextBox()
        Me.pnlCam2 = New System.Windows.Forms.Panel()
        Me.chkActive_Second_Camera = New System.Windows.Forms.CheckBox()
        Me.lblSecond_Chanel_No = New System.Windows.Forms.Label()
        Me.txtChanel_No_2 = New UserControlLibrery.NumericTextBox()
        Me.pnlCam3 = New System.Windows.Forms.Panel()
        Me.chkActive_Third_Camera = New System.Windows.Forms.CheckBox()
        Me.lblThird_Chanel_No = New System.Windows.Forms.Label()
        Me.txtChanel_No_3 = New UserControlLibrery.NumericTextBox()
        Me.pnlCam4 = New System.Windows.Forms.Panel()
        Me.chkActive_Four_Camera = New System.Windows.Forms.CheckBox()
        Me.lblFour_Chanel_No = New System.Windows.Forms.Label()
        Me.txtChanel_No_4 = New UserControlLibrery.NumericTextBox()
        Me.GrpIPCamera_Setting = New System.Windows.Forms.GroupBox()
        Me.grpIP1 = New System.Windows.Forms.GroupBox()
        Me.chkActive_First_IP_Camera = New System.Windows.Forms.CheckBox()
        Me.lblIPCamera_IP1 = New System.Windows.Forms.Label()
        Me.txtIPCamera_IP1 = New UserControlLibrery.NumericTextBox()
        Me.lblIPCamera_Port1 = New System.Windows.Forms.Label()
        Me.txtIPCamera_Port1 = New UserControlLibrery.NumericTextBox()
        Me.lblIPCamera_User1 = New System.Windows.Forms.Label()
        Me.txtIPCamera_User1 = New UserControlLibrery.NumericTextBox()
        Me.lblIPCamera_Pass1 = New System.Windows.Forms.Label()
        Me.txtIPCamera_Pass1 = New UserControlLibrery.NumericTextBox()
        Me.grpIP2 = New System.Windows.Forms.GroupBox()
        Me.chkActive_Second_IP_Camera = New System.Windows.Forms.CheckBox()
        Me.lblIPCamera_IP2 = New System.Windows.Forms.Label()
        Me.txtIPCamera_IP2 = New UserControlLibrery.NumericTextBox()
        Me.lblIPCamera_Port2 = New System.Windows.Forms.Label()
        Me.txtIPCamera_Port2 = New UserControlLibrery.NumericTextBox()
        Me.lblIPCamera_User2 = New System.Windows.Forms.Label()
        Me.txtIPCamera_User2 = New UserControlLibrery.NumericTextBox()
        Me.lblIPCamera_Pass2 = New System.Windows.Forms.Label()
        Me.txtIPCamera_Pass2 = New UserControlLibrery.NumericTextBox()
        Me.grpIP3 = New System.Windows.Forms.GroupBox()
        Me.chkActive_Third_IP_Camera = New System.Windows.Forms.CheckBox()
        Me.lblIPCamera_IP3 = New System.Windows.Forms.Label()
        Me.txtIPCamera_IP3 = New UserControlLibrery.NumericTextBox()
        Me.lblIPCamera_Port3 = New System.Windows.Forms.Label()
        Me.txtIPCamera_Port3 = New UserControlLibrery.NumericTextBox()
        Me.lblIPCamera_User3 = New System.Windows.Forms.Label()
        Me.txtIPCamera_User3 = New UserControlLibrery.NumericTextBox()
        Me.lblIPCamera_Pass3 = New System.Windows.Forms.Label()
        Me.txtIPCamera_Pass3 = New UserControlLibrery.NumericTextBox()
        Me.grpIP4 = New System.Windows.Forms.GroupBox()
        Me.chkActive_Four_IP_Camera = New System.Windows.Forms.CheckBox()
        Me.lblIPCamera_IP4 = New System.Windows.Forms.Label()
        Me.txtIPCamera_IP4 = New UserControlLibrery.NumericTextBox()
        Me.lblIPCamera_Port4 = New System.Windows.Forms.Label()
        Me.txtIPCamera_Port4 = New UserControlLibrery.NumericTextBox()
        Me.lblIPCamera_User4 = New System.Windows.Forms.Label()
        Me.txtIPCamera_User4 = New UserControlLibrery.NumericTextBox()
        Me.lblIPCamera_Pass4 = New System.Windows.Forms.Label()
        Me.txtIPCamera_Pass4 = New UserControlLibrery.NumericTextBox()
        Me.grpRTSP_Camera_Setting = New System.Windows.Forms.GroupBox()
        Me.grpRTSP1 = New System.Windows.Forms.GroupBox()
        Me.chkActive_First_RTSP_Camera = New System.Windows.Forms.CheckBox()
        Me.lblRTSPCamera_Link1 = New System.Windows.Forms.Label()
        Me.txtRTSPCamera_Link1 = New UserControlLibrery.NumericTextBox()
        Me.grpRTSP2 = New System.Windows.Forms.GroupBox()
        Me.chkActive_Second_RTSP_Camera = New System.Windows.Forms.CheckBox()
        Me.lblRTSPCamera_Link2 = New System.Windows.Forms.Label()
        Me.txtRTSPCamera_Link2 = New UserControlLibrery.NumericTextBox()
        Me.grpRTSP3 = New System.Windows.Forms.GroupBox()
        Me.chkActive_Third_RTSP_Camera = New System.Windows.Forms.CheckBox()
        Me.lblRTSPCamera_Link3 = New System.Windows.Forms.Label()
        Me.txtRTSPCamera_Link3 = New UserControlLibrery.NumericTextBox()
        Me.grpRTSP4 = New System.Windows.Forms.GroupBox()
        Me.chkActive_Four_RTSP_Camera = New System.Windows.Forms.CheckBox()
        Me.lblRTSPCamera_Link4 = New System.Windows.Forms.Label()
        Me.txtRTSPCamera_Link4 = New UserControlLibrery.NumericTextBox()
        Me.grpOtherSetting = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkActive_Image_Capture_Mandatory = New System.Windows.Forms.CheckBox()
        Me.chkActive_Image_Capture_Mandatory_CAM1 = New System.Windows.Forms.CheckBox()
        Me.chkActive_Image_Capture_Mandatory_CAM2 = New System.Windows.Forms.CheckBox()
        Me.chkActive_Image_Capture_Mandatory_CAM3 = New System.Windows.Forms.CheckBox()
        Me.chkActive_Image_Capture_Mandatory_CAM4 = New System.Windows.Forms.CheckBox()
        Me.GrpImage_Crop_Facility = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkActive_Cam1_Crop_Facility = New System.Windows.Forms.CheckBox()
        Me.btnSetCam1CropArea = New System.Windows.Forms.Button()
        Me.chkCompress_Cam1_Crop_Image = New System.Windows.Forms.CheckBox()
        Me.chkActive_Cam2_Crop_Facility = New System.Windows.Forms.CheckBox()
        Me.btnSetCam2CropArea = New System.Windows.Forms.Button()
        Me.chkCompress_Cam2_Crop_Image = New System.Windows.Forms.CheckBox()
        Me.chkActive_Cam3_Crop_Facility = New System.Windows.Forms.CheckBox()
        Me.btnSetCam3CropArea = New System.Windows.Forms.Button()
        Me.chkCompress_Cam3_Crop_Image = New System.Windows.Forms.CheckBox()
        Me.chkActive_Cam4_Crop_Facility = New System.Windows.Forms.CheckBox()
        Me.btnSetCam4CropArea = New System.Windows.Forms.Button()
        Me.chkCompress_Cam4_Crop_Image = New System.Windows.Forms.CheckBox()
        Me.PnlFooter.SuspendLayout()
        Me.grpGeneral_Setting.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrpCCTV.SuspendLayout()
        Me.grpCCTV_Connection_Type.SuspendLayout()
        Me.grpDVR_Setting.SuspendLayout()
        Me.pnlCam1.SuspendLayout()
        Me.pnlCam2.SuspendLayout()
        Me.pnlCam3.SuspendLayout()
        Me.pnlCam4.SuspendLayout()
        Me.GrpIPCamera_Setting.SuspendLayout()
        Me.grpIP1.SuspendLayout()
        Me.grpIP2.SuspendLayout()
        Me.grpIP3.SuspendLayout()
        Me.grpIP4.SuspendLayout()
        Me.grpRTSP_Camera_Setting.SuspendLayout()
        Me.grpRTSP1.SuspendLayout()
        Me.grpRTSP2.SuspendLayout()
        Me.grpRTSP3.SuspendLayout()
        Me.grpRTSP4.SuspendLayout()
        Me.grpOtherSetting.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GrpImage_Crop_Facility.SuspendLayout()
        Me.SuspendLayout()
        '
        'TrvReports
        '
        Me.TrvReports.HideSelection = False
        Me.TrvReports.Location = New System.Drawing.Point(0, 0)
        Me.TrvReports.Name = "TrvReports"
        Me.TrvReports.Size = New System.Drawing.Size(200, 576)
        Me.TrvReports.TabIndex = 0
        '
        'lblSetting
        '
        Me.lblSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblSetting.Location = New System.Drawing.Point(206, 2)
        Me.lblSetting.Name = "lblSetting"
        Me.lblSetting.Size = New System.Drawing.Size(788, 22)
        Me.lblSetting.TabIndex = 1
        Me.lblSetting.Text = "Setting"
        '
        'PnlFooter
        '
        Me.PnlFooter.Controls.Add(Me.Pr)
        Me.PnlFooter.Controls.Add(Me.btnSave)
        Me.PnlFooter.Controls.Add(Me.btnClose)
        Me.PnlFooter.Location = New System.Drawing.Point(0, 580)
        Me.PnlFooter.Name = "PnlFooter"
        Me.PnlFooter.Size = New System.Drawing.Size(1000, 60)
        Me.PnlFooter.TabIndex = 2
        Me.PnlFooter.AutoScroll = True
        '
        'Pr
        '
        Me.Pr.Location = New System.Drawing.Point(206, 20)
        Me.Pr.Name = "Pr"
        Me.Pr.Size = New System.Drawing.Size(400, 18)
        Me.Pr.TabIndex = 0
        Me.Pr.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(720, 12)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(130, 34)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(860, 12)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(130, 34)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'grpGeneral_Setting
        '
        Me.grpGeneral_Setting.Controls.Add(Me.GroupBox8)
        Me.grpGeneral_Setting.Controls.Add(Me.GroupBox3)
        Me.grpGeneral_Setting.Controls.Add(Me.GroupBox1)
        Me.grpGeneral_Setting.Controls.Add(Me.Label15)
        Me.grpGeneral_Setting.Controls.Add(Me.lblCCTV_License)
        Me.grpGeneral_Setting.Controls.Add(Me.btnActive_CCTV)
        Me.grpGeneral_Setting.Controls.Add(Me.btnRestore_Default)
        Me.grpGeneral_Setting.Location = New System.Drawing.Point(206, 26)
        Me.grpGeneral_Setting.Name = "grpGeneral_Setting"
        Me.grpGeneral_Setting.Size = New System.Drawing.Size(788, 550)
        Me.grpGeneral_Setting.TabIndex = 3
        Me.grpGeneral_Setting.Text = "General Setting"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.chkIs_CCTV_Enable)
        Me.GroupBox8.Controls.Add(Me.lblImage_Path)
        Me.GroupBox8.Controls.Add(Me.txtCCTV_File_Path)
        Me.GroupBox8.Controls.Add(Me.btnCCTV_Browse)
        Me.GroupBox8.Controls.Add(Me.chkActive_Auto_Store_Image_File_In_Date_Wise_Folder)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 20)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(382, 182)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.Text = "Image Folder"
        '
        'chkIs_CCTV_Enable
        '
        Me.chkIs_CCTV_Enable.Location = New System.Drawing.Point(8, 20)
        Me.chkIs_CCTV_Enable.Name = "chkIs_CCTV_Enable"
        Me.chkIs_CCTV_Enable.Size = New System.Drawing.Size(366, 24)
        Me.chkIs_CCTV_Enable.TabIndex = 0
        Me.chkIs_CCTV_Enable.Text = "Is CCTV Enable"
        Me.chkIs_CCTV_Enable.UseVisualStyleBackColor = True
        '
        'lblImage_Path
        '
        Me.lblImage_Path.Location = New System.Drawing.Point(8, 48)
        Me.lblImage_Path.Name = "lblImage_Path"
        Me.lblImage_Path.Size = New System.Drawing.Size(366, 24)
        Me.lblImage_Path.TabIndex = 1
        Me.lblImage_Path.Text = "Image Folder Path :"
        '
        'txtCCTV_File_Path
        '
        Me.txtCCTV_File_Path.Location = New System.Drawing.Point(8, 76)
        Me.txtCCTV_File_Path.Name = "txtCCTV_File_Path"
        Me.txtCCTV_File_Path.Size = New System.Drawing.Size(366, 22)
        Me.txtCCTV_File_Path.TabIndex = 2
        '
        'btnCCTV_Browse
        '
        Me.btnCCTV_Browse.Location = New System.Drawing.Point(8, 104)
        Me.btnCCTV_Browse.Name = "btnCCTV_Browse"
        Me.btnCCTV_Browse.Size = New System.Drawing.Size(200, 28)
        Me.btnCCTV_Browse.TabIndex = 3
        Me.btnCCTV_Browse.Text = "Browse"
        Me.btnCCTV_Browse.UseVisualStyleBackColor = True
        '
        'chkActive_Auto_Store_Image_File_In_Date_Wise_Folder
        '
        Me.chkActive_Auto_Store_Image_File_In_Date_Wise_Folder.Location = New System.Drawing.Point(8, 136)
        Me.chkActive_Auto_Store_Image_File_In_Date_Wise_Folder.Name = "chkActive_Auto_Store_Image_File_In_Date_Wise_Folder"
        Me.chkActive_Auto_Store_Image_File_In_Date_Wise_Folder.Size = New System.Drawing.Size(366, 36)
        Me.chkActive_Auto_Store_Image_File_In_Date_Wise_Folder.TabIndex = 4
        Me.chkActive_Auto_Store_Image_File_In_Date_Wise_Folder.Text = "Active Auto Store Image File In Date Wise Folder"
        Me.chkActive_Auto_Store_Image_File_In_Date_Wise_Folder.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtSnap_Delay)
        Me.GroupBox3.Controls.Add(Me.chkCompress_Image_File)
        Me.GroupBox3.Controls.Add(Me.chkEnable_Photo_Viewer)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 206)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(382, 110)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.Text = "Image"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(212, 24)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Snap Delay :"
        '
        'txtSnap_Delay
        '
        Me.txtSnap_Delay.Location = New System.Drawing.Point(224, 20)
        Me.txtSnap_Delay.Name = "txtSnap_Delay"
        Me.txtSnap_Delay.Size = New System.Drawing.Size(150, 22)
        Me.txtSnap_Delay.TabIndex = 1
        '
        'chkCompress_Image_File
        '
        Me.chkCompress_Image_File.Location = New System.Drawing.Point(8, 48)
        Me.chkCompress_Image_File.Name = "chkCompress_Image_File"
        Me.chkCompress_Image_File.Size = New System.Drawing.Size(366, 24)
        Me.chkCompress_Image_File.TabIndex = 2
        Me.chkCompress_Image_File.Text = "Compress Image File"
        Me.chkCompress_Image_File.UseVisualStyleBackColor = True
        '
        'chkEnable_Photo_Viewer
        '
        Me.chkEnable_Photo_Viewer.Location = New System.Drawing.Point(8, 76)
        Me.chkEnable_Photo_Viewer.Name = "chkEnable_Photo_Viewer"
        Me.chkEnable_Photo_Viewer.Size = New System.Drawing.Size(366, 24)
        Me.chkEnable_Photo_Viewer.TabIndex = 3
        Me.chkEnable_Photo_Viewer.Text = "Enable Photo Viewer"
        Me.chkEnable_Photo_Viewer.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkActive_Vehicle_Image_Attached_On_Email)
        Me.GroupBox1.Controls.Add(Me.chkActive_Vehicle_Both_Image_Attached_On_Email)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 320)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(382, 82)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.Text = "Email"
        '
        'chkActive_Vehicle_Image_Attached_On_Email
        '
        Me.chkActive_Vehicle_Image_Attached_On_Email.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Vehicle_Image_Attached_On_Email.Name = "chkActive_Vehicle_Image_Attached_On_Email"
        Me.chkActive_Vehicle_Image_Attached_On_Email.Size = New System.Drawing.Size(366, 24)
        Me.chkActive_Vehicle_Image_Attached_On_Email.TabIndex = 0
        Me.chkActive_Vehicle_Image_Attached_On_Email.Text = "Active Vehicle Image Attached On Email"
        Me.chkActive_Vehicle_Image_Attached_On_Email.UseVisualStyleBackColor = True
        '
        'chkActive_Vehicle_Both_Image_Attached_On_Email
        '
        Me.chkActive_Vehicle_Both_Image_Attached_On_Email.Location = New System.Drawing.Point(8, 48)
        Me.chkActive_Vehicle_Both_Image_Attached_On_Email.Name = "chkActive_Vehicle_Both_Image_Attached_On_Email"
        Me.chkActive_Vehicle_Both_Image_Attached_On_Email.Size = New System.Drawing.Size(366, 24)
        Me.chkActive_Vehicle_Both_Image_Attached_On_Email.TabIndex = 1
        Me.chkActive_Vehicle_Both_Image_Attached_On_Email.Text = "Active Vehicle Both Image Attached On Email"
        Me.chkActive_Vehicle_Both_Image_Attached_On_Email.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 406)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(382, 24)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "CCTV License :"
        '
        'lblCCTV_License
        '
        Me.lblCCTV_License.Location = New System.Drawing.Point(8, 434)
        Me.lblCCTV_License.Name = "lblCCTV_License"
        Me.lblCCTV_License.Size = New System.Drawing.Size(382, 24)
        Me.lblCCTV_License.TabIndex = 4
        Me.lblCCTV_License.Text = "Not Active"
        '
        'btnActive_CCTV
        '
        Me.btnActive_CCTV.Location = New System.Drawing.Point(8, 462)
        Me.btnActive_CCTV.Name = "btnActive_CCTV"
        Me.btnActive_CCTV.Size = New System.Drawing.Size(200, 28)
        Me.btnActive_CCTV.TabIndex = 5
        Me.btnActive_CCTV.Text = "Active CCTV License"
        Me.btnActive_CCTV.UseVisualStyleBackColor = True
        '
        'btnRestore_Default
        '
        Me.btnRestore_Default.Location = New System.Drawing.Point(8, 494)
        Me.btnRestore_Default.Name = "btnRestore_Default"
        Me.btnRestore_Default.Size = New System.Drawing.Size(200, 28)
        Me.btnRestore_Default.TabIndex = 6
        Me.btnRestore_Default.Text = "Restore Default Setting"
        Me.btnRestore_Default.UseVisualStyleBackColor = True
        '
        'GrpCCTV
        '
        Me.GrpCCTV.Controls.Add(Me.grpCCTV_Connection_Type)
        Me.GrpCCTV.Controls.Add(Me.btnView_Password)
        Me.GrpCCTV.Controls.Add(Me.grpDVR_Setting)
        Me.GrpCCTV.Controls.Add(Me.GrpIPCamera_Setting)
        Me.GrpCCTV.Controls.Add(Me.grpRTSP_Camera_Setting)
        Me.GrpCCTV.Location = New System.Drawing.Point(206, 26)
        Me.GrpCCTV.Name = "GrpCCTV"
        Me.GrpCCTV.Size = New System.Drawing.Size(788, 550)
        Me.GrpCCTV.TabIndex = 4
        Me.GrpCCTV.Text = "CCTV"
        Me.GrpCCTV.Visible = False
        '
        'grpCCTV_Connection_Type
        '
        Me.grpCCTV_Connection_Type.Controls.Add(Me.OpsDVR)
        Me.grpCCTV_Connection_Type.Controls.Add(Me.OpsIP_Camera)
        Me.grpCCTV_Connection_Type.Controls.Add(Me.opsRTSP)
        Me.grpCCTV_Connection_Type.Location = New System.Drawing.Point(8, 20)
        Me.grpCCTV_Connection_Type.Name = "grpCCTV_Connection_Type"
        Me.grpCCTV_Connection_Type.Size = New System.Drawing.Size(382, 110)
        Me.grpCCTV_Connection_Type.TabIndex = 0
        Me.grpCCTV_Connection_Type.Text = "Connection Type"
        '
        'OpsDVR
        '
        Me.OpsDVR.Checked = True
        Me.OpsDVR.Location = New System.Drawing.Point(8, 20)
        Me.OpsDVR.Name = "OpsDVR"
        Me.OpsDVR.Size = New System.Drawing.Size(366, 24)
        Me.OpsDVR.TabIndex = 0
        Me.OpsDVR.Text = "DVR"
        Me.OpsDVR.UseVisualStyleBackColor = True
        '
        'OpsIP_Camera
        '
        Me.OpsIP_Camera.Location = New System.Drawing.Point(8, 48)
        Me.OpsIP_Camera.Name = "OpsIP_Camera"
        Me.OpsIP_Camera.Size = New System.Drawing.Size(366, 24)
        Me.OpsIP_Camera.TabIndex = 1
        Me.OpsIP_Camera.Text = "IP Camera"
        Me.OpsIP_Camera.UseVisualStyleBackColor = True
        '
        'opsRTSP
        '
        Me.opsRTSP.Location = New System.Drawing.Point(8, 76)
        Me.opsRTSP.Name = "opsRTSP"
        Me.opsRTSP.Size = New System.Drawing.Size(366, 24)
        Me.opsRTSP.TabIndex = 2
        Me.opsRTSP.Text = "RTSP"
        Me.opsRTSP.UseVisualStyleBackColor = True
        '
        'btnView_Password
        '
        Me.btnView_Password.Location = New System.Drawing.Point(8, 134)
        Me.btnView_Password.Name = "btnView_Password"
        Me.btnView_Password.Size = New System.Drawing.Size(200, 28)
        Me.btnView_Password.TabIndex = 1
        Me.btnView_Password.Text = "View Password"
        Me.btnView_Password.UseVisualStyleBackColor = True
        '
        'grpDVR_Setting
        '
        Me.grpDVR_Setting.Controls.Add(Me.lblDVR_IP)
        Me.grpDVR_Setting.Controls.Add(Me.txtDVR_IP)
        Me.grpDVR_Setting.Controls.Add(Me.lblDVR_Port)
        Me.grpDVR_Setting.Controls.Add(Me.txtDVR_Port)
        Me.grpDVR_Setting.Controls.Add(Me.Label14)
        Me.grpDVR_Setting.Controls.Add(Me.txtDVR_User_Name)
        Me.grpDVR_Setting.Controls.Add(Me.lblPassword)
        Me.grpDVR_Setting.Controls.Add(Me.txtDVR_Password)
        Me.grpDVR_Setting.Controls.Add(Me.pnlCam1)
        Me.grpDVR_Setting.Controls.Add(Me.pnlCam2)
        Me.grpDVR_Setting.Controls.Add(Me.pnlCam3)
        Me.grpDVR_Setting.Controls.Add(Me.pnlCam4)
        Me.grpDVR_Setting.Location = New System.Drawing.Point(8, 166)
        Me.grpDVR_Setting.Name = "grpDVR_Setting"
        Me.grpDVR_Setting.Size = New System.Drawing.Size(772, 370)
        Me.grpDVR_Setting.TabIndex = 2
        Me.grpDVR_Setting.Text = "DVR Setting"
        '
        'lblDVR_IP
        '
        Me.lblDVR_IP.Location = New System.Drawing.Point(8, 20)
        Me.lblDVR_IP.Name = "lblDVR_IP"
        Me.lblDVR_IP.Size = New System.Drawing.Size(220, 24)
        Me.lblDVR_IP.TabIndex = 0
        Me.lblDVR_IP.Text = "DVR IP :"
        '
        'txtDVR_IP
        '
        Me.txtDVR_IP.Location = New System.Drawing.Point(232, 20)
        Me.txtDVR_IP.Name = "txtDVR_IP"
        Me.txtDVR_IP.Size = New System.Drawing.Size(150, 22)
        Me.txtDVR_IP.TabIndex = 1
        '
        'lblDVR_Port
        '
        Me.lblDVR_Port.Location = New System.Drawing.Point(8, 48)
        Me.lblDVR_Port.Name = "lblDVR_Port"
        Me.lblDVR_Port.Size = New System.Drawing.Size(220, 24)
        Me.lblDVR_Port.TabIndex = 2
        Me.lblDVR_Port.Text = "DVR Port :"
        '
        'txtDVR_Port
        '
        Me.txtDVR_Port.Location = New System.Drawing.Point(232, 48)
        Me.txtDVR_Port.Name = "txtDVR_Port"
        Me.txtDVR_Port.Size = New System.Drawing.Size(150, 22)
        Me.txtDVR_Port.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 76)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(220, 24)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "User Name :"
        '
        'txtDVR_User_Name
        '
        Me.txtDVR_User_Name.Location = New System.Drawing.Point(232, 76)
        Me.txtDVR_User_Name.Name = "txtDVR_User_Name"
        Me.txtDVR_User_Name.Size = New System.Drawing.Size(150, 22)
        Me.txtDVR_User_Name.TabIndex = 5
        '
        'lblPassword
        '
        Me.lblPassword.Location = New System.Drawing.Point(8, 104)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(220, 24)
        Me.lblPassword.TabIndex = 6
        Me.lblPassword.Text = "Password :"
        '
        'txtDVR_Password
        '
        Me.txtDVR_Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtDVR_Password.Location = New System.Drawing.Point(232, 104)
        Me.txtDVR_Password.Name = "txtDVR_Password"
        Me.txtDVR_Password.Size = New System.Drawing.Size(150, 22)
        Me.txtDVR_Password.TabIndex = 7
        '
        'pnlCam1
        '
        Me.pnlCam1.Controls.Add(Me.chkActive_First_Camera)
        Me.pnlCam1.Controls.Add(Me.lblFirst_Chanel_No)
        Me.pnlCam1.Controls.Add(Me.txtChanel_No_1)
        Me.pnlCam1.Location = New System.Drawing.Point(8, 132)
        Me.pnlCam1.Name = "pnlCam1"
        Me.pnlCam1.Size = New System.Drawing.Size(374, 70)
        Me.pnlCam1.TabIndex = 8
        Me.pnlCam1.AutoScroll = True
        '
        'chkActive_First_Camera
        '
        Me.chkActive_First_Camera.Location = New System.Drawing.Point(8, 8)
        Me.chkActive_First_Camera.Name = "chkActive_First_Camera"
        Me.chkActive_First_Camera.Size = New System.Drawing.Size(358, 24)
        Me.chkActive_First_Camera.TabIndex = 0
        Me.chkActive_First_Camera.Text = "Active First Camera"
        Me.chkActive_First_Camera.UseVisualStyleBackColor = True
        '
        'lblFirst_Chanel_No
        '
        Me.lblFirst_Chanel_No.Location = New System.Drawing.Point(8, 36)
        Me.lblFirst_Chanel_No.Name = "lblFirst_Chanel_No"
        Me.lblFirst_Chanel_No.Size = New System.Drawing.Size(204, 24)
        Me.lblFirst_Chanel_No.TabIndex = 1
        Me.lblFirst_Chanel_No.Text = "Channel No :"
        '
        'txtChanel_No_1
        '
        Me.txtChanel_No_1.Location = New System.Drawing.Point(216, 36)
        Me.txtChanel_No_1.Name = "txtChanel_No_1"
        Me.txtChanel_No_1.Size = New System.Drawing.Size(150, 22)
        Me.txtChanel_No_1.TabIndex = 2
        '
        'pnlCam2
        '
        Me.pnlCam2.Controls.Add(Me.chkActive_Second_Camera)
        Me.pnlCam2.Controls.Add(Me.lblSecond_Chanel_No)
        Me.pnlCam2.Controls.Add(Me.txtChanel_No_2)
        Me.pnlCam2.Location = New System.Drawing.Point(8, 206)
        Me.pnlCam2.Name = "pnlCam2"
        Me.pnlCam2.Size = New System.Drawing.Size(374, 70)
        Me.pnlCam2.TabIndex = 9
        Me.pnlCam2.AutoScroll = True
        '
        'chkActive_Second_Camera
        '
        Me.chkActive_Second_Camera.Location = New System.Drawing.Point(8, 8)
        Me.chkActive_Second_Camera.Name = "chkActive_Second_Camera"
        Me.chkActive_Second_Camera.Size = New System.Drawing.Size(358, 24)
        Me.chkActive_Second_Camera.TabIndex = 0
        Me.chkActive_Second_Camera.Text = "Active Second Camera"
        Me.chkActive_Second_Camera.UseVisualStyleBackColor = True
        '
        'lblSecond_Chanel_No
        '
        Me.lblSecond_Chanel_No.Location = New System.Drawing.Point(8, 36)
        Me.lblSecond_Chanel_No.Name = "lblSecond_Chanel_No"
        Me.lblSecond_Chanel_No.Size = New System.Drawing.Size(204, 24)
        Me.lblSecond_Chanel_No.TabIndex = 1
        Me.lblSecond_Chanel_No.Text = "Channel No :"
        '
        'txtChanel_No_2
        '
        Me.txtChanel_No_2.Location = New System.Drawing.Point(216, 36)
        Me.txtChanel_No_2.Name = "txtChanel_No_2"
        Me.txtChanel_No_2.Size = New System.Drawing.Size(150, 22)
        Me.txtChanel_No_2.TabIndex = 2
        '
        'pnlCam3
        '
        Me.pnlCam3.Controls.Add(Me.chkActive_Third_Camera)
        Me.pnlCam3.Controls.Add(Me.lblThird_Chanel_No)
        Me.pnlCam3.Controls.Add(Me.txtChanel_No_3)
        Me.pnlCam3.Location = New System.Drawing.Point(8, 280)
        Me.pnlCam3.Name = "pnlCam3"
        Me.pnlCam3.Size = New System.Drawing.Size(374, 70)
        Me.pnlCam3.TabIndex = 10
        Me.pnlCam3.AutoScroll = True
        '
        'chkActive_Third_Camera
        '
        Me.chkActive_Third_Camera.Location = New System.Drawing.Point(8, 8)
        Me.chkActive_Third_Camera.Name = "chkActive_Third_Camera"
        Me.chkActive_Third_Camera.Size = New System.Drawing.Size(358, 24)
        Me.chkActive_Third_Camera.TabIndex = 0
        Me.chkActive_Third_Camera.Text = "Active Third Camera"
        Me.chkActive_Third_Camera.UseVisualStyleBackColor = True
        '
        'lblThird_Chanel_No
        '
        Me.lblThird_Chanel_No.Location = New System.Drawing.Point(8, 36)
        Me.lblThird_Chanel_No.Name = "lblThird_Chanel_No"
        Me.lblThird_Chanel_No.Size = New System.Drawing.Size(204, 24)
        Me.lblThird_Chanel_No.TabIndex = 1
        Me.lblThird_Chanel_No.Text = "Channel No :"
        '
        'txtChanel_No_3
        '
        Me.txtChanel_No_3.Location = New System.Drawing.Point(216, 36)
        Me.txtChanel_No_3.Name = "txtChanel_No_3"
        Me.txtChanel_No_3.Size = New System.Drawing.Size(150, 22)
        Me.txtChanel_No_3.TabIndex = 2
        '
        'pnlCam4
        '
        Me.pnlCam4.Controls.Add(Me.chkActive_Four_Camera)
        Me.pnlCam4.Controls.Add(Me.lblFour_Chanel_No)
        Me.pnlCam4.Controls.Add(Me.txtChanel_No_4)
        Me.pnlCam4.Location = New System.Drawing.Point(390, 20)
        Me.pnlCam4.Name = "pnlCam4"
        Me.pnlCam4.Size = New System.Drawing.Size(374, 70)
        Me.pnlCam4.TabIndex = 11
        Me.pnlCam4.AutoScroll = True
        '
        'chkActive_Four_Camera
        '
        Me.chkActive_Four_Camera.Location = New System.Drawing.Point(8, 8)
        Me.chkActive_Four_Camera.Name = "chkActive_Four_Camera"
        Me.chkActive_Four_Camera.Size = New System.Drawing.Size(358, 24)
        Me.chkActive_Four_Camera.TabIndex = 0
        Me.chkActive_Four_Camera.Text = "Active Four Camera"
        Me.chkActive_Four_Camera.UseVisualStyleBackColor = True
        '
        'lblFour_Chanel_No
        '
        Me.lblFour_Chanel_No.Location = New System.Drawing.Point(8, 36)
        Me.lblFour_Chanel_No.Name = "lblFour_Chanel_No"
        Me.lblFour_Chanel_No.Size = New System.Drawing.Size(204, 24)
        Me.lblFour_Chanel_No.TabIndex = 1
        Me.lblFour_Chanel_No.Text = "Channel No :"
        '
        'txtChanel_No_4
        '
        Me.txtChanel_No_4.Location = New System.Drawing.Point(216, 36)
        Me.txtChanel_No_4.Name = "txtChanel_No_4"
        Me.txtChanel_No_4.Size = New System.Drawing.Size(150, 22)
        Me.txtChanel_No_4.TabIndex = 2
        '
        'GrpIPCamera_Setting
        '
        Me.GrpIPCamera_Setting.Controls.Add(Me.grpIP1)
        Me.GrpIPCamera_Setting.Controls.Add(Me.grpIP2)
        Me.GrpIPCamera_Setting.Controls.Add(Me.grpIP3)
        Me.GrpIPCamera_Setting.Controls.Add(Me.grpIP4)
        Me.GrpIPCamera_Setting.Location = New System.Drawing.Point(8, 166)
        Me.GrpIPCamera_Setting.Name = "GrpIPCamera_Setting"
        Me.GrpIPCamera_Setting.Size = New System.Drawing.Size(772, 370)
        Me.GrpIPCamera_Setting.TabIndex = 3
        Me.GrpIPCamera_Setting.Text = "IP Camera Setting"
        Me.GrpIPCamera_Setting.Visible = False
        '
        'grpIP1
        '
        Me.grpIP1.Controls.Add(Me.chkActive_First_IP_Camera)
        Me.grpIP1.Controls.Add(Me.lblIPCamera_IP1)
        Me.grpIP1.Controls.Add(Me.txtIPCamera_IP1)
        Me.grpIP1.Controls.Add(Me.lblIPCamera_Port1)
        Me.grpIP1.Controls.Add(Me.txtIPCamera_Port1)
        Me.grpIP1.Controls.Add(Me.lblIPCamera_User1)
        Me.grpIP1.Controls.Add(Me.txtIPCamera_User1)
        Me.grpIP1.Controls.Add(Me.lblIPCamera_Pass1)
        Me.grpIP1.Controls.Add(Me.txtIPCamera_Pass1)
        Me.grpIP1.Location = New System.Drawing.Point(8, 20)
        Me.grpIP1.Name = "grpIP1"
        Me.grpIP1.Size = New System.Drawing.Size(374, 166)
        Me.grpIP1.TabIndex = 0
        Me.grpIP1.Text = "IP Camera 1"
        '
        'chkActive_First_IP_Camera
        '
        Me.chkActive_First_IP_Camera.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_First_IP_Camera.Name = "chkActive_First_IP_Camera"
        Me.chkActive_First_IP_Camera.Size = New System.Drawing.Size(358, 24)
        Me.chkActive_First_IP_Camera.TabIndex = 0
        Me.chkActive_First_IP_Camera.Text = "Active First IP Camera"
        Me.chkActive_First_IP_Camera.UseVisualStyleBackColor = True
        '
        'lblIPCamera_IP1
        '
        Me.lblIPCamera_IP1.Location = New System.Drawing.Point(8, 48)
        Me.lblIPCamera_IP1.Name = "lblIPCamera_IP1"
        Me.lblIPCamera_IP1.Size = New System.Drawing.Size(204, 24)
        Me.lblIPCamera_IP1.TabIndex = 1
        Me.lblIPCamera_IP1.Text = "IP :"
        '
        'txtIPCamera_IP1
        '
        Me.txtIPCamera_IP1.Location = New System.Drawing.Point(216, 48)
        Me.txtIPCamera_IP1.Name = "txtIPCamera_IP1"
        Me.txtIPCamera_IP1.Size = New System.Drawing.Size(150, 22)
        Me.txtIPCamera_IP1.TabIndex = 2
        '
        'lblIPCamera_Port1
        '
        Me.lblIPCamera_Port1.Location = New System.Drawing.Point(8, 76)
        Me.lblIPCamera_Port1.Name = "lblIPCamera_Port1"
        Me.lblIPCamera_Port1.Size = New System.Drawing.Size(204, 24)
        Me.lblIPCamera_Port1.TabIndex = 3
        Me.lblIPCamera_Port1.Text = "Port :"
        '
        'txtIPCamera_Port1
        '
        Me.txtIPCamera_Port1.Location = New System.Drawing.Point(216, 76)
        Me.txtIPCamera_Port1.Name = "txtIPCamera_Port1"
        Me.txtIPCamera_Port1.Size = New System.Drawing.Size(150, 22)
        Me.txtIPCamera_Port1.TabIndex = 4
        '
        'lblIPCamera_User1
        '
        Me.lblIPCamera_User1.Location = New System.Drawing.Point(8, 104)
        Me.lblIPCamera_User1.Name = "lblIPCamera_User1"
        Me.lblIPCamera_User1.Size = New System.Drawing.Size(204, 24)
        Me.lblIPCamera_User1.TabIndex = 5
        Me.lblIPCamera_User1.Text = "User :"
        '
        'txtIPCamera_User1
        '
        Me.txtIPCamera_User1.Location = New System.Drawing.Point(216, 104)
        Me.txtIPCamera_User1.Name = "txtIPCamera_User1"
        Me.txtIPCamera_User1.Size = New System.Drawing.Size(150, 22)
        Me.txtIPCamera_User1.TabIndex = 6
        '
        'lblIPCamera_Pass1
        '
        Me.lblIPCamera_Pass1.Location = New System.Drawing.Point(8, 132)
        Me.lblIPCamera_Pass1.Name = "lblIPCamera_Pass1"
        Me.lblIPCamera_Pass1.Size = New System.Drawing.Size(204, 24)
        Me.lblIPCamera_Pass1.TabIndex = 7
        Me.lblIPCamera_Pass1.Text = "Password :"
        '
        'txtIPCamera_Pass1
        '
        Me.txtIPCamera_Pass1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtIPCamera_Pass1.Location = New System.Drawing.Point(216, 132)
        Me.txtIPCamera_Pass1.Name = "txtIPCamera_Pass1"
        Me.txtIPCamera_Pass1.Size = New System.Drawing.Size(150, 22)
        Me.txtIPCamera_Pass1.TabIndex = 8
        '
        'grpIP2
        '
        Me.grpIP2.Controls.Add(Me.chkActive_Second_IP_Camera)
        Me.grpIP2.Controls.Add(Me.lblIPCamera_IP2)
        Me.grpIP2.Controls.Add(Me.txtIPCamera_IP2)
        Me.grpIP2.Controls.Add(Me.lblIPCamera_Port2)
        Me.grpIP2.Controls.Add(Me.txtIPCamera_Port2)
        Me.grpIP2.Controls.Add(Me.lblIPCamera_User2)
        Me.grpIP2.Controls.Add(Me.txtIPCamera_User2)
        Me.grpIP2.Controls.Add(Me.lblIPCamera_Pass2)
        Me.grpIP2.Controls.Add(Me.txtIPCamera_Pass2)
        Me.grpIP2.Location = New System.Drawing.Point(8, 190)
        Me.grpIP2.Name = "grpIP2"
        Me.grpIP2.Size = New System.Drawing.Size(374, 166)
        Me.grpIP2.TabIndex = 1
        Me.grpIP2.Text = "IP Camera 2"
        '
        'chkActive_Second_IP_Camera
        '
        Me.chkActive_Second_IP_Camera.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Second_IP_Camera.Name = "chkActive_Second_IP_Camera"
        Me.chkActive_Second_IP_Camera.Size = New System.Drawing.Size(358, 24)
        Me.chkActive_Second_IP_Camera.TabIndex = 0
        Me.chkActive_Second_IP_Camera.Text = "Active Second IP Camera"
        Me.chkActive_Second_IP_Camera.UseVisualStyleBackColor = True
        '
        'lblIPCamera_IP2
        '
        Me.lblIPCamera_IP2.Location = New System.Drawing.Point(8, 48)
        Me.lblIPCamera_IP2.Name = "lblIPCamera_IP2"
        Me.lblIPCamera_IP2.Size = New System.Drawing.Size(204, 24)
        Me.lblIPCamera_IP2.TabIndex = 1
        Me.lblIPCamera_IP2.Text = "IP :"
        '
        'txtIPCamera_IP2
        '
        Me.txtIPCamera_IP2.Location = New System.Drawing.Point(216, 48)
        Me.txtIPCamera_IP2.Name = "txtIPCamera_IP2"
        Me.txtIPCamera_IP2.Size = New System.Drawing.Size(150, 22)
        Me.txtIPCamera_IP2.TabIndex = 2
        '
        'lblIPCamera_Port2
        '
        Me.lblIPCamera_Port2.Location = New System.Drawing.Point(8, 76)
        Me.lblIPCamera_Port2.Name = "lblIPCamera_Port2"
        Me.lblIPCamera_Port2.Size = New System.Drawing.Size(204, 24)
        Me.lblIPCamera_Port2.TabIndex = 3
        Me.lblIPCamera_Port2.Text = "Port :"
        '
        'txtIPCamera_Port2
        '
        Me.txtIPCamera_Port2.Location = New System.Drawing.Point(216, 76)
        Me.txtIPCamera_Port2.Name = "txtIPCamera_Port2"
        Me.txtIPCamera_Port2.Size = New System.Drawing.Size(150, 22)
        Me.txtIPCamera_Port2.TabIndex = 4
        '
        'lblIPCamera_User2
        '
        Me.lblIPCamera_User2.Location = New System.Drawing.Point(8, 104)
        Me.lblIPCamera_User2.Name = "lblIPCamera_User2"
        Me.lblIPCamera_User2.Size = New System.Drawing.Size(204, 24)
        Me.lblIPCamera_User2.TabIndex = 5
        Me.lblIPCamera_User2.Text = "User :"
        '
        'txtIPCamera_User2
        '
        Me.txtIPCamera_User2.Location = New System.Drawing.Point(216, 104)
        Me.txtIPCamera_User2.Name = "txtIPCamera_User2"
        Me.txtIPCamera_User2.Size = New System.Drawing.Size(150, 22)
        Me.txtIPCamera_User2.TabIndex = 6
        '
        'lblIPCamera_Pass2
        '
        Me.lblIPCamera_Pass2.Location = New System.Drawing.Point(8, 132)
        Me.lblIPCamera_Pass2.Name = "lblIPCamera_Pass2"
        Me.lblIPCamera_Pass2.Size = New System.Drawing.Size(204, 24)
        Me.lblIPCamera_Pass2.TabIndex = 7
        Me.lblIPCamera_Pass2.Text = "Password :"
        '
        'txtIPCamera_Pass2
        '
        Me.txtIPCamera_Pass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtIPCamera_Pass2.Location = New System.Drawing.Point(216, 132)
        Me.txtIPCamera_Pass2.Name = "txtIPCamera_Pass2"
        Me.txtIPCamera_Pass2.Size = New System.Drawing.Size(150, 22)
        Me.txtIPCamera_Pass2.TabIndex = 8
        '
        'grpIP3
        '
        Me.grpIP3.Controls.Add(Me.chkActive_Third_IP_Camera)
        Me.grpIP3.Controls.Add(Me.lblIPCamera_IP3)
        Me.grpIP3.Controls.Add(Me.txtIPCamera_IP3)
        Me.grpIP3.Controls.Add(Me.lblIPCamera_Port3)
        Me.grpIP3.Controls.Add(Me.txtIPCamera_Port3)
        Me.grpIP3.Controls.Add(Me.lblIPCamera_User3)
        Me.grpIP3.Controls.Add(Me.txtIPCamera_User3)
        Me.grpIP3.Controls.Add(Me.lblIPCamera_Pass3)
        Me.grpIP3.Controls.Add(Me.txtIPCamera_Pass3)
        Me.grpIP3.Location = New System.Drawing.Point(390, 20)
        Me.grpIP3.Name = "grpIP3"
        Me.grpIP3.Size = New System.Drawing.Size(374, 166)
        Me.grpIP3.TabIndex = 2
        Me.grpIP3.Text = "IP Camera 3"
        '
        'chkActive_Third_IP_Camera
        '
        Me.chkActive_Third_IP_Camera.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Third_IP_Camera.Name = "chkActive_Third_IP_Camera"
        Me.chkActive_Third_IP_Camera.Size = New System.Drawing.Size(358, 24)
        Me.chkActive_Third_IP_Camera.TabIndex = 0
        Me.chkActive_Third_IP_Camera.Text = "Active Third IP Camera"
        Me.chkActive_Third_IP_Camera.UseVisualStyleBackColor = True
        '
        'lblIPCamera_IP3
        '
        Me.lblIPCamera_IP3.Location = New System.Drawing.Point(8, 48)
        Me.lblIPCamera_IP3.Name = "lblIPCamera_IP3"
        Me.lblIPCamera_IP3.Size = New System.Drawing.Size(204, 24)
        Me.lblIPCamera_IP3.TabIndex = 1
        Me.lblIPCamera_IP3.Text = "IP :"
        '
        'txtIPCamera_IP3
        '
        Me.txtIPCamera_IP3.Location = New System.Drawing.Point(216, 48)
        Me.txtIPCamera_IP3.Name = "txtIPCamera_IP3"
        Me.txtIPCamera_IP3.Size = New System.Drawing.Size(150, 22)
        Me.txtIPCamera_IP3.TabIndex = 2
        '
        'lblIPCamera_Port3
        '
        Me.lblIPCamera_Port3.Location = New System.Drawing.Point(8, 76)
        Me.lblIPCamera_Port3.Name = "lblIPCamera_Port3"
        Me.lblIPCamera_Port3.Size = New System.Drawing.Size(204, 24)
        Me.lblIPCamera_Port3.TabIndex = 3
        Me.lblIPCamera_Port3.Text = "Port :"
        '
        'txtIPCamera_Port3
        '
        Me.txtIPCamera_Port3.Location = New System.Drawing.Point(216, 76)
        Me.txtIPCamera_Port3.Name = "txtIPCamera_Port3"
        Me.txtIPCamera_Port3.Size = New System.Drawing.Size(150, 22)
        Me.txtIPCamera_Port3.TabIndex = 4
        '
        'lblIPCamera_User3
        '
        Me.lblIPCamera_User3.Location = New System.Drawing.Point(8, 104)
        Me.lblIPCamera_User3.Name = "lblIPCamera_User3"
        Me.lblIPCamera_User3.Size = New System.Drawing.Size(204, 24)
        Me.lblIPCamera_User3.TabIndex = 5
        Me.lblIPCamera_User3.Text = "User :"
        '
        'txtIPCamera_User3
        '
        Me.txtIPCamera_User3.Location = New System.Drawing.Point(216, 104)
        Me.txtIPCamera_User3.Name = "txtIPCamera_User3"
        Me.txtIPCamera_User3.Size = New System.Drawing.Size(150, 22)
        Me.txtIPCamera_User3.TabIndex = 6
        '
        'lblIPCamera_Pass3
        '
        Me.lblIPCamera_Pass3.Location = New System.Drawing.Point(8, 132)
        Me.lblIPCamera_Pass3.Name = "lblIPCamera_Pass3"
        Me.lblIPCamera_Pass3.Size = New System.Drawing.Size(204, 24)
        Me.lblIPCamera_Pass3.TabIndex = 7
        Me.lblIPCamera_Pass3.Text = "Password :"
        '
        'txtIPCamera_Pass3
        '
        Me.txtIPCamera_Pass3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtIPCamera_Pass3.Location = New System.Drawing.Point(216, 132)
        Me.txtIPCamera_Pass3.Name = "txtIPCamera_Pass3"
        Me.txtIPCamera_Pass3.Size = New System.Drawing.Size(150, 22)
        Me.txtIPCamera_Pass3.TabIndex = 8
        '
        'grpIP4
        '
        Me.grpIP4.Controls.Add(Me.chkActive_Four_IP_Camera)
        Me.grpIP4.Controls.Add(Me.lblIPCamera_IP4)
        Me.grpIP4.Controls.Add(Me.txtIPCamera_IP4)
        Me.grpIP4.Controls.Add(Me.lblIPCamera_Port4)
        Me.grpIP4.Controls.Add(Me.txtIPCamera_Port4)
        Me.grpIP4.Controls.Add(Me.lblIPCamera_User4)
        Me.grpIP4.Controls.Add(Me.txtIPCamera_User4)
        Me.grpIP4.Controls.Add(Me.lblIPCamera_Pass4)
        Me.grpIP4.Controls.Add(Me.txtIPCamera_Pass4)
        Me.grpIP4.Location = New System.Drawing.Point(390, 190)
        Me.grpIP4.Name = "grpIP4"
        Me.grpIP4.Size = New System.Drawing.Size(374, 166)
        Me.grpIP4.TabIndex = 3
        Me.grpIP4.Text = "IP Camera 4"
        '
        'chkActive_Four_IP_Camera
        '
        Me.chkActive_Four_IP_Camera.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Four_IP_Camera.Name = "chkActive_Four_IP_Camera"
        Me.chkActive_Four_IP_Camera.Size = New System.Drawing.Size(358, 24)
        Me.chkActive_Four_IP_Camera.TabIndex = 0
        Me.chkActive_Four_IP_Camera.Text = "Active Four IP Camera"
        Me.chkActive_Four_IP_Camera.UseVisualStyleBackColor = True
        '
        'lblIPCamera_IP4
        '
        Me.lblIPCamera_IP4.Location = New System.Drawing.Point(8, 48)
        Me.lblIPCamera_IP4.Name = "lblIPCamera_IP4"
        Me.lblIPCamera_IP4.Size = New System.Drawing.Size(204, 24)
        Me.lblIPCamera_IP4.TabIndex = 1
        Me.lblIPCamera_IP4.Text = "IP :"
        '
        'txtIPCamera_IP4
        '
        Me.txtIPCamera_IP4.Location = New System.Drawing.Point(216, 48)
        Me.txtIPCamera_IP4.Name = "txtIPCamera_IP4"
        Me.txtIPCamera_IP4.Size = New System.Drawing.Size(150, 22)
        Me.txtIPCamera_IP4.TabIndex = 2
        '
        'lblIPCamera_Port4
        '
        Me.lblIPCamera_Port4.Location = New System.Drawing.Point(8, 76)
        Me.lblIPCamera_Port4.Name = "lblIPCamera_Port4"
        Me.lblIPCamera_Port4.Size = New System.Drawing.Size(204, 24)
        Me.lblIPCamera_Port4.TabIndex = 3
        Me.lblIPCamera_Port4.Text = "Port :"
        '
        'txtIPCamera_Port4
        '
        Me.txtIPCamera_Port4.Location = New System.Drawing.Point(216, 76)
        Me.txtIPCamera_Port4.Name = "txtIPCamera_Port4"
        Me.txtIPCamera_Port4.Size = New System.Drawing.Size(150, 22)
        Me.txtIPCamera_Port4.TabIndex = 4
        '
        'lblIPCamera_User4
        '
        Me.lblIPCamera_User4.Location = New System.Drawing.Point(8, 104)
        Me.lblIPCamera_User4.Name = "lblIPCamera_User4"
        Me.lblIPCamera_User4.Size = New System.Drawing.Size(204, 24)
        Me.lblIPCamera_User4.TabIndex = 5
        Me.lblIPCamera_User4.Text = "User :"
        '
        'txtIPCamera_User4
        '
        Me.txtIPCamera_User4.Location = New System.Drawing.Point(216, 104)
        Me.txtIPCamera_User4.Name = "txtIPCamera_User4"
        Me.txtIPCamera_User4.Size = New System.Drawing.Size(150, 22)
        Me.txtIPCamera_User4.TabIndex = 6
        '
        'lblIPCamera_Pass4
        '
        Me.lblIPCamera_Pass4.Location = New System.Drawing.Point(8, 132)
        Me.lblIPCamera_Pass4.Name = "lblIPCamera_Pass4"
        Me.lblIPCamera_Pass4.Size = New System.Drawing.Size(204, 24)
        Me.lblIPCamera_Pass4.TabIndex = 7
        Me.lblIPCamera_Pass4.Text = "Password :"
        '
        'txtIPCamera_Pass4
        '
        Me.txtIPCamera_Pass4.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtIPCamera_Pass4.Location = New System.Drawing.Point(216, 132)
        Me.txtIPCamera_Pass4.Name = "txtIPCamera_Pass4"
        Me.txtIPCamera_Pass4.Size = New System.Drawing.Size(150, 22)
        Me.txtIPCamera_Pass4.TabIndex = 8
        '
        'grpRTSP_Camera_Setting
        '
        Me.grpRTSP_Camera_Setting.Controls.Add(Me.grpRTSP1)
        Me.grpRTSP_Camera_Setting.Controls.Add(Me.grpRTSP2)
        Me.grpRTSP_Camera_Setting.Controls.Add(Me.grpRTSP3)
        Me.grpRTSP_Camera_Setting.Controls.Add(Me.grpRTSP4)
        Me.grpRTSP_Camera_Setting.Location = New System.Drawing.Point(8, 166)
        Me.grpRTSP_Camera_Setting.Name = "grpRTSP_Camera_Setting"
        Me.grpRTSP_Camera_Setting.Size = New System.Drawing.Size(772, 370)
        Me.grpRTSP_Camera_Setting.TabIndex = 4
        Me.grpRTSP_Camera_Setting.Text = "RTSP Camera Setting"
        Me.grpRTSP_Camera_Setting.Visible = False
        '
        'grpRTSP1
        '
        Me.grpRTSP1.Controls.Add(Me.chkActive_First_RTSP_Camera)
        Me.grpRTSP1.Controls.Add(Me.lblRTSPCamera_Link1)
        Me.grpRTSP1.Controls.Add(Me.txtRTSPCamera_Link1)
        Me.grpRTSP1.Location = New System.Drawing.Point(8, 20)
        Me.grpRTSP1.Name = "grpRTSP1"
        Me.grpRTSP1.Size = New System.Drawing.Size(374, 110)
        Me.grpRTSP1.TabIndex = 0
        Me.grpRTSP1.Text = "RTSP Camera 1"
        '
        'chkActive_First_RTSP_Camera
        '
        Me.chkActive_First_RTSP_Camera.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_First_RTSP_Camera.Name = "chkActive_First_RTSP_Camera"
        Me.chkActive_First_RTSP_Camera.Size = New System.Drawing.Size(358, 24)
        Me.chkActive_First_RTSP_Camera.TabIndex = 0
        Me.chkActive_First_RTSP_Camera.Text = "Active First RTSP Camera"
        Me.chkActive_First_RTSP_Camera.UseVisualStyleBackColor = True
        '
        'lblRTSPCamera_Link1
        '
        Me.lblRTSPCamera_Link1.Location = New System.Drawing.Point(8, 48)
        Me.lblRTSPCamera_Link1.Name = "lblRTSPCamera_Link1"
        Me.lblRTSPCamera_Link1.Size = New System.Drawing.Size(358, 24)
        Me.lblRTSPCamera_Link1.TabIndex = 1
        Me.lblRTSPCamera_Link1.Text = "RTSP Link :"
        '
        'txtRTSPCamera_Link1
        '
        Me.txtRTSPCamera_Link1.Location = New System.Drawing.Point(8, 76)
        Me.txtRTSPCamera_Link1.Name = "txtRTSPCamera_Link1"
        Me.txtRTSPCamera_Link1.Size = New System.Drawing.Size(358, 22)
        Me.txtRTSPCamera_Link1.TabIndex = 2
        '
        'grpRTSP2
        '
        Me.grpRTSP2.Controls.Add(Me.chkActive_Second_RTSP_Camera)
        Me.grpRTSP2.Controls.Add(Me.lblRTSPCamera_Link2)
        Me.grpRTSP2.Controls.Add(Me.txtRTSPCamera_Link2)
        Me.grpRTSP2.Location = New System.Drawing.Point(8, 134)
        Me.grpRTSP2.Name = "grpRTSP2"
        Me.grpRTSP2.Size = New System.Drawing.Size(374, 110)
        Me.grpRTSP2.TabIndex = 1
        Me.grpRTSP2.Text = "RTSP Camera 2"
        '
        'chkActive_Second_RTSP_Camera
        '
        Me.chkActive_Second_RTSP_Camera.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Second_RTSP_Camera.Name = "chkActive_Second_RTSP_Camera"
        Me.chkActive_Second_RTSP_Camera.Size = New System.Drawing.Size(358, 24)
        Me.chkActive_Second_RTSP_Camera.TabIndex = 0
        Me.chkActive_Second_RTSP_Camera.Text = "Active Second RTSP Camera"
        Me.chkActive_Second_RTSP_Camera.UseVisualStyleBackColor = True
        '
        'lblRTSPCamera_Link2
        '
        Me.lblRTSPCamera_Link2.Location = New System.Drawing.Point(8, 48)
        Me.lblRTSPCamera_Link2.Name = "lblRTSPCamera_Link2"
        Me.lblRTSPCamera_Link2.Size = New System.Drawing.Size(358, 24)
        Me.lblRTSPCamera_Link2.TabIndex = 1
        Me.lblRTSPCamera_Link2.Text = "RTSP Link :"
        '
        'txtRTSPCamera_Link2
        '
        Me.txtRTSPCamera_Link2.Location = New System.Drawing.Point(8, 76)
        Me.txtRTSPCamera_Link2.Name = "txtRTSPCamera_Link2"
        Me.txtRTSPCamera_Link2.Size = New System.Drawing.Size(358, 22)
        Me.txtRTSPCamera_Link2.TabIndex = 2
        '
        'grpRTSP3
        '
        Me.grpRTSP3.Controls.Add(Me.chkActive_Third_RTSP_Camera)
        Me.grpRTSP3.Controls.Add(Me.lblRTSPCamera_Link3)
        Me.grpRTSP3.Controls.Add(Me.txtRTSPCamera_Link3)
        Me.grpRTSP3.Location = New System.Drawing.Point(8, 248)
        Me.grpRTSP3.Name = "grpRTSP3"
        Me.grpRTSP3.Size = New System.Drawing.Size(374, 110)
        Me.grpRTSP3.TabIndex = 2
        Me.grpRTSP3.Text = "RTSP Camera 3"
        '
        'chkActive_Third_RTSP_Camera
        '
        Me.chkActive_Third_RTSP_Camera.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Third_RTSP_Camera.Name = "chkActive_Third_RTSP_Camera"
        Me.chkActive_Third_RTSP_Camera.Size = New System.Drawing.Size(358, 24)
        Me.chkActive_Third_RTSP_Camera.TabIndex = 0
        Me.chkActive_Third_RTSP_Camera.Text = "Active Third RTSP Camera"
        Me.chkActive_Third_RTSP_Camera.UseVisualStyleBackColor = True
        '
        'lblRTSPCamera_Link3
        '
        Me.lblRTSPCamera_Link3.Location = New System.Drawing.Point(8, 48)
        Me.lblRTSPCamera_Link3.Name = "lblRTSPCamera_Link3"
        Me.lblRTSPCamera_Link3.Size = New System.Drawing.Size(358, 24)
        Me.lblRTSPCamera_Link3.TabIndex = 1
        Me.lblRTSPCamera_Link3.Text = "RTSP Link :"
        '
        'txtRTSPCamera_Link3
        '
        Me.txtRTSPCamera_Link3.Location = New System.Drawing.Point(8, 76)
        Me.txtRTSPCamera_Link3.Name = "txtRTSPCamera_Link3"
        Me.txtRTSPCamera_Link3.Size = New System.Drawing.Size(358, 22)
        Me.txtRTSPCamera_Link3.TabIndex = 2
        '
        'grpRTSP4
        '
        Me.grpRTSP4.Controls.Add(Me.chkActive_Four_RTSP_Camera)
        Me.grpRTSP4.Controls.Add(Me.lblRTSPCamera_Link4)
        Me.grpRTSP4.Controls.Add(Me.txtRTSPCamera_Link4)
        Me.grpRTSP4.Location = New System.Drawing.Point(390, 20)
        Me.grpRTSP4.Name = "grpRTSP4"
        Me.grpRTSP4.Size = New System.Drawing.Size(374, 110)
        Me.grpRTSP4.TabIndex = 3
        Me.grpRTSP4.Text = "RTSP Camera 4"
        '
        'chkActive_Four_RTSP_Camera
        '
        Me.chkActive_Four_RTSP_Camera.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Four_RTSP_Camera.Name = "chkActive_Four_RTSP_Camera"
        Me.chkActive_Four_RTSP_Camera.Size = New System.Drawing.Size(358, 24)
        Me.chkActive_Four_RTSP_Camera.TabIndex = 0
        Me.chkActive_Four_RTSP_Camera.Text = "Active Four RTSP Camera"
        Me.chkActive_Four_RTSP_Camera.UseVisualStyleBackColor = True
        '
        'lblRTSPCamera_Link4
        '
        Me.lblRTSPCamera_Link4.Location = New System.Drawing.Point(8, 48)
        Me.lblRTSPCamera_Link4.Name = "lblRTSPCamera_Link4"
        Me.lblRTSPCamera_Link4.Size = New System.Drawing.Size(358, 24)
        Me.lblRTSPCamera_Link4.TabIndex = 1
        Me.lblRTSPCamera_Link4.Text = "RTSP Link :"
        '
        'txtRTSPCamera_Link4
        '
        Me.txtRTSPCamera_Link4.Location = New System.Drawing.Point(8, 76)
        Me.txtRTSPCamera_Link4.Name = "txtRTSPCamera_Link4"
        Me.txtRTSPCamera_Link4.Size = New System.Drawing.Size(358, 22)
        Me.txtRTSPCamera_Link4.TabIndex = 2
        '
        'grpOtherSetting
        '
        Me.grpOtherSetting.Controls.Add(Me.GroupBox2)
        Me.grpOtherSetting.Controls.Add(Me.GrpImage_Crop_Facility)
        Me.grpOtherSetting.Location = New System.Drawing.Point(206, 26)
        Me.grpOtherSetting.Name = "grpOtherSetting"
        Me.grpOtherSetting.Size = New System.Drawing.Size(788, 550)
        Me.grpOtherSetting.TabIndex = 5
        Me.grpOtherSetting.Text = "Other Setting"
        Me.grpOtherSetting.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkActive_Image_Capture_Mandatory)
        Me.GroupBox2.Controls.Add(Me.chkActive_Image_Capture_Mandatory_CAM1)
        Me.GroupBox2.Controls.Add(Me.chkActive_Image_Capture_Mandatory_CAM2)
        Me.GroupBox2.Controls.Add(Me.chkActive_Image_Capture_Mandatory_CAM3)
        Me.GroupBox2.Controls.Add(Me.chkActive_Image_Capture_Mandatory_CAM4)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 20)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(382, 166)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.Text = "Image Capture Mandatory"
        '
        'chkActive_Image_Capture_Mandatory
        '
        Me.chkActive_Image_Capture_Mandatory.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Image_Capture_Mandatory.Name = "chkActive_Image_Capture_Mandatory"
        Me.chkActive_Image_Capture_Mandatory.Size = New System.Drawing.Size(366, 24)
        Me.chkActive_Image_Capture_Mandatory.TabIndex = 0
        Me.chkActive_Image_Capture_Mandatory.Text = "Active Image Capture Mandatory"
        Me.chkActive_Image_Capture_Mandatory.UseVisualStyleBackColor = True
        Me.chkActive_Image_Capture_Mandatory.Visible = False
        '
        'chkActive_Image_Capture_Mandatory_CAM1
        '
        Me.chkActive_Image_Capture_Mandatory_CAM1.Location = New System.Drawing.Point(8, 48)
        Me.chkActive_Image_Capture_Mandatory_CAM1.Name = "chkActive_Image_Capture_Mandatory_CAM1"
        Me.chkActive_Image_Capture_Mandatory_CAM1.Size = New System.Drawing.Size(366, 24)
        Me.chkActive_Image_Capture_Mandatory_CAM1.TabIndex = 1
        Me.chkActive_Image_Capture_Mandatory_CAM1.Text = "Camera 1"
        Me.chkActive_Image_Capture_Mandatory_CAM1.UseVisualStyleBackColor = True
        '
        'chkActive_Image_Capture_Mandatory_CAM2
        '
        Me.chkActive_Image_Capture_Mandatory_CAM2.Location = New System.Drawing.Point(8, 76)
        Me.chkActive_Image_Capture_Mandatory_CAM2.Name = "chkActive_Image_Capture_Mandatory_CAM2"
        Me.chkActive_Image_Capture_Mandatory_CAM2.Size = New System.Drawing.Size(366, 24)
        Me.chkActive_Image_Capture_Mandatory_CAM2.TabIndex = 2
        Me.chkActive_Image_Capture_Mandatory_CAM2.Text = "Camera 2"
        Me.chkActive_Image_Capture_Mandatory_CAM2.UseVisualStyleBackColor = True
        '
        'chkActive_Image_Capture_Mandatory_CAM3
        '
        Me.chkActive_Image_Capture_Mandatory_CAM3.Location = New System.Drawing.Point(8, 104)
        Me.chkActive_Image_Capture_Mandatory_CAM3.Name = "chkActive_Image_Capture_Mandatory_CAM3"
        Me.chkActive_Image_Capture_Mandatory_CAM3.Size = New System.Drawing.Size(366, 24)
        Me.chkActive_Image_Capture_Mandatory_CAM3.TabIndex = 3
        Me.chkActive_Image_Capture_Mandatory_CAM3.Text = "Camera 3"
        Me.chkActive_Image_Capture_Mandatory_CAM3.UseVisualStyleBackColor = True
        '
        'chkActive_Image_Capture_Mandatory_CAM4
        '
        Me.chkActive_Image_Capture_Mandatory_CAM4.Location = New System.Drawing.Point(8, 132)
        Me.chkActive_Image_Capture_Mandatory_CAM4.Name = "chkActive_Image_Capture_Mandatory_CAM4"
        Me.chkActive_Image_Capture_Mandatory_CAM4.Size = New System.Drawing.Size(366, 24)
        Me.chkActive_Image_Capture_Mandatory_CAM4.TabIndex = 4
        Me.chkActive_Image_Capture_Mandatory_CAM4.Text = "Camera 4"
        Me.chkActive_Image_Capture_Mandatory_CAM4.UseVisualStyleBackColor = True
        '
        'GrpImage_Crop_Facility
        '
        Me.GrpImage_Crop_Facility.Controls.Add(Me.Label1)
        Me.GrpImage_Crop_Facility.Controls.Add(Me.chkActive_Cam1_Crop_Facility)
        Me.GrpImage_Crop_Facility.Controls.Add(Me.btnSetCam1CropArea)
        Me.GrpImage_Crop_Facility.Controls.Add(Me.chkCompress_Cam1_Crop_Image)
        Me.GrpImage_Crop_Facility.Controls.Add(Me.chkActive_Cam2_Crop_Facility)
        Me.GrpImage_Crop_Facility.Controls.Add(Me.btnSetCam2CropArea)
        Me.GrpImage_Crop_Facility.Controls.Add(Me.chkCompress_Cam2_Crop_Image)
        Me.GrpImage_Crop_Facility.Controls.Add(Me.chkActive_Cam3_Crop_Facility)
        Me.GrpImage_Crop_Facility.Controls.Add(Me.btnSetCam3CropArea)
        Me.GrpImage_Crop_Facility.Controls.Add(Me.chkCompress_Cam3_Crop_Image)
        Me.GrpImage_Crop_Facility.Controls.Add(Me.chkActive_Cam4_Crop_Facility)
        Me.GrpImage_Crop_Facility.Controls.Add(Me.btnSetCam4CropArea)
        Me.GrpImage_Crop_Facility.Controls.Add(Me.chkCompress_Cam4_Crop_Image)
        Me.GrpImage_Crop_Facility.Location = New System.Drawing.Point(398, 20)
        Me.GrpImage_Crop_Facility.Name = "GrpImage_Crop_Facility"
        Me.GrpImage_Crop_Facility.Size = New System.Drawing.Size(382, 416)
        Me.GrpImage_Crop_Facility.TabIndex = 1
        Me.GrpImage_Crop_Facility.Text = "Image Crop Facility"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(366, 34)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Click the corners of the area on the camera image, then Ok."
        '
        'chkActive_Cam1_Crop_Facility
        '
        Me.chkActive_Cam1_Crop_Facility.Location = New System.Drawing.Point(8, 58)
        Me.chkActive_Cam1_Crop_Facility.Name = "chkActive_Cam1_Crop_Facility"
        Me.chkActive_Cam1_Crop_Facility.Size = New System.Drawing.Size(366, 24)
        Me.chkActive_Cam1_Crop_Facility.TabIndex = 1
        Me.chkActive_Cam1_Crop_Facility.Text = "Active Cam1 Crop Facility"
        Me.chkActive_Cam1_Crop_Facility.UseVisualStyleBackColor = True
        '
        'btnSetCam1CropArea
        '
        Me.btnSetCam1CropArea.Location = New System.Drawing.Point(8, 86)
        Me.btnSetCam1CropArea.Name = "btnSetCam1CropArea"
        Me.btnSetCam1CropArea.Size = New System.Drawing.Size(200, 28)
        Me.btnSetCam1CropArea.TabIndex = 2
        Me.btnSetCam1CropArea.Text = "Set Cam1 Crop Area"
        Me.btnSetCam1CropArea.UseVisualStyleBackColor = True
        '
        'chkCompress_Cam1_Crop_Image
        '
        Me.chkCompress_Cam1_Crop_Image.Location = New System.Drawing.Point(8, 118)
        Me.chkCompress_Cam1_Crop_Image.Name = "chkCompress_Cam1_Crop_Image"
        Me.chkCompress_Cam1_Crop_Image.Size = New System.Drawing.Size(366, 24)
        Me.chkCompress_Cam1_Crop_Image.TabIndex = 3
        Me.chkCompress_Cam1_Crop_Image.Text = "Compress Cam1 Crop Image"
        Me.chkCompress_Cam1_Crop_Image.UseVisualStyleBackColor = True
        '
        'chkActive_Cam2_Crop_Facility
        '
        Me.chkActive_Cam2_Crop_Facility.Location = New System.Drawing.Point(8, 146)
        Me.chkActive_Cam2_Crop_Facility.Name = "chkActive_Cam2_Crop_Facility"
        Me.chkActive_Cam2_Crop_Facility.Size = New System.Drawing.Size(366, 24)
        Me.chkActive_Cam2_Crop_Facility.TabIndex = 4
        Me.chkActive_Cam2_Crop_Facility.Text = "Active Cam2 Crop Facility"
        Me.chkActive_Cam2_Crop_Facility.UseVisualStyleBackColor = True
        '
        'btnSetCam2CropArea
        '
        Me.btnSetCam2CropArea.Location = New System.Drawing.Point(8, 174)
        Me.btnSetCam2CropArea.Name = "btnSetCam2CropArea"
        Me.btnSetCam2CropArea.Size = New System.Drawing.Size(200, 28)
        Me.btnSetCam2CropArea.TabIndex = 5
        Me.btnSetCam2CropArea.Text = "Set Cam2 Crop Area"
        Me.btnSetCam2CropArea.UseVisualStyleBackColor = True
        '
        'chkCompress_Cam2_Crop_Image
        '
        Me.chkCompress_Cam2_Crop_Image.Location = New System.Drawing.Point(8, 206)
        Me.chkCompress_Cam2_Crop_Image.Name = "chkCompress_Cam2_Crop_Image"
        Me.chkCompress_Cam2_Crop_Image.Size = New System.Drawing.Size(366, 24)
        Me.chkCompress_Cam2_Crop_Image.TabIndex = 6
        Me.chkCompress_Cam2_Crop_Image.Text = "Compress Cam2 Crop Image"
        Me.chkCompress_Cam2_Crop_Image.UseVisualStyleBackColor = True
        '
        'chkActive_Cam3_Crop_Facility
        '
        Me.chkActive_Cam3_Crop_Facility.Location = New System.Drawing.Point(8, 234)
        Me.chkActive_Cam3_Crop_Facility.Name = "chkActive_Cam3_Crop_Facility"
        Me.chkActive_Cam3_Crop_Facility.Size = New System.Drawing.Size(366, 24)
        Me.chkActive_Cam3_Crop_Facility.TabIndex = 7
        Me.chkActive_Cam3_Crop_Facility.Text = "Active Cam3 Crop Facility"
        Me.chkActive_Cam3_Crop_Facility.UseVisualStyleBackColor = True
        '
        'btnSetCam3CropArea
        '
        Me.btnSetCam3CropArea.Location = New System.Drawing.Point(8, 262)
        Me.btnSetCam3CropArea.Name = "btnSetCam3CropArea"
        Me.btnSetCam3CropArea.Size = New System.Drawing.Size(200, 28)
        Me.btnSetCam3CropArea.TabIndex = 8
        Me.btnSetCam3CropArea.Text = "Set Cam3 Crop Area"
        Me.btnSetCam3CropArea.UseVisualStyleBackColor = True
        '
        'chkCompress_Cam3_Crop_Image
        '
        Me.chkCompress_Cam3_Crop_Image.Location = New System.Drawing.Point(8, 294)
        Me.chkCompress_Cam3_Crop_Image.Name = "chkCompress_Cam3_Crop_Image"
        Me.chkCompress_Cam3_Crop_Image.Size = New System.Drawing.Size(366, 24)
        Me.chkCompress_Cam3_Crop_Image.TabIndex = 9
        Me.chkCompress_Cam3_Crop_Image.Text = "Compress Cam3 Crop Image"
        Me.chkCompress_Cam3_Crop_Image.UseVisualStyleBackColor = True
        '
        'chkActive_Cam4_Crop_Facility
        '
        Me.chkActive_Cam4_Crop_Facility.Location = New System.Drawing.Point(8, 322)
        Me.chkActive_Cam4_Crop_Facility.Name = "chkActive_Cam4_Crop_Facility"
        Me.chkActive_Cam4_Crop_Facility.Size = New System.Drawing.Size(366, 24)
        Me.chkActive_Cam4_Crop_Facility.TabIndex = 10
        Me.chkActive_Cam4_Crop_Facility.Text = "Active Cam4 Crop Facility"
        Me.chkActive_Cam4_Crop_Facility.UseVisualStyleBackColor = True
        '
        'btnSetCam4CropArea
        '
        Me.btnSetCam4CropArea.Location = New System.Drawing.Point(8, 350)
        Me.btnSetCam4CropArea.Name = "btnSetCam4CropArea"
        Me.btnSetCam4CropArea.Size = New System.Drawing.Size(200, 28)
        Me.btnSetCam4CropArea.TabIndex = 11
        Me.btnSetCam4CropArea.Text = "Set Cam4 Crop Area"
        Me.btnSetCam4CropArea.UseVisualStyleBackColor = True
        '
        'chkCompress_Cam4_Crop_Image
        '
        Me.chkCompress_Cam4_Crop_Image.Location = New System.Drawing.Point(8, 382)
        Me.chkCompress_Cam4_Crop_Image.Name = "chkCompress_Cam4_Crop_Image"
        Me.chkCompress_Cam4_Crop_Image.Size = New System.Drawing.Size(366, 24)
        Me.chkCompress_Cam4_Crop_Image.TabIndex = 12
        Me.chkCompress_Cam4_Crop_Image.Text = "Compress Cam4 Crop Image"
        Me.chkCompress_Cam4_Crop_Image.UseVisualStyleBackColor = True
        '
        'FrmCCTV_Setting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.TrvReports)
        Me.Controls.Add(Me.lblSetting)
        Me.Controls.Add(Me.PnlFooter)
        Me.Controls.Add(Me.grpGeneral_Setting)
        Me.Controls.Add(Me.GrpCCTV)
        Me.Controls.Add(Me.grpOtherSetting)
        Me.KeyPreview = True
        Me.Name = "FrmCCTV_Setting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CCTV Setting"
        Me.GrpImage_Crop_Facility.ResumeLayout(False)
        Me.GrpImage_Crop_Facility.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpOtherSetting.ResumeLayout(False)
        Me.grpOtherSetting.PerformLayout()
        Me.grpRTSP4.ResumeLayout(False)
        Me.grpRTSP4.PerformLayout()
        Me.grpRTSP3.ResumeLayout(False)
        Me.grpRTSP3.PerformLayout()
        Me.grpRTSP2.ResumeLayout(False)
        Me.grpRTSP2.PerformLayout()
        Me.grpRTSP1.ResumeLayout(False)
        Me.grpRTSP1.PerformLayout()
        Me.grpRTSP_Camera_Setting.ResumeLayout(False)
        Me.grpRTSP_Camera_Setting.PerformLayout()
        Me.grpIP4.ResumeLayout(False)
        Me.grpIP4.PerformLayout()
        Me.grpIP3.ResumeLayout(False)
        Me.grpIP3.PerformLayout()
        Me.grpIP2.ResumeLayout(False)
        Me.grpIP2.PerformLayout()
        Me.grpIP1.ResumeLayout(False)
        Me.grpIP1.PerformLayout()
        Me.GrpIPCamera_Setting.ResumeLayout(False)
        Me.GrpIPCamera_Setting.PerformLayout()
        Me.pnlCam4.ResumeLayout(False)
        Me.pnlCam4.PerformLayout()
        Me.pnlCam3.ResumeLayout(False)
        Me.pnlCam3.PerformLayout()
        Me.pnlCam2.ResumeLayout(False)
        Me.pnlCam2.PerformLayout()
        Me.pnlCam1.ResumeLayout(False)
        Me.pnlCam1.PerformLayout()
        Me.grpDVR_Setting.ResumeLayout(False)
        Me.grpDVR_Setting.PerformLayout()
        Me.grpCCTV_Connection_Type.ResumeLayout(False)
        Me.grpCCTV_Connection_Type.PerformLayout()
        Me.GrpCCTV.ResumeLayout(False)
        Me.GrpCCTV.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.grpGeneral_Setting.ResumeLayout(False)
        Me.grpGeneral_Setting.PerformLayout()
        Me.PnlFooter.ResumeLayout(False)
        Me.PnlFooter.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
