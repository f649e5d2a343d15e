Namespace ZenmeVo
Partial Class FrmSMS_Email_Setting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSMS_Email_Setting))
        Me.btnMobile_No = New System.Windows.Forms.Button()
        Me.GrpGeneral_Setting = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chk_Enable_SMS_Email_On_Every_Weighment = New System.Windows.Forms.CheckBox()
        Me.chk_Send_SMS_EMail_Only_Finle_Weighment = New System.Windows.Forms.CheckBox()
        Me.chkActive_Check_Internet_Availability_Via_Ping = New System.Windows.Forms.CheckBox()
        Me.btnDisplayPendingEntryList = New System.Windows.Forms.Button()
        Me.btnDelete_SMS_Email_Entry = New System.Windows.Forms.Button()
        Me.btnDelete_All_OLD_Setting = New System.Windows.Forms.Button()
        Me.chkSend_Email_In_This_PC = New System.Windows.Forms.CheckBox()
        Me.lblLicense_Status = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btn_Active_SMS_License = New System.Windows.Forms.Button()
        Me.grpMobile_No_sub = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtMobile_No = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPerson_Name = New System.Windows.Forms.TextBox()
        Me.TabSMS_Mail_Setting2 = New System.Windows.Forms.TabPage()
        Me.grpSM_Setting1 = New System.Windows.Forms.GroupBox()
        Me.ChkActive_Truncate_SMS_Text = New System.Windows.Forms.CheckBox()
        Me.txt_SMS_Sent_By_lbl = New System.Windows.Forms.TextBox()
        Me.chk_SMS_Sent_By = New System.Windows.Forms.CheckBox()
        Me.chkActive_Daily_Summary_SMS = New System.Windows.Forms.CheckBox()
        Me.chk_Active_Send_SMS_On_Customer = New System.Windows.Forms.CheckBox()
        Me.chk_Field_Seprator_Require = New System.Windows.Forms.CheckBox()
        Me.ChkActive_Use_Mobile_No_List_Only_For_Summary_SMS = New System.Windows.Forms.CheckBox()
        Me.chkActive_SMS_Sending_Facility = New System.Windows.Forms.CheckBox()
        Me.chkActive_Send_SMS_On_Other_Three_No = New System.Windows.Forms.CheckBox()
        Me.chk_Active_Send_SMS_On_Supplier = New System.Windows.Forms.CheckBox()
        Me.grp_sub_Comport_setup = New System.Windows.Forms.GroupBox()
        Me.lblCom_Description = New System.Windows.Forms.Label()
        Me.txtSMS_Comp_Port_No = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbSMS_Buad_rate = New System.Windows.Forms.ComboBox()
        Me.lblBard_rate = New System.Windows.Forms.Label()
        Me.Lv_SMS = New System.Windows.Forms.ListView()
        Me.TabMobile_No_List = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEmail_Subject = New UserControlLibrery.NumericTextBox()
        Me.txtEmail_Attachment_File = New UserControlLibrery.NumericTextBox()
        Me.lblEmail_Attachment_File = New System.Windows.Forms.Label()
        Me.cmbSend_SMS_By_Dongle_Or_Web = New System.Windows.Forms.ComboBox()
        Me.lblEmail_Subject = New System.Windows.Forms.Label()
        Me.TabSMS_Setting = New System.Windows.Forms.TabControl()
        Me.TabSMS_Query_And_Formt = New System.Windows.Forms.TabPage()
        Me.chkSMS_Textbox_Edit = New System.Windows.Forms.CheckBox()
        Me.grdSMS = New System.Windows.Forms.DataGridView()
        Me.btnGenerate_SMS_Sample = New System.Windows.Forms.Button()
        Me.txtSMS_Format_Result = New System.Windows.Forms.TextBox()
        Me.lblSMS_Formt_Result = New System.Windows.Forms.Label()
        Me.txtSMS_Format = New System.Windows.Forms.TextBox()
        Me.lblSMS_Format = New System.Windows.Forms.Label()
        Me.txtSMS_Query = New System.Windows.Forms.TextBox()
        Me.lblSMS_Query = New System.Windows.Forms.Label()
        Me.TabSummary_SMS_Query = New System.Windows.Forms.TabPage()
        Me.chkModify_Summary_SMS_Query_Format = New System.Windows.Forms.CheckBox()
        Me.grd_SMS_Summary = New System.Windows.Forms.DataGridView()
        Me.btnGenerate_SMS_Summary_Sample = New System.Windows.Forms.Button()
        Me.txtSMS_Summary_Format_Result = New System.Windows.Forms.TextBox()
        Me.lblSMS_Summary_Formt_Result = New System.Windows.Forms.Label()
        Me.txtSMS_Summary_Format = New System.Windows.Forms.TextBox()
        Me.lblSMS_Summary_Format = New System.Windows.Forms.Label()
        Me.txtSMS_Summary_Query = New System.Windows.Forms.TextBox()
        Me.lblSMS_Summary_Query = New System.Windows.Forms.Label()
        Me.TabSMS_Send_By = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtMobile_No_Seprator = New System.Windows.Forms.TextBox()
        Me.btnTest_GSM_Modem = New System.Windows.Forms.Button()
        Me.btnTest_SMS = New System.Windows.Forms.Button()
        Me.lblWeb_SMS_Provider = New System.Windows.Forms.Label()
        Me.cmbWeb_SMS_Provider = New System.Windows.Forms.ComboBox()
        Me.grp_sub_Web_SMS_General = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtAPI_URL_For_WEB_SMS = New System.Windows.Forms.TextBox()
        Me.lblAPI_URL = New System.Windows.Forms.Label()
        Me.PnlFooter = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Pr = New System.Windows.Forms.ProgressBar()
        Me.TrvReports = New System.Windows.Forms.TreeView()
        Me.lblSetting = New System.Windows.Forms.Label()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.GrpEmail_Setting = New System.Windows.Forms.GroupBox()
        Me.TabEmail_Setting = New System.Windows.Forms.TabControl()
        Me.TabEmail_Mail_Setting = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChkActive_Send_Email_On_Supplier_EmailID = New System.Windows.Forms.CheckBox()
        Me.ChkActive_Send_Email_On_Customer_EmailID = New System.Windows.Forms.CheckBox()
        Me.chkActive_Email_Sending_Facility = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.chkActive_Send_Email_Daily_Summary_Excel_Sheet = New System.Windows.Forms.CheckBox()
        Me.TabSMTP_Setting = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.chkEmail_EnableSsl = New System.Windows.Forms.CheckBox()
        Me.txtEmail_SMTP = New System.Windows.Forms.TextBox()
        Me.lblEmail_SMTP = New System.Windows.Forms.Label()
        Me.txtEmail_Port = New System.Windows.Forms.TextBox()
        Me.lblEmail_Port = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFrom_Email_ID = New System.Windows.Forms.TextBox()
        Me.txtEmail_Password = New System.Windows.Forms.TextBox()
        Me.lblPass = New System.Windows.Forms.Label()
        Me.lblUser_Name = New System.Windows.Forms.Label()
        Me.txtEmail_User_Name = New System.Windows.Forms.TextBox()
        Me.TabEmail_ID_List = New System.Windows.Forms.TabPage()
        Me.Sub_grp_Email_ID_List = New System.Windows.Forms.GroupBox()
        Me.cmbEmail_ID_Type = New System.Windows.Forms.ComboBox()
        Me.txtEmailAdd = New System.Windows.Forms.TextBox()
        Me.Lv_Mail = New System.Windows.Forms.ListView()
        Me.lblMailAdd = New System.Windows.Forms.Label()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.TabMail_Query_Format = New System.Windows.Forms.TabPage()
        Me.btnGenerate_Email_Grid = New System.Windows.Forms.Button()
        Me.chkModify_Email_Query = New System.Windows.Forms.CheckBox()
        Me.grdEmail = New System.Windows.Forms.DataGridView()
        Me.txtEmail_Query = New System.Windows.Forms.RichTextBox()
        Me.txtEmail_Format = New System.Windows.Forms.RichTextBox()
        Me.lblEmail_Format = New System.Windows.Forms.Label()
        Me.lblEmail_Query = New System.Windows.Forms.Label()
        Me.btnPreView_Email = New System.Windows.Forms.Button()
        Me.TabSummary_Mail_Query = New System.Windows.Forms.TabPage()
        Me.btnGenerate_Summary_Email_Grid = New System.Windows.Forms.Button()
        Me.chkModify_Summary_Email_Query = New System.Windows.Forms.CheckBox()
        Me.grdSummary_Email = New System.Windows.Forms.DataGridView()
        Me.txtSummary_Email_Query = New System.Windows.Forms.RichTextBox()
        Me.lblSummary_Email_Query = New System.Windows.Forms.Label()
        Me.TabTest_Email = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblTareDate = New System.Windows.Forms.Label()
        Me.btnSend_Summary_Test_Mail = New System.Windows.Forms.Button()
        Me.DtpSummary_Test_Mail_Date = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnSend_Test_Mail = New System.Windows.Forms.Button()
        Me.btnEmail_Attachment_File = New System.Windows.Forms.Button()
        Me.GrpSMS_Setting = New System.Windows.Forms.GroupBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblInstruction = New System.Windows.Forms.Label()
        Me.GrpGeneral_Setting.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.grpMobile_No_sub.SuspendLayout()
        Me.TabSMS_Mail_Setting2.SuspendLayout()
        Me.grpSM_Setting1.SuspendLayout()
        Me.grp_sub_Comport_setup.SuspendLayout()
        Me.TabMobile_No_List.SuspendLayout()
        Me.TabSMS_Setting.SuspendLayout()
        Me.TabSMS_Query_And_Formt.SuspendLayout()
        CType(Me.grdSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSummary_SMS_Query.SuspendLayout()
        CType(Me.grd_SMS_Summary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSMS_Send_By.SuspendLayout()
        Me.grp_sub_Web_SMS_General.SuspendLayout()
        Me.PnlFooter.SuspendLayout()
        Me.GrpEmail_Setting.SuspendLayout()
        Me.TabEmail_Setting.SuspendLayout()
        Me.TabEmail_Mail_Setting.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabSMTP_Setting.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabEmail_ID_List.SuspendLayout()
        Me.Sub_grp_Email_ID_List.SuspendLayout()
        Me.TabMail_Query_Format.SuspendLayout()
        CType(Me.grdEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSummary_Mail_Query.SuspendLayout()
        CType(Me.grdSummary_Email, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTest_Email.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrpSMS_Setting.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnMobile_No
        '
        Me.btnMobile_No.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMobile_No.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMobile_No.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMobile_No.Location = New System.Drawing.Point(648, 34)
        Me.btnMobile_No.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMobile_No.Name = "btnMobile_No"
        Me.btnMobile_No.Size = New System.Drawing.Size(84, 28)
        Me.btnMobile_No.TabIndex = 9
        Me.btnMobile_No.Text = "Add"
        Me.btnMobile_No.UseVisualStyleBackColor = True
        '
        'GrpGeneral_Setting
        '
        Me.GrpGeneral_Setting.Controls.Add(Me.GroupBox4)
        Me.GrpGeneral_Setting.Controls.Add(Me.chkActive_Check_Internet_Availability_Via_Ping)
        Me.GrpGeneral_Setting.Controls.Add(Me.btnDisplayPendingEntryList)
        Me.GrpGeneral_Setting.Controls.Add(Me.btnDelete_SMS_Email_Entry)
        Me.GrpGeneral_Setting.Controls.Add(Me.btnDelete_All_OLD_Setting)
        Me.GrpGeneral_Setting.Controls.Add(Me.chkSend_Email_In_This_PC)
        Me.GrpGeneral_Setting.Controls.Add(Me.lblLicense_Status)
        Me.GrpGeneral_Setting.Controls.Add(Me.Label15)
        Me.GrpGeneral_Setting.Controls.Add(Me.btn_Active_SMS_License)
        Me.GrpGeneral_Setting.Location = New System.Drawing.Point(279, 36)
        Me.GrpGeneral_Setting.Margin = New System.Windows.Forms.Padding(4)
        Me.GrpGeneral_Setting.Name = "GrpGeneral_Setting"
        Me.GrpGeneral_Setting.Padding = New System.Windows.Forms.Padding(4)
        Me.GrpGeneral_Setting.Size = New System.Drawing.Size(787, 647)
        Me.GrpGeneral_Setting.TabIndex = 24
        Me.GrpGeneral_Setting.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chk_Enable_SMS_Email_On_Every_Weighment)
        Me.GroupBox4.Controls.Add(Me.chk_Send_SMS_EMail_Only_Finle_Weighment)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 98)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(763, 101)
        Me.GroupBox4.TabIndex = 31
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Ticket Entry In SMS Table For Sending SMS and Email"
        Me.ToolTip1.SetToolTip(Me.GroupBox4, "IF Require to Send Email or SMS Per Weighment (Ticket) Then This Setting Need to" &
        " Active.")
        '
        'chk_Enable_SMS_Email_On_Every_Weighment
        '
        Me.chk_Enable_SMS_Email_On_Every_Weighment.AutoSize = True
        Me.chk_Enable_SMS_Email_On_Every_Weighment.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.chk_Enable_SMS_Email_On_Every_Weighment.Location = New System.Drawing.Point(11, 30)
        Me.chk_Enable_SMS_Email_On_Every_Weighment.Margin = New System.Windows.Forms.Padding(4)
        Me.chk_Enable_SMS_Email_On_Every_Weighment.Name = "chk_Enable_SMS_Email_On_Every_Weighment"
        Me.chk_Enable_SMS_Email_On_Every_Weighment.Size = New System.Drawing.Size(311, 24)
        Me.chk_Enable_SMS_Email_On_Every_Weighment.TabIndex = 10
        Me.chk_Enable_SMS_Email_On_Every_Weighment.Text = "Active : For Every Weighment"
        Me.ToolTip1.SetToolTip(Me.chk_Enable_SMS_Email_On_Every_Weighment, "SMS/Email On Every Weighment")
        Me.ToolTip2.SetToolTip(Me.chk_Enable_SMS_Email_On_Every_Weighment, "0")
        Me.chk_Enable_SMS_Email_On_Every_Weighment.UseVisualStyleBackColor = True
        '
        'chk_Send_SMS_EMail_Only_Finle_Weighment
        '
        Me.chk_Send_SMS_EMail_Only_Finle_Weighment.AutoSize = True
        Me.chk_Send_SMS_EMail_Only_Finle_Weighment.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.chk_Send_SMS_EMail_Only_Finle_Weighment.Location = New System.Drawing.Point(11, 58)
        Me.chk_Send_SMS_EMail_Only_Finle_Weighment.Margin = New System.Windows.Forms.Padding(4)
        Me.chk_Send_SMS_EMail_Only_Finle_Weighment.Name = "chk_Send_SMS_EMail_Only_Finle_Weighment"
        Me.chk_Send_SMS_EMail_Only_Finle_Weighment.Size = New System.Drawing.Size(451, 24)
        Me.chk_Send_SMS_EMail_Only_Finle_Weighment.TabIndex = 11
        Me.chk_Send_SMS_EMail_Only_Finle_Weighment.Text = "Active : Only Net-Weight (Final) Weighment"
        Me.ToolTip1.SetToolTip(Me.chk_Send_SMS_EMail_Only_Finle_Weighment, "Send SMS/Email Only Net-Weight (Final) Weighment")
        Me.ToolTip2.SetToolTip(Me.chk_Send_SMS_EMail_Only_Finle_Weighment, "0")
        Me.chk_Send_SMS_EMail_Only_Finle_Weighment.UseVisualStyleBackColor = True
        '
        'chkActive_Check_Internet_Availability_Via_Ping
        '
        Me.chkActive_Check_Internet_Availability_Via_Ping.AutoSize = True
        Me.chkActive_Check_Internet_Availability_Via_Ping.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.chkActive_Check_Internet_Availability_Via_Ping.Location = New System.Drawing.Point(18, 52)
        Me.chkActive_Check_Internet_Availability_Via_Ping.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActive_Check_Internet_Availability_Via_Ping.Name = "chkActive_Check_Internet_Availability_Via_Ping"
        Me.chkActive_Check_Internet_Availability_Via_Ping.Size = New System.Drawing.Size(651, 24)
        Me.chkActive_Check_Internet_Availability_Via_Ping.TabIndex = 30
        Me.chkActive_Check_Internet_Availability_Via_Ping.Text = "Active : Check Internet Availability Via Ping [www.google.com]"
        Me.ToolTip1.SetToolTip(Me.chkActive_Check_Internet_Availability_Via_Ping, "Send SMS/Email Only Net-Weight (Finle) Weighment")
        Me.ToolTip2.SetToolTip(Me.chkActive_Check_Internet_Availability_Via_Ping, "0")
        Me.chkActive_Check_Internet_Availability_Via_Ping.UseVisualStyleBackColor = True
        '
        'btnDisplayPendingEntryList
        '
        Me.btnDisplayPendingEntryList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDisplayPendingEntryList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDisplayPendingEntryList.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDisplayPendingEntryList.Location = New System.Drawing.Point(479, 230)
        Me.btnDisplayPendingEntryList.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDisplayPendingEntryList.Name = "btnDisplayPendingEntryList"
        Me.btnDisplayPendingEntryList.Size = New System.Drawing.Size(219, 55)
        Me.btnDisplayPendingEntryList.TabIndex = 29
        Me.btnDisplayPendingEntryList.Text = "View Pending SMS / Email "
        Me.ToolTip1.SetToolTip(Me.btnDisplayPendingEntryList, "We Can Delete Pending All SMS/Email Slip entry")
        Me.btnDisplayPendingEntryList.UseVisualStyleBackColor = True
        '
        'btnDelete_SMS_Email_Entry
        '
        Me.btnDelete_SMS_Email_Entry.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete_SMS_Email_Entry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete_SMS_Email_Entry.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelete_SMS_Email_Entry.Location = New System.Drawing.Point(266, 230)
        Me.btnDelete_SMS_Email_Entry.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDelete_SMS_Email_Entry.Name = "btnDelete_SMS_Email_Entry"
        Me.btnDelete_SMS_Email_Entry.Size = New System.Drawing.Size(205, 55)
        Me.btnDelete_SMS_Email_Entry.TabIndex = 28
        Me.btnDelete_SMS_Email_Entry.Text = "Delete SMS/Email Entry"
        Me.ToolTip1.SetToolTip(Me.btnDelete_SMS_Email_Entry, "We Can Delete Pending All SMS/Email Slip entry")
        Me.btnDelete_SMS_Email_Entry.UseVisualStyleBackColor = True
        '
        'btnDelete_All_OLD_Setting
        '
        Me.btnDelete_All_OLD_Setting.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete_All_OLD_Setting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete_All_OLD_Setting.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelete_All_OLD_Setting.Location = New System.Drawing.Point(51, 230)
        Me.btnDelete_All_OLD_Setting.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDelete_All_OLD_Setting.Name = "btnDelete_All_OLD_Setting"
        Me.btnDelete_All_OLD_Setting.Size = New System.Drawing.Size(205, 55)
        Me.btnDelete_All_OLD_Setting.TabIndex = 27
        Me.btnDelete_All_OLD_Setting.Text = "Delete All OLD Setting"
        Me.ToolTip1.SetToolTip(Me.btnDelete_All_OLD_Setting, "Delete All SMSEmail Setting, then we can set again all setting again")
        Me.btnDelete_All_OLD_Setting.UseVisualStyleBackColor = True
        '
        'chkSend_Email_In_This_PC
        '
        Me.chkSend_Email_In_This_PC.AutoSize = True
        Me.chkSend_Email_In_This_PC.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSend_Email_In_This_PC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkSend_Email_In_This_PC.Location = New System.Drawing.Point(18, 23)
        Me.chkSend_Email_In_This_PC.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSend_Email_In_This_PC.Name = "chkSend_Email_In_This_PC"
        Me.chkSend_Email_In_This_PC.Size = New System.Drawing.Size(664, 24)
        Me.chkSend_Email_In_This_PC.TabIndex = 12
        Me.chkSend_Email_In_This_PC.Text = "Send SMS/Email in This Computer [ Save this Setting in Local Pc ]"
        Me.ToolTip1.SetToolTip(Me.chkSend_Email_In_This_PC, "Tickmark this setting if this is Computer send SMS and Email.")
        Me.ToolTip2.SetToolTip(Me.chkSend_Email_In_This_PC, "0")
        Me.chkSend_Email_In_This_PC.UseVisualStyleBackColor = True
        '
        'lblLicense_Status
        '
        Me.lblLicense_Status.Font = New System.Drawing.Font("Courier New", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicense_Status.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLicense_Status.Location = New System.Drawing.Point(12, 428)
        Me.lblLicense_Status.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLicense_Status.Name = "lblLicense_Status"
        Me.lblLicense_Status.Size = New System.Drawing.Size(762, 48)
        Me.lblLicense_Status.TabIndex = 5
        Me.lblLicense_Status.Text = "License Status"
        Me.lblLicense_Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(171, 332)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(421, 20)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Please Active License For Your SMS Facility"
        '
        'btn_Active_SMS_License
        '
        Me.btn_Active_SMS_License.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Active_SMS_License.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Active_SMS_License.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_Active_SMS_License.Location = New System.Drawing.Point(262, 370)
        Me.btn_Active_SMS_License.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Active_SMS_License.Name = "btn_Active_SMS_License"
        Me.btn_Active_SMS_License.Size = New System.Drawing.Size(223, 43)
        Me.btn_Active_SMS_License.TabIndex = 4
        Me.btn_Active_SMS_License.Text = "Active License"
        Me.btn_Active_SMS_License.UseVisualStyleBackColor = True
        '
        'grpMobile_No_sub
        '
        Me.grpMobile_No_sub.Controls.Add(Me.btnMobile_No)
        Me.grpMobile_No_sub.Controls.Add(Me.Label11)
        Me.grpMobile_No_sub.Controls.Add(Me.txtMobile_No)
        Me.grpMobile_No_sub.Controls.Add(Me.Label12)
        Me.grpMobile_No_sub.Controls.Add(Me.txtPerson_Name)
        Me.grpMobile_No_sub.Location = New System.Drawing.Point(4, 4)
        Me.grpMobile_No_sub.Margin = New System.Windows.Forms.Padding(4)
        Me.grpMobile_No_sub.Name = "grpMobile_No_sub"
        Me.grpMobile_No_sub.Padding = New System.Windows.Forms.Padding(4)
        Me.grpMobile_No_sub.Size = New System.Drawing.Size(747, 270)
        Me.grpMobile_No_sub.TabIndex = 0
        Me.grpMobile_No_sub.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(372, 16)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(109, 20)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Mobile No:"
        '
        'txtMobile_No
        '
        Me.txtMobile_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMobile_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobile_No.Location = New System.Drawing.Point(372, 38)
        Me.txtMobile_No.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMobile_No.Name = "txtMobile_No"
        Me.txtMobile_No.Size = New System.Drawing.Size(251, 24)
        Me.txtMobile_No.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(8, 16)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(129, 20)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Person Name:"
        '
        'txtPerson_Name
        '
        Me.txtPerson_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPerson_Name.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtPerson_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPerson_Name.Location = New System.Drawing.Point(8, 38)
        Me.txtPerson_Name.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPerson_Name.Name = "txtPerson_Name"
        Me.txtPerson_Name.Size = New System.Drawing.Size(315, 24)
        Me.txtPerson_Name.TabIndex = 7
        '
        'TabSMS_Mail_Setting2
        '
        Me.TabSMS_Mail_Setting2.Controls.Add(Me.grpSM_Setting1)
        Me.TabSMS_Mail_Setting2.Location = New System.Drawing.Point(4, 25)
        Me.TabSMS_Mail_Setting2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabSMS_Mail_Setting2.Name = "TabSMS_Mail_Setting2"
        Me.TabSMS_Mail_Setting2.Size = New System.Drawing.Size(761, 596)
        Me.TabSMS_Mail_Setting2.TabIndex = 3
        Me.TabSMS_Mail_Setting2.Text = "SMS Text Setting"
        Me.TabSMS_Mail_Setting2.UseVisualStyleBackColor = True
        '
        'grpSM_Setting1
        '
        Me.grpSM_Setting1.Controls.Add(Me.ChkActive_Truncate_SMS_Text)
        Me.grpSM_Setting1.Controls.Add(Me.txt_SMS_Sent_By_lbl)
        Me.grpSM_Setting1.Controls.Add(Me.chk_SMS_Sent_By)
        Me.grpSM_Setting1.Controls.Add(Me.chkActive_Daily_Summary_SMS)
        Me.grpSM_Setting1.Controls.Add(Me.chk_Active_Send_SMS_On_Customer)
        Me.grpSM_Setting1.Controls.Add(Me.chk_Field_Seprator_Require)
        Me.grpSM_Setting1.Controls.Add(Me.ChkActive_Use_Mobile_No_List_Only_For_Summary_SMS)
        Me.grpSM_Setting1.Controls.Add(Me.chkActive_SMS_Sending_Facility)
        Me.grpSM_Setting1.Controls.Add(Me.chkActive_Send_SMS_On_Other_Three_No)
        Me.grpSM_Setting1.Controls.Add(Me.chk_Active_Send_SMS_On_Supplier)
        Me.grpSM_Setting1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpSM_Setting1.Location = New System.Drawing.Point(0, 0)
        Me.grpSM_Setting1.Margin = New System.Windows.Forms.Padding(4)
        Me.grpSM_Setting1.Name = "grpSM_Setting1"
        Me.grpSM_Setting1.Padding = New System.Windows.Forms.Padding(4)
        Me.grpSM_Setting1.Size = New System.Drawing.Size(761, 596)
        Me.grpSM_Setting1.TabIndex = 16
        Me.grpSM_Setting1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.grpSM_Setting1, "Charge ")
        Me.ToolTip2.SetToolTip(Me.grpSM_Setting1, "0")
        '
        'ChkActive_Truncate_SMS_Text
        '
        Me.ChkActive_Truncate_SMS_Text.AutoSize = True
        Me.ChkActive_Truncate_SMS_Text.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkActive_Truncate_SMS_Text.Location = New System.Drawing.Point(16, 259)
        Me.ChkActive_Truncate_SMS_Text.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkActive_Truncate_SMS_Text.Name = "ChkActive_Truncate_SMS_Text"
        Me.ChkActive_Truncate_SMS_Text.Size = New System.Drawing.Size(551, 24)
        Me.ChkActive_Truncate_SMS_Text.TabIndex = 32
        Me.ChkActive_Truncate_SMS_Text.Text = "Active : Truncate SMS Text [SMS Allow 160 Character]"
        Me.ToolTip2.SetToolTip(Me.ChkActive_Truncate_SMS_Text, "0")
        Me.ChkActive_Truncate_SMS_Text.UseVisualStyleBackColor = True
        '
        'txt_SMS_Sent_By_lbl
        '
        Me.txt_SMS_Sent_By_lbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SMS_Sent_By_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_SMS_Sent_By_lbl.Location = New System.Drawing.Point(180, 290)
        Me.txt_SMS_Sent_By_lbl.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_SMS_Sent_By_lbl.MaxLength = 15
        Me.txt_SMS_Sent_By_lbl.Name = "txt_SMS_Sent_By_lbl"
        Me.txt_SMS_Sent_By_lbl.Size = New System.Drawing.Size(138, 24)
        Me.txt_SMS_Sent_By_lbl.TabIndex = 19
        Me.ToolTip2.SetToolTip(Me.txt_SMS_Sent_By_lbl, "0")
        '
        'chk_SMS_Sent_By
        '
        Me.chk_SMS_Sent_By.AutoSize = True
        Me.chk_SMS_Sent_By.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.chk_SMS_Sent_By.Location = New System.Drawing.Point(16, 286)
        Me.chk_SMS_Sent_By.Margin = New System.Windows.Forms.Padding(4)
        Me.chk_SMS_Sent_By.Name = "chk_SMS_Sent_By"
        Me.chk_SMS_Sent_By.Size = New System.Drawing.Size(141, 24)
        Me.chk_SMS_Sent_By.TabIndex = 18
        Me.chk_SMS_Sent_By.Text = "SMS Sent By"
        Me.ToolTip1.SetToolTip(Me.chk_SMS_Sent_By, "SMS Send By")
        Me.ToolTip2.SetToolTip(Me.chk_SMS_Sent_By, "0")
        Me.chk_SMS_Sent_By.UseVisualStyleBackColor = True
        '
        'chkActive_Daily_Summary_SMS
        '
        Me.chkActive_Daily_Summary_SMS.AutoSize = True
        Me.chkActive_Daily_Summary_SMS.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkActive_Daily_Summary_SMS.Location = New System.Drawing.Point(16, 210)
        Me.chkActive_Daily_Summary_SMS.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActive_Daily_Summary_SMS.Name = "chkActive_Daily_Summary_SMS"
        Me.chkActive_Daily_Summary_SMS.Size = New System.Drawing.Size(291, 24)
        Me.chkActive_Daily_Summary_SMS.TabIndex = 31
        Me.chkActive_Daily_Summary_SMS.Text = "Active : Daily Summary SMS"
        Me.ToolTip1.SetToolTip(Me.chkActive_Daily_Summary_SMS, "Send SMS for Daily Summary.")
        Me.ToolTip2.SetToolTip(Me.chkActive_Daily_Summary_SMS, "0")
        Me.chkActive_Daily_Summary_SMS.UseVisualStyleBackColor = True
        '
        'chk_Active_Send_SMS_On_Customer
        '
        Me.chk_Active_Send_SMS_On_Customer.AutoSize = True
        Me.chk_Active_Send_SMS_On_Customer.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Active_Send_SMS_On_Customer.Location = New System.Drawing.Point(16, 72)
        Me.chk_Active_Send_SMS_On_Customer.Margin = New System.Windows.Forms.Padding(4)
        Me.chk_Active_Send_SMS_On_Customer.Name = "chk_Active_Send_SMS_On_Customer"
        Me.chk_Active_Send_SMS_On_Customer.Size = New System.Drawing.Size(561, 24)
        Me.chk_Active_Send_SMS_On_Customer.TabIndex = 23
        Me.chk_Active_Send_SMS_On_Customer.Text = "Active : Send SMS On Customer Mobile No [From Master]"
        Me.ToolTip1.SetToolTip(Me.chk_Active_Send_SMS_On_Customer, "Send SMS On Customer Mobile No which is Preset on Customer Master.")
        Me.ToolTip2.SetToolTip(Me.chk_Active_Send_SMS_On_Customer, "0")
        Me.chk_Active_Send_SMS_On_Customer.UseVisualStyleBackColor = True
        '
        'chk_Field_Seprator_Require
        '
        Me.chk_Field_Seprator_Require.AutoSize = True
        Me.chk_Field_Seprator_Require.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Field_Seprator_Require.Location = New System.Drawing.Point(16, 150)
        Me.chk_Field_Seprator_Require.Margin = New System.Windows.Forms.Padding(4)
        Me.chk_Field_Seprator_Require.Name = "chk_Field_Seprator_Require"
        Me.chk_Field_Seprator_Require.Size = New System.Drawing.Size(381, 24)
        Me.chk_Field_Seprator_Require.TabIndex = 24
        Me.chk_Field_Seprator_Require.Text = "Active : SMS Field Seprator Require"
        Me.ToolTip2.SetToolTip(Me.chk_Field_Seprator_Require, "0")
        Me.chk_Field_Seprator_Require.UseVisualStyleBackColor = True
        '
        'ChkActive_Use_Mobile_No_List_Only_For_Summary_SMS
        '
        Me.ChkActive_Use_Mobile_No_List_Only_For_Summary_SMS.AutoSize = True
        Me.ChkActive_Use_Mobile_No_List_Only_For_Summary_SMS.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkActive_Use_Mobile_No_List_Only_For_Summary_SMS.Location = New System.Drawing.Point(16, 235)
        Me.ChkActive_Use_Mobile_No_List_Only_For_Summary_SMS.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkActive_Use_Mobile_No_List_Only_For_Summary_SMS.Name = "ChkActive_Use_Mobile_No_List_Only_For_Summary_SMS"
        Me.ChkActive_Use_Mobile_No_List_Only_For_Summary_SMS.Size = New System.Drawing.Size(511, 24)
        Me.ChkActive_Use_Mobile_No_List_Only_For_Summary_SMS.TabIndex = 30
        Me.ChkActive_Use_Mobile_No_List_Only_For_Summary_SMS.Text = "Active : Use Mobile No List Only For Summary SMS"
        Me.ToolTip1.SetToolTip(Me.ChkActive_Use_Mobile_No_List_Only_For_Summary_SMS, "In System Setting Mobile List used for Summary Only")
        Me.ToolTip2.SetToolTip(Me.ChkActive_Use_Mobile_No_List_Only_For_Summary_SMS, "0")
        Me.ChkActive_Use_Mobile_No_List_Only_For_Summary_SMS.UseVisualStyleBackColor = True
        '
        'chkActive_SMS_Sending_Facility
        '
        Me.chkActive_SMS_Sending_Facility.AutoSize = True
        Me.chkActive_SMS_Sending_Facility.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold)
        Me.chkActive_SMS_Sending_Facility.Location = New System.Drawing.Point(16, 32)
        Me.chkActive_SMS_Sending_Facility.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActive_SMS_Sending_Facility.Name = "chkActive_SMS_Sending_Facility"
        Me.chkActive_SMS_Sending_Facility.Size = New System.Drawing.Size(421, 24)
        Me.chkActive_SMS_Sending_Facility.TabIndex = 21
        Me.chkActive_SMS_Sending_Facility.Text = "Active : SMS/WhatsApp Sending Facility."
        Me.ToolTip1.SetToolTip(Me.chkActive_SMS_Sending_Facility, "When This Setting Active Then " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "System Start T" &
        "o Send : SMS/WhatsAPP Message." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.ToolTip2.SetToolTip(Me.chkActive_SMS_Sending_Facility, "0")
        Me.chkActive_SMS_Sending_Facility.UseVisualStyleBackColor = True
        '
        'chkActive_Send_SMS_On_Other_Three_No
        '
        Me.chkActive_Send_SMS_On_Other_Three_No.AutoSize = True
        Me.chkActive_Send_SMS_On_Other_Three_No.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkActive_Send_SMS_On_Other_Three_No.Location = New System.Drawing.Point(16, 123)
        Me.chkActive_Send_SMS_On_Other_Three_No.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActive_Send_SMS_On_Other_Three_No.Name = "chkActive_Send_SMS_On_Other_Three_No"
        Me.chkActive_Send_SMS_On_Other_Three_No.Size = New System.Drawing.Size(601, 24)
        Me.chkActive_Send_SMS_On_Other_Three_No.TabIndex = 27
        Me.chkActive_Send_SMS_On_Other_Three_No.Text = "Active : Send SMS On Other Three Mobile No [Entry Screen]"
        Me.ToolTip1.SetToolTip(Me.chkActive_Send_SMS_On_Other_Three_No, "On Weighment Entry Time Three Mobile No Entry Box Open For" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send SMS On that.")
        Me.ToolTip2.SetToolTip(Me.chkActive_Send_SMS_On_Other_Three_No, "0")
        Me.chkActive_Send_SMS_On_Other_Three_No.UseVisualStyleBackColor = True
        '
        'chk_Active_Send_SMS_On_Supplier
        '
        Me.chk_Active_Send_SMS_On_Supplier.AutoSize = True
        Me.chk_Active_Send_SMS_On_Supplier.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Active_Send_SMS_On_Supplier.Location = New System.Drawing.Point(16, 97)
        Me.chk_Active_Send_SMS_On_Supplier.Margin = New System.Windows.Forms.Padding(4)
        Me.chk_Active_Send_SMS_On_Supplier.Name = "chk_Active_Send_SMS_On_Supplier"
        Me.chk_Active_Send_SMS_On_Supplier.Size = New System.Drawing.Size(561, 24)
        Me.chk_Active_Send_SMS_On_Supplier.TabIndex = 28
        Me.chk_Active_Send_SMS_On_Supplier.Text = "Active : Send SMS On Supplier Mobile No [From Master]"
        Me.ToolTip1.SetToolTip(Me.chk_Active_Send_SMS_On_Supplier, "Send SMS On Supplier Mobile No which is Preset on Supplier Master.")
        Me.ToolTip2.SetToolTip(Me.chk_Active_Send_SMS_On_Supplier, "0")
        Me.chk_Active_Send_SMS_On_Supplier.UseVisualStyleBackColor = True
        '
        'grp_sub_Comport_setup
        '
        Me.grp_sub_Comport_setup.Controls.Add(Me.lblCom_Description)
        Me.grp_sub_Comport_setup.Controls.Add(Me.txtSMS_Comp_Port_No)
        Me.grp_sub_Comport_setup.Controls.Add(Me.Label4)
        Me.grp_sub_Comport_setup.Controls.Add(Me.cmbSMS_Buad_rate)
        Me.grp_sub_Comport_setup.Controls.Add(Me.lblBard_rate)
        Me.grp_sub_Comport_setup.Location = New System.Drawing.Point(12, 207)
        Me.grp_sub_Comport_setup.Margin = New System.Windows.Forms.Padding(4)
        Me.grp_sub_Comport_setup.Name = "grp_sub_Comport_setup"
        Me.grp_sub_Comport_setup.Padding = New System.Windows.Forms.Padding(4)
        Me.grp_sub_Comport_setup.Size = New System.Drawing.Size(664, 89)
        Me.grp_sub_Comport_setup.TabIndex = 25
        Me.grp_sub_Comport_setup.TabStop = False
        Me.grp_sub_Comport_setup.Text = "Comport Setup"
        '
        'lblCom_Description
        '
        Me.lblCom_Description.AutoSize = True
        Me.lblCom_Description.ForeColor = System.Drawing.Color.Red
        Me.lblCom_Description.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCom_Description.Location = New System.Drawing.Point(232, 23)
        Me.lblCom_Description.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCom_Description.Name = "lblCom_Description"
        Me.lblCom_Description.Size = New System.Drawing.Size(57, 17)
        Me.lblCom_Description.TabIndex = 2
        Me.lblCom_Description.Text = "(Exa: 1)"
        '
        'txtSMS_Comp_Port_No
        '
        Me.txtSMS_Comp_Port_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMS_Comp_Port_No.Location = New System.Drawing.Point(135, 20)
        Me.txtSMS_Comp_Port_No.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSMS_Comp_Port_No.Name = "txtSMS_Comp_Port_No"
        Me.txtSMS_Comp_Port_No.Size = New System.Drawing.Size(91, 22)
        Me.txtSMS_Comp_Port_No.TabIndex = 1
        Me.txtSMS_Comp_Port_No.Text = "1"
        Me.ToolTip2.SetToolTip(Me.txtSMS_Comp_Port_No, "0")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(12, 23)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 20)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "COM Port :"
        '
        'cmbSMS_Buad_rate
        '
        Me.cmbSMS_Buad_rate.FormattingEnabled = True
        Me.cmbSMS_Buad_rate.Items.AddRange(New Object() {"110", "300", "1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200", "230400", "460800", "921600"})
        Me.cmbSMS_Buad_rate.Location = New System.Drawing.Point(135, 52)
        Me.cmbSMS_Buad_rate.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbSMS_Buad_rate.Name = "cmbSMS_Buad_rate"
        Me.cmbSMS_Buad_rate.Size = New System.Drawing.Size(91, 24)
        Me.cmbSMS_Buad_rate.TabIndex = 3
        Me.cmbSMS_Buad_rate.Text = "9600"
        Me.ToolTip2.SetToolTip(Me.cmbSMS_Buad_rate, "0")
        '
        'lblBard_rate
        '
        Me.lblBard_rate.AutoSize = True
        Me.lblBard_rate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBard_rate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBard_rate.Location = New System.Drawing.Point(12, 55)
        Me.lblBard_rate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBard_rate.Name = "lblBard_rate"
        Me.lblBard_rate.Size = New System.Drawing.Size(112, 20)
        Me.lblBard_rate.TabIndex = 4
        Me.lblBard_rate.Text = "Baud Rate :"
        '
        'Lv_SMS
        '
        Me.Lv_SMS.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lv_SMS.FullRowSelect = True
        Me.Lv_SMS.GridLines = True
        Me.Lv_SMS.HideSelection = False
        Me.Lv_SMS.Location = New System.Drawing.Point(11, 73)
        Me.Lv_SMS.Margin = New System.Windows.Forms.Padding(4)
        Me.Lv_SMS.Name = "Lv_SMS"
        Me.Lv_SMS.Size = New System.Drawing.Size(724, 192)
        Me.Lv_SMS.TabIndex = 10
        Me.Lv_SMS.UseCompatibleStateImageBehavior = False
        Me.Lv_SMS.View = System.Windows.Forms.View.Details
        '
        'TabMobile_No_List
        '
        Me.TabMobile_No_List.Controls.Add(Me.Label2)
        Me.TabMobile_No_List.Controls.Add(Me.Lv_SMS)
        Me.TabMobile_No_List.Controls.Add(Me.grpMobile_No_sub)
        Me.TabMobile_No_List.Location = New System.Drawing.Point(4, 25)
        Me.TabMobile_No_List.Margin = New System.Windows.Forms.Padding(4)
        Me.TabMobile_No_List.Name = "TabMobile_No_List"
        Me.TabMobile_No_List.Padding = New System.Windows.Forms.Padding(4)
        Me.TabMobile_No_List.Size = New System.Drawing.Size(761, 596)
        Me.TabMobile_No_List.TabIndex = 1
        Me.TabMobile_No_List.Text = "Mobile No List"
        Me.TabMobile_No_List.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(4, 277)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(675, 33)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Note : when we use WhatsApp API to Send messge then we need to Add country code " & _
    "+ mobile no : 919876543210"
        '
        'txtEmail_Subject
        '
        Me.txtEmail_Subject.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail_Subject.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail_Subject.iAllowDecimal = True
        Me.txtEmail_Subject.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEmail_Subject.iFormat = "###########.00"
        Me.txtEmail_Subject.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtEmail_Subject.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtEmail_Subject.iMax = CType(0, Long)
        Me.txtEmail_Subject.iMin = CType(0, Long)
        Me.txtEmail_Subject.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iSimpleText
        Me.txtEmail_Subject.Location = New System.Drawing.Point(205, 20)
        Me.txtEmail_Subject.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmail_Subject.Name = "txtEmail_Subject"
        Me.txtEmail_Subject.Size = New System.Drawing.Size(387, 26)
        Me.txtEmail_Subject.TabIndex = 18
        Me.txtEmail_Subject.Text = "Test Mail"
        '
        'txtEmail_Attachment_File
        '
        Me.txtEmail_Attachment_File.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail_Attachment_File.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail_Attachment_File.iAllowDecimal = True
        Me.txtEmail_Attachment_File.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEmail_Attachment_File.iFormat = "###########.00"
        Me.txtEmail_Attachment_File.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtEmail_Attachment_File.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtEmail_Attachment_File.iMax = CType(0, Long)
        Me.txtEmail_Attachment_File.iMin = CType(0, Long)
        Me.txtEmail_Attachment_File.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iSimpleText
        Me.txtEmail_Attachment_File.Location = New System.Drawing.Point(205, 54)
        Me.txtEmail_Attachment_File.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmail_Attachment_File.Name = "txtEmail_Attachment_File"
        Me.txtEmail_Attachment_File.Size = New System.Drawing.Size(387, 26)
        Me.txtEmail_Attachment_File.TabIndex = 13
        '
        'lblEmail_Attachment_File
        '
        Me.lblEmail_Attachment_File.AutoSize = True
        Me.lblEmail_Attachment_File.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail_Attachment_File.ForeColor = System.Drawing.Color.Black
        Me.lblEmail_Attachment_File.Location = New System.Drawing.Point(35, 58)
        Me.lblEmail_Attachment_File.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmail_Attachment_File.Name = "lblEmail_Attachment_File"
        Me.lblEmail_Attachment_File.Size = New System.Drawing.Size(154, 20)
        Me.lblEmail_Attachment_File.TabIndex = 17
        Me.lblEmail_Attachment_File.Text = "Attachment File:"
        '
        'cmbSend_SMS_By_Dongle_Or_Web
        '
        Me.cmbSend_SMS_By_Dongle_Or_Web.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSend_SMS_By_Dongle_Or_Web.FormattingEnabled = True
        Me.cmbSend_SMS_By_Dongle_Or_Web.Items.AddRange(New Object() {"SMS Dongle", "Web Based SMS"})
        Me.cmbSend_SMS_By_Dongle_Or_Web.Location = New System.Drawing.Point(551, 12)
        Me.cmbSend_SMS_By_Dongle_Or_Web.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbSend_SMS_By_Dongle_Or_Web.Name = "cmbSend_SMS_By_Dongle_Or_Web"
        Me.cmbSend_SMS_By_Dongle_Or_Web.Size = New System.Drawing.Size(185, 24)
        Me.cmbSend_SMS_By_Dongle_Or_Web.TabIndex = 22
        Me.ToolTip2.SetToolTip(Me.cmbSend_SMS_By_Dongle_Or_Web, "0")
        Me.ToolTip1.SetToolTip(Me.cmbSend_SMS_By_Dongle_Or_Web, "Select Type of SMS Sending")
        '
        'lblEmail_Subject
        '
        Me.lblEmail_Subject.AutoSize = True
        Me.lblEmail_Subject.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail_Subject.ForeColor = System.Drawing.Color.Black
        Me.lblEmail_Subject.Location = New System.Drawing.Point(49, 22)
        Me.lblEmail_Subject.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmail_Subject.Name = "lblEmail_Subject"
        Me.lblEmail_Subject.Size = New System.Drawing.Size(143, 20)
        Me.lblEmail_Subject.TabIndex = 19
        Me.lblEmail_Subject.Text = "Email Subject :"
        '
        'TabSMS_Setting
        '
        Me.TabSMS_Setting.Controls.Add(Me.TabSMS_Mail_Setting2)
        Me.TabSMS_Setting.Controls.Add(Me.TabMobile_No_List)
        Me.TabSMS_Setting.Controls.Add(Me.TabSMS_Query_And_Formt)
        Me.TabSMS_Setting.Controls.Add(Me.TabSummary_SMS_Query)
        Me.TabSMS_Setting.Controls.Add(Me.TabSMS_Send_By)
        Me.TabSMS_Setting.Location = New System.Drawing.Point(9, 15)
        Me.TabSMS_Setting.Margin = New System.Windows.Forms.Padding(4)
        Me.TabSMS_Setting.Name = "TabSMS_Setting"
        Me.TabSMS_Setting.SelectedIndex = 0
        Me.TabSMS_Setting.Size = New System.Drawing.Size(769, 625)
        Me.TabSMS_Setting.TabIndex = 0
        '
        'TabSMS_Query_And_Formt
        '
        Me.TabSMS_Query_And_Formt.Controls.Add(Me.chkSMS_Textbox_Edit)
        Me.TabSMS_Query_And_Formt.Controls.Add(Me.grdSMS)
        Me.TabSMS_Query_And_Formt.Controls.Add(Me.btnGenerate_SMS_Sample)
        Me.TabSMS_Query_And_Formt.Controls.Add(Me.txtSMS_Format_Result)
        Me.TabSMS_Query_And_Formt.Controls.Add(Me.lblSMS_Formt_Result)
        Me.TabSMS_Query_And_Formt.Controls.Add(Me.txtSMS_Format)
        Me.TabSMS_Query_And_Formt.Controls.Add(Me.lblSMS_Format)
        Me.TabSMS_Query_And_Formt.Controls.Add(Me.txtSMS_Query)
        Me.TabSMS_Query_And_Formt.Controls.Add(Me.lblSMS_Query)
        Me.TabSMS_Query_And_Formt.Location = New System.Drawing.Point(4, 25)
        Me.TabSMS_Query_And_Formt.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabSMS_Query_And_Formt.Name = "TabSMS_Query_And_Formt"
        Me.TabSMS_Query_And_Formt.Size = New System.Drawing.Size(761, 596)
        Me.TabSMS_Query_And_Formt.TabIndex = 5
        Me.TabSMS_Query_And_Formt.Text = "SMS Query and Formt"
        Me.TabSMS_Query_And_Formt.UseVisualStyleBackColor = True
        '
        'chkSMS_Textbox_Edit
        '
        Me.chkSMS_Textbox_Edit.AutoSize = True
        Me.chkSMS_Textbox_Edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSMS_Textbox_Edit.Location = New System.Drawing.Point(530, 24)
        Me.chkSMS_Textbox_Edit.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSMS_Textbox_Edit.Name = "chkSMS_Textbox_Edit"
        Me.chkSMS_Textbox_Edit.Size = New System.Drawing.Size(208, 21)
        Me.chkSMS_Textbox_Edit.TabIndex = 19
        Me.chkSMS_Textbox_Edit.Text = "Modify SMS Query && Format"
        Me.ToolTip1.SetToolTip(Me.chkSMS_Textbox_Edit, "SMS Send By")
        Me.ToolTip2.SetToolTip(Me.chkSMS_Textbox_Edit, "0")
        Me.chkSMS_Textbox_Edit.UseVisualStyleBackColor = True
        '
        'grdSMS
        '
        Me.grdSMS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSMS.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdSMS.Location = New System.Drawing.Point(13, 154)
        Me.grdSMS.Margin = New System.Windows.Forms.Padding(4)
        Me.grdSMS.MultiSelect = False
        Me.grdSMS.Name = "grdSMS"
        Me.grdSMS.RowHeadersWidth = 51
        Me.grdSMS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSMS.Size = New System.Drawing.Size(727, 75)
        Me.grdSMS.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.grdSMS, "Table Column Load For Using for SMS format.")
        '
        'btnGenerate_SMS_Sample
        '
        Me.btnGenerate_SMS_Sample.Location = New System.Drawing.Point(575, 437)
        Me.btnGenerate_SMS_Sample.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGenerate_SMS_Sample.Name = "btnGenerate_SMS_Sample"
        Me.btnGenerate_SMS_Sample.Size = New System.Drawing.Size(164, 28)
        Me.btnGenerate_SMS_Sample.TabIndex = 14
        Me.btnGenerate_SMS_Sample.Text = "Generate SMS Sample"
        Me.ToolTip1.SetToolTip(Me.btnGenerate_SMS_Sample, "Generate SMS Text From SMS Format. and Load Table Column on Above Grid")
        Me.btnGenerate_SMS_Sample.UseVisualStyleBackColor = True
        '
        'txtSMS_Format_Result
        '
        Me.txtSMS_Format_Result.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMS_Format_Result.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMS_Format_Result.Location = New System.Drawing.Point(13, 473)
        Me.txtSMS_Format_Result.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSMS_Format_Result.Multiline = True
        Me.txtSMS_Format_Result.Name = "txtSMS_Format_Result"
        Me.txtSMS_Format_Result.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSMS_Format_Result.Size = New System.Drawing.Size(725, 83)
        Me.txtSMS_Format_Result.TabIndex = 13
        Me.ToolTip2.SetToolTip(Me.txtSMS_Format_Result, "0")
        Me.ToolTip1.SetToolTip(Me.txtSMS_Format_Result, "SMS Format which Goes on SMS " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "So Same Text Generate here.")
        '
        'lblSMS_Formt_Result
        '
        Me.lblSMS_Formt_Result.AutoSize = True
        Me.lblSMS_Formt_Result.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.lblSMS_Formt_Result.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSMS_Formt_Result.Location = New System.Drawing.Point(11, 452)
        Me.lblSMS_Formt_Result.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSMS_Formt_Result.Name = "lblSMS_Formt_Result"
        Me.lblSMS_Formt_Result.Size = New System.Drawing.Size(137, 17)
        Me.lblSMS_Formt_Result.TabIndex = 12
        Me.lblSMS_Formt_Result.Text = "SMS Format Result :"
        '
        'txtSMS_Format
        '
        Me.txtSMS_Format.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMS_Format.Enabled = False
        Me.txtSMS_Format.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMS_Format.Location = New System.Drawing.Point(13, 275)
        Me.txtSMS_Format.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSMS_Format.Multiline = True
        Me.txtSMS_Format.Name = "txtSMS_Format"
        Me.txtSMS_Format.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSMS_Format.Size = New System.Drawing.Size(725, 141)
        Me.txtSMS_Format.TabIndex = 11
        Me.ToolTip2.SetToolTip(Me.txtSMS_Format, "0")
        Me.ToolTip1.SetToolTip(Me.txtSMS_Format, "SMS Format String To Generate SMS." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Like Sample :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TKNO-[T" &
        "KNo], VehNo-[VehicleNo]...." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'lblSMS_Format
        '
        Me.lblSMS_Format.AutoSize = True
        Me.lblSMS_Format.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.lblSMS_Format.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSMS_Format.Location = New System.Drawing.Point(11, 254)
        Me.lblSMS_Format.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSMS_Format.Name = "lblSMS_Format"
        Me.lblSMS_Format.Size = New System.Drawing.Size(293, 17)
        Me.lblSMS_Format.TabIndex = 10
        Me.lblSMS_Format.Text = "SMS Format (Click Here For Default Format) :"
        Me.ToolTip1.SetToolTip(Me.lblSMS_Format, "Click On this Label for Default Format," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Text Box is Blank then Defa" &
        "ult format Load On click" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "So if You need Default Format then R" &
        "emove current format text then click.")
        '
        'txtSMS_Query
        '
        Me.txtSMS_Query.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMS_Query.Enabled = False
        Me.txtSMS_Query.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtSMS_Query.Location = New System.Drawing.Point(13, 49)
        Me.txtSMS_Query.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSMS_Query.Multiline = True
        Me.txtSMS_Query.Name = "txtSMS_Query"
        Me.txtSMS_Query.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSMS_Query.Size = New System.Drawing.Size(725, 97)
        Me.txtSMS_Query.TabIndex = 9
        Me.ToolTip2.SetToolTip(Me.txtSMS_Query, "0")
        Me.ToolTip1.SetToolTip(Me.txtSMS_Query, "SMS Query For Genrate SMS.")
        '
        'lblSMS_Query
        '
        Me.lblSMS_Query.AutoSize = True
        Me.lblSMS_Query.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.lblSMS_Query.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSMS_Query.Location = New System.Drawing.Point(13, 27)
        Me.lblSMS_Query.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSMS_Query.Name = "lblSMS_Query"
        Me.lblSMS_Query.Size = New System.Drawing.Size(250, 17)
        Me.lblSMS_Query.TabIndex = 8
        Me.lblSMS_Query.Text = "Query (Click Here For Default Query) :"
        Me.ToolTip1.SetToolTip(Me.lblSMS_Query, resources.GetString("lblSMS_Query.ToolTip"))
        '
        'TabSummary_SMS_Query
        '
        Me.TabSummary_SMS_Query.Controls.Add(Me.chkModify_Summary_SMS_Query_Format)
        Me.TabSummary_SMS_Query.Controls.Add(Me.grd_SMS_Summary)
        Me.TabSummary_SMS_Query.Controls.Add(Me.btnGenerate_SMS_Summary_Sample)
        Me.TabSummary_SMS_Query.Controls.Add(Me.txtSMS_Summary_Format_Result)
        Me.TabSummary_SMS_Query.Controls.Add(Me.lblSMS_Summary_Formt_Result)
        Me.TabSummary_SMS_Query.Controls.Add(Me.txtSMS_Summary_Format)
        Me.TabSummary_SMS_Query.Controls.Add(Me.lblSMS_Summary_Format)
        Me.TabSummary_SMS_Query.Controls.Add(Me.txtSMS_Summary_Query)
        Me.TabSummary_SMS_Query.Controls.Add(Me.lblSMS_Summary_Query)
        Me.TabSummary_SMS_Query.Location = New System.Drawing.Point(4, 25)
        Me.TabSummary_SMS_Query.Name = "TabSummary_SMS_Query"
        Me.TabSummary_SMS_Query.Size = New System.Drawing.Size(761, 596)
        Me.TabSummary_SMS_Query.TabIndex = 6
        Me.TabSummary_SMS_Query.Text = "Summary SMS Query"
        Me.TabSummary_SMS_Query.UseVisualStyleBackColor = True
        '
        'chkModify_Summary_SMS_Query_Format
        '
        Me.chkModify_Summary_SMS_Query_Format.AutoSize = True
        Me.chkModify_Summary_SMS_Query_Format.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkModify_Summary_SMS_Query_Format.Location = New System.Drawing.Point(470, 27)
        Me.chkModify_Summary_SMS_Query_Format.Margin = New System.Windows.Forms.Padding(4)
        Me.chkModify_Summary_SMS_Query_Format.Name = "chkModify_Summary_SMS_Query_Format"
        Me.chkModify_Summary_SMS_Query_Format.Size = New System.Drawing.Size(271, 21)
        Me.chkModify_Summary_SMS_Query_Format.TabIndex = 24
        Me.chkModify_Summary_SMS_Query_Format.Text = "Modify Summary SMS Query && Format"
        Me.ToolTip1.SetToolTip(Me.chkModify_Summary_SMS_Query_Format, "SMS Send By")
        Me.ToolTip2.SetToolTip(Me.chkModify_Summary_SMS_Query_Format, "0")
        Me.chkModify_Summary_SMS_Query_Format.UseVisualStyleBackColor = True
        '
        'grd_SMS_Summary
        '
        Me.grd_SMS_Summary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grd_SMS_Summary.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grd_SMS_Summary.Location = New System.Drawing.Point(16, 157)
        Me.grd_SMS_Summary.Margin = New System.Windows.Forms.Padding(4)
        Me.grd_SMS_Summary.MultiSelect = False
        Me.grd_SMS_Summary.Name = "grd_SMS_Summary"
        Me.grd_SMS_Summary.RowHeadersWidth = 51
        Me.grd_SMS_Summary.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grd_SMS_Summary.Size = New System.Drawing.Size(727, 75)
        Me.grd_SMS_Summary.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.grd_SMS_Summary, "Table Column Load For Using for SMS format.")
        '
        'btnGenerate_SMS_Summary_Sample
        '
        Me.btnGenerate_SMS_Summary_Sample.Location = New System.Drawing.Point(521, 440)
        Me.btnGenerate_SMS_Summary_Sample.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGenerate_SMS_Summary_Sample.Name = "btnGenerate_SMS_Summary_Sample"
        Me.btnGenerate_SMS_Summary_Sample.Size = New System.Drawing.Size(221, 28)
        Me.btnGenerate_SMS_Summary_Sample.TabIndex = 22
        Me.btnGenerate_SMS_Summary_Sample.Text = "Generate SMS Summ Sample"
        Me.ToolTip1.SetToolTip(Me.btnGenerate_SMS_Summary_Sample, "Generate SMS Text From SMS Format. and Load Table Column on Above Grid")
        Me.btnGenerate_SMS_Summary_Sample.UseVisualStyleBackColor = True
        '
        'txtSMS_Summary_Format_Result
        '
        Me.txtSMS_Summary_Format_Result.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMS_Summary_Format_Result.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMS_Summary_Format_Result.Location = New System.Drawing.Point(16, 476)
        Me.txtSMS_Summary_Format_Result.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSMS_Summary_Format_Result.Multiline = True
        Me.txtSMS_Summary_Format_Result.Name = "txtSMS_Summary_Format_Result"
        Me.txtSMS_Summary_Format_Result.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSMS_Summary_Format_Result.Size = New System.Drawing.Size(725, 83)
        Me.txtSMS_Summary_Format_Result.TabIndex = 21
        Me.ToolTip2.SetToolTip(Me.txtSMS_Summary_Format_Result, "0")
        Me.ToolTip1.SetToolTip(Me.txtSMS_Summary_Format_Result, "SMS Format which Goes on SMS " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "So Same Text Generate here.")
        '
        'lblSMS_Summary_Formt_Result
        '
        Me.lblSMS_Summary_Formt_Result.AutoSize = True
        Me.lblSMS_Summary_Formt_Result.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.lblSMS_Summary_Formt_Result.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSMS_Summary_Formt_Result.Location = New System.Drawing.Point(14, 455)
        Me.lblSMS_Summary_Formt_Result.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSMS_Summary_Formt_Result.Name = "lblSMS_Summary_Formt_Result"
        Me.lblSMS_Summary_Formt_Result.Size = New System.Drawing.Size(137, 17)
        Me.lblSMS_Summary_Formt_Result.TabIndex = 20
        Me.lblSMS_Summary_Formt_Result.Text = "SMS Format Result :"
        '
        'txtSMS_Summary_Format
        '
        Me.txtSMS_Summary_Format.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMS_Summary_Format.Enabled = False
        Me.txtSMS_Summary_Format.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMS_Summary_Format.Location = New System.Drawing.Point(16, 278)
        Me.txtSMS_Summary_Format.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSMS_Summary_Format.Multiline = True
        Me.txtSMS_Summary_Format.Name = "txtSMS_Summary_Format"
        Me.txtSMS_Summary_Format.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSMS_Summary_Format.Size = New System.Drawing.Size(725, 141)
        Me.txtSMS_Summary_Format.TabIndex = 19
        Me.ToolTip2.SetToolTip(Me.txtSMS_Summary_Format, "0")
        Me.ToolTip1.SetToolTip(Me.txtSMS_Summary_Format, "SMS Format String To Generate SMS." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Like Sample :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TKNO-[T" &
        "KNo], VehNo-[VehicleNo]...." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'lblSMS_Summary_Format
        '
        Me.lblSMS_Summary_Format.AutoSize = True
        Me.lblSMS_Summary_Format.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.lblSMS_Summary_Format.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSMS_Summary_Format.Location = New System.Drawing.Point(14, 257)
        Me.lblSMS_Summary_Format.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSMS_Summary_Format.Name = "lblSMS_Summary_Format"
        Me.lblSMS_Summary_Format.Size = New System.Drawing.Size(293, 17)
        Me.lblSMS_Summary_Format.TabIndex = 18
        Me.lblSMS_Summary_Format.Text = "SMS Format (Click Here For Default Format) :"
        Me.ToolTip1.SetToolTip(Me.lblSMS_Summary_Format, "Click On this Label for Default Format," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Text Box is Blank then Defa" &
        "ult format Load On click" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "So if You need Default Format then R" &
        "emove current format text then click.")
        '
        'txtSMS_Summary_Query
        '
        Me.txtSMS_Summary_Query.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMS_Summary_Query.Enabled = False
        Me.txtSMS_Summary_Query.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtSMS_Summary_Query.Location = New System.Drawing.Point(16, 52)
        Me.txtSMS_Summary_Query.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSMS_Summary_Query.Multiline = True
        Me.txtSMS_Summary_Query.Name = "txtSMS_Summary_Query"
        Me.txtSMS_Summary_Query.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSMS_Summary_Query.Size = New System.Drawing.Size(725, 97)
        Me.txtSMS_Summary_Query.TabIndex = 17
        Me.ToolTip2.SetToolTip(Me.txtSMS_Summary_Query, "0")
        Me.ToolTip1.SetToolTip(Me.txtSMS_Summary_Query, "SMS Query For Genrate SMS.")
        '
        'lblSMS_Summary_Query
        '
        Me.lblSMS_Summary_Query.AutoSize = True
        Me.lblSMS_Summary_Query.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.lblSMS_Summary_Query.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSMS_Summary_Query.Location = New System.Drawing.Point(20, 31)
        Me.lblSMS_Summary_Query.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSMS_Summary_Query.Name = "lblSMS_Summary_Query"
        Me.lblSMS_Summary_Query.Size = New System.Drawing.Size(350, 17)
        Me.lblSMS_Summary_Query.TabIndex = 16
        Me.lblSMS_Summary_Query.Text = "Summary SMS Query  (Click Here For Default Query) :"
        Me.ToolTip1.SetToolTip(Me.lblSMS_Summary_Query, resources.GetString("lblSMS_Summary_Query.ToolTip"))
        '
        'TabSMS_Send_By
        '
        Me.TabSMS_Send_By.Controls.Add(Me.Label8)
        Me.TabSMS_Send_By.Controls.Add(Me.Label5)
        Me.TabSMS_Send_By.Controls.Add(Me.txtMobile_No_Seprator)
        Me.TabSMS_Send_By.Controls.Add(Me.btnTest_GSM_Modem)
        Me.TabSMS_Send_By.Controls.Add(Me.btnTest_SMS)
        Me.TabSMS_Send_By.Controls.Add(Me.lblWeb_SMS_Provider)
        Me.TabSMS_Send_By.Controls.Add(Me.cmbWeb_SMS_Provider)
        Me.TabSMS_Send_By.Controls.Add(Me.cmbSend_SMS_By_Dongle_Or_Web)
        Me.TabSMS_Send_By.Controls.Add(Me.grp_sub_Web_SMS_General)
        Me.TabSMS_Send_By.Controls.Add(Me.grp_sub_Comport_setup)
        Me.TabSMS_Send_By.Location = New System.Drawing.Point(4, 25)
        Me.TabSMS_Send_By.Margin = New System.Windows.Forms.Padding(4)
        Me.TabSMS_Send_By.Name = "TabSMS_Send_By"
        Me.TabSMS_Send_By.Size = New System.Drawing.Size(761, 596)
        Me.TabSMS_Send_By.TabIndex = 4
        Me.TabSMS_Send_By.Text = "SMS Send By"
        Me.TabSMS_Send_By.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(274, 17)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(249, 20)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = " SMS/WhatsApp Seing By :"
        Me.ToolTip1.SetToolTip(Me.Label8, "SMS Seing Facility. Send SMS By ")
        Me.ToolTip2.SetToolTip(Me.Label8, "0")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(23, 135)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 14)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "Mobile No Separator :"
        Me.Label5.Visible = False
        '
        'txtMobile_No_Seprator
        '
        Me.txtMobile_No_Seprator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMobile_No_Seprator.Font = New System.Drawing.Font("Arial Black", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobile_No_Seprator.Location = New System.Drawing.Point(177, 132)
        Me.txtMobile_No_Seprator.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMobile_No_Seprator.Name = "txtMobile_No_Seprator"
        Me.txtMobile_No_Seprator.Size = New System.Drawing.Size(35, 24)
        Me.txtMobile_No_Seprator.TabIndex = 34
        Me.txtMobile_No_Seprator.Text = ";"
        Me.txtMobile_No_Seprator.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMobile_No_Seprator.Visible = False
        '
        'btnTest_GSM_Modem
        '
        Me.btnTest_GSM_Modem.Location = New System.Drawing.Point(12, 389)
        Me.btnTest_GSM_Modem.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTest_GSM_Modem.Name = "btnTest_GSM_Modem"
        Me.btnTest_GSM_Modem.Size = New System.Drawing.Size(147, 41)
        Me.btnTest_GSM_Modem.TabIndex = 31
        Me.btnTest_GSM_Modem.Text = "Test GSM Modem"
        Me.btnTest_GSM_Modem.UseVisualStyleBackColor = True
        '
        'btnTest_SMS
        '
        Me.btnTest_SMS.Location = New System.Drawing.Point(580, 389)
        Me.btnTest_SMS.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTest_SMS.Name = "btnTest_SMS"
        Me.btnTest_SMS.Size = New System.Drawing.Size(164, 41)
        Me.btnTest_SMS.TabIndex = 6
        Me.btnTest_SMS.Text = "Test SMS/WhatsApp"
        Me.btnTest_SMS.UseVisualStyleBackColor = True
        '
        'lblWeb_SMS_Provider
        '
        Me.lblWeb_SMS_Provider.AutoSize = True
        Me.lblWeb_SMS_Provider.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.lblWeb_SMS_Provider.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWeb_SMS_Provider.Location = New System.Drawing.Point(244, 48)
        Me.lblWeb_SMS_Provider.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblWeb_SMS_Provider.Name = "lblWeb_SMS_Provider"
        Me.lblWeb_SMS_Provider.Size = New System.Drawing.Size(279, 20)
        Me.lblWeb_SMS_Provider.TabIndex = 28
        Me.lblWeb_SMS_Provider.Text = "Web SMS/WhatsApp Provider :"
        Me.ToolTip2.SetToolTip(Me.lblWeb_SMS_Provider, "0")
        '
        'cmbWeb_SMS_Provider
        '
        Me.cmbWeb_SMS_Provider.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWeb_SMS_Provider.FormattingEnabled = True
        Me.cmbWeb_SMS_Provider.Items.AddRange(New Object() {"SMS Idea", "mysms.sms7", "mobileadz.in"})
        Me.cmbWeb_SMS_Provider.Location = New System.Drawing.Point(551, 46)
        Me.cmbWeb_SMS_Provider.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbWeb_SMS_Provider.Name = "cmbWeb_SMS_Provider"
        Me.cmbWeb_SMS_Provider.Size = New System.Drawing.Size(185, 24)
        Me.cmbWeb_SMS_Provider.TabIndex = 27
        Me.ToolTip2.SetToolTip(Me.cmbWeb_SMS_Provider, "0")
        Me.ToolTip1.SetToolTip(Me.cmbWeb_SMS_Provider, "Web SMS Provider")
        '
        'grp_sub_Web_SMS_General
        '
        Me.grp_sub_Web_SMS_General.Controls.Add(Me.Label1)
        Me.grp_sub_Web_SMS_General.Controls.Add(Me.txtAPI_URL_For_WEB_SMS)
        Me.grp_sub_Web_SMS_General.Controls.Add(Me.lblAPI_URL)
        Me.grp_sub_Web_SMS_General.Location = New System.Drawing.Point(12, 167)
        Me.grp_sub_Web_SMS_General.Margin = New System.Windows.Forms.Padding(4)
        Me.grp_sub_Web_SMS_General.Name = "grp_sub_Web_SMS_General"
        Me.grp_sub_Web_SMS_General.Padding = New System.Windows.Forms.Padding(4)
        Me.grp_sub_Web_SMS_General.Size = New System.Drawing.Size(732, 190)
        Me.grp_sub_Web_SMS_General.TabIndex = 32
        Me.grp_sub_Web_SMS_General.TabStop = False
        Me.grp_sub_Web_SMS_General.Text = "WEB API General Setting"
        Me.ToolTip1.SetToolTip(Me.grp_sub_Web_SMS_General, resources.GetString("grp_sub_Web_SMS_General.ToolTip"))
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(77, 167)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(362, 17)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Note: Set API Paramiter for ?Rec_Mob / ?Rec_Msg"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'txtAPI_URL_For_WEB_SMS
        '
        Me.txtAPI_URL_For_WEB_SMS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAPI_URL_For_WEB_SMS.Location = New System.Drawing.Point(80, 23)
        Me.txtAPI_URL_For_WEB_SMS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAPI_URL_For_WEB_SMS.Multiline = True
        Me.txtAPI_URL_For_WEB_SMS.Name = "txtAPI_URL_For_WEB_SMS"
        Me.txtAPI_URL_For_WEB_SMS.Size = New System.Drawing.Size(639, 141)
        Me.txtAPI_URL_For_WEB_SMS.TabIndex = 7
        Me.ToolTip2.SetToolTip(Me.txtAPI_URL_For_WEB_SMS, "0")
        Me.ToolTip1.SetToolTip(Me.txtAPI_URL_For_WEB_SMS, resources.GetString("txtAPI_URL_For_WEB_SMS.ToolTip"))
        '
        'lblAPI_URL
        '
        Me.lblAPI_URL.AutoSize = True
        Me.lblAPI_URL.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.lblAPI_URL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAPI_URL.Location = New System.Drawing.Point(8, 25)
        Me.lblAPI_URL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAPI_URL.Name = "lblAPI_URL"
        Me.lblAPI_URL.Size = New System.Drawing.Size(69, 17)
        Me.lblAPI_URL.TabIndex = 6
        Me.lblAPI_URL.Text = "API URL :"
        Me.ToolTip1.SetToolTip(Me.lblAPI_URL, resources.GetString("lblAPI_URL.ToolTip"))
        '
        'PnlFooter
        '
        Me.PnlFooter.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.PnlFooter.BackgroundImage = CType(resources.GetObject("PnlFooter.BackgroundImage"), System.Drawing.Image)
        Me.PnlFooter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlFooter.Controls.Add(Me.Button1)
        Me.PnlFooter.Controls.Add(Me.btnClose)
        Me.PnlFooter.Controls.Add(Me.btnSave)
        Me.PnlFooter.Controls.Add(Me.Pr)
        Me.PnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlFooter.Location = New System.Drawing.Point(0, 706)
        Me.PnlFooter.Margin = New System.Windows.Forms.Padding(4)
        Me.PnlFooter.Name = "PnlFooter"
        Me.PnlFooter.Size = New System.Drawing.Size(1071, 52)
        Me.PnlFooter.TabIndex = 27
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(307, 14)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(164, 28)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "Re Create View"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnClose.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Desktop
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(960, 9)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 34)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Desktop
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(852, 9)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 34)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Pr
        '
        Me.Pr.Location = New System.Drawing.Point(8, 6)
        Me.Pr.Margin = New System.Windows.Forms.Padding(4)
        Me.Pr.MarqueeAnimationSpeed = 0
        Me.Pr.Name = "Pr"
        Me.Pr.Size = New System.Drawing.Size(265, 39)
        Me.Pr.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.Pr.TabIndex = 0
        Me.Pr.Visible = False
        '
        'TrvReports
        '
        Me.TrvReports.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrvReports.Location = New System.Drawing.Point(-1, 1)
        Me.TrvReports.Margin = New System.Windows.Forms.Padding(4)
        Me.TrvReports.Name = "TrvReports"
        Me.TrvReports.Size = New System.Drawing.Size(275, 685)
        Me.TrvReports.TabIndex = 25
        '
        'lblSetting
        '
        Me.lblSetting.BackColor = System.Drawing.Color.DimGray
        Me.lblSetting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSetting.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetting.ForeColor = System.Drawing.Color.White
        Me.lblSetting.Location = New System.Drawing.Point(277, 1)
        Me.lblSetting.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSetting.Name = "lblSetting"
        Me.lblSetting.Size = New System.Drawing.Size(791, 41)
        Me.lblSetting.TabIndex = 26
        Me.lblSetting.Text = Sett_General_Setting
        Me.lblSetting.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "Folder 1.png")
        Me.ImgList.Images.SetKeyName(1, "Rep 1.gif")
        Me.ImgList.Images.SetKeyName(2, "Rep 2.png")
        Me.ImgList.Images.SetKeyName(3, "Rep 3.gif")
        Me.ImgList.Images.SetKeyName(4, "Rep 3.png")
        Me.ImgList.Images.SetKeyName(5, "Rep 4.png")
        Me.ImgList.Images.SetKeyName(6, "Rep 5.png")
        Me.ImgList.Images.SetKeyName(7, "Rep 6.png")
        Me.ImgList.Images.SetKeyName(8, "Rep 7.png")
        Me.ImgList.Images.SetKeyName(9, "Rep 8.png")
        '
        'GrpEmail_Setting
        '
        Me.GrpEmail_Setting.Controls.Add(Me.TabEmail_Setting)
        Me.GrpEmail_Setting.Location = New System.Drawing.Point(279, 36)
        Me.GrpEmail_Setting.Margin = New System.Windows.Forms.Padding(4)
        Me.GrpEmail_Setting.Name = "GrpEmail_Setting"
        Me.GrpEmail_Setting.Padding = New System.Windows.Forms.Padding(4)
        Me.GrpEmail_Setting.Size = New System.Drawing.Size(788, 647)
        Me.GrpEmail_Setting.TabIndex = 28
        Me.GrpEmail_Setting.TabStop = False
        '
        'TabEmail_Setting
        '
        Me.TabEmail_Setting.Controls.Add(Me.TabEmail_Mail_Setting)
        Me.TabEmail_Setting.Controls.Add(Me.TabSMTP_Setting)
        Me.TabEmail_Setting.Controls.Add(Me.TabEmail_ID_List)
        Me.TabEmail_Setting.Controls.Add(Me.TabMail_Query_Format)
        Me.TabEmail_Setting.Controls.Add(Me.TabSummary_Mail_Query)
        Me.TabEmail_Setting.Controls.Add(Me.TabTest_Email)
        Me.TabEmail_Setting.Location = New System.Drawing.Point(9, 14)
        Me.TabEmail_Setting.Margin = New System.Windows.Forms.Padding(4)
        Me.TabEmail_Setting.Name = "TabEmail_Setting"
        Me.TabEmail_Setting.SelectedIndex = 0
        Me.TabEmail_Setting.Size = New System.Drawing.Size(772, 625)
        Me.TabEmail_Setting.TabIndex = 1
        '
        'TabEmail_Mail_Setting
        '
        Me.TabEmail_Mail_Setting.Controls.Add(Me.GroupBox3)
        Me.TabEmail_Mail_Setting.Controls.Add(Me.GroupBox7)
        Me.TabEmail_Mail_Setting.Location = New System.Drawing.Point(4, 25)
        Me.TabEmail_Mail_Setting.Margin = New System.Windows.Forms.Padding(4)
        Me.TabEmail_Mail_Setting.Name = "TabEmail_Mail_Setting"
        Me.TabEmail_Mail_Setting.Padding = New System.Windows.Forms.Padding(4)
        Me.TabEmail_Mail_Setting.Size = New System.Drawing.Size(764, 596)
        Me.TabEmail_Mail_Setting.TabIndex = 0
        Me.TabEmail_Mail_Setting.Text = "Email Main Setting"
        Me.TabEmail_Mail_Setting.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ChkActive_Send_Email_On_Supplier_EmailID)
        Me.GroupBox3.Controls.Add(Me.ChkActive_Send_Email_On_Customer_EmailID)
        Me.GroupBox3.Controls.Add(Me.chkActive_Email_Sending_Facility)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 17)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(742, 158)
        Me.GroupBox3.TabIndex = 33
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Mail Send Per Weighment (Per Ticket) "
        '
        'ChkActive_Send_Email_On_Supplier_EmailID
        '
        Me.ChkActive_Send_Email_On_Supplier_EmailID.AutoSize = True
        Me.ChkActive_Send_Email_On_Supplier_EmailID.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkActive_Send_Email_On_Supplier_EmailID.Location = New System.Drawing.Point(21, 99)
        Me.ChkActive_Send_Email_On_Supplier_EmailID.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkActive_Send_Email_On_Supplier_EmailID.Name = "ChkActive_Send_Email_On_Supplier_EmailID"
        Me.ChkActive_Send_Email_On_Supplier_EmailID.Size = New System.Drawing.Size(561, 24)
        Me.ChkActive_Send_Email_On_Supplier_EmailID.TabIndex = 32
        Me.ChkActive_Send_Email_On_Supplier_EmailID.Text = "Active : Send Email On Supplier EmailID [From Master]"
        Me.ToolTip1.SetToolTip(Me.ChkActive_Send_Email_On_Supplier_EmailID, "Send Email On Supplier Email ID which is Predefine in Supplier Master.")
        Me.ToolTip2.SetToolTip(Me.ChkActive_Send_Email_On_Supplier_EmailID, "0")
        Me.ChkActive_Send_Email_On_Supplier_EmailID.UseVisualStyleBackColor = True
        '
        'ChkActive_Send_Email_On_Customer_EmailID
        '
        Me.ChkActive_Send_Email_On_Customer_EmailID.AutoSize = True
        Me.ChkActive_Send_Email_On_Customer_EmailID.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkActive_Send_Email_On_Customer_EmailID.Location = New System.Drawing.Point(21, 71)
        Me.ChkActive_Send_Email_On_Customer_EmailID.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkActive_Send_Email_On_Customer_EmailID.Name = "ChkActive_Send_Email_On_Customer_EmailID"
        Me.ChkActive_Send_Email_On_Customer_EmailID.Size = New System.Drawing.Size(561, 24)
        Me.ChkActive_Send_Email_On_Customer_EmailID.TabIndex = 31
        Me.ChkActive_Send_Email_On_Customer_EmailID.Text = "Active : Send Email On Customer EmailID [From Master]"
        Me.ToolTip1.SetToolTip(Me.ChkActive_Send_Email_On_Customer_EmailID, "Send Email On Customer Email ID which is Predefine in Customer Master.")
        Me.ToolTip2.SetToolTip(Me.ChkActive_Send_Email_On_Customer_EmailID, "0")
        Me.ChkActive_Send_Email_On_Customer_EmailID.UseVisualStyleBackColor = True
        '
        'chkActive_Email_Sending_Facility
        '
        Me.chkActive_Email_Sending_Facility.AutoSize = True
        Me.chkActive_Email_Sending_Facility.Font = New System.Drawing.Font("Courier New", 11.0!, System.Drawing.FontStyle.Bold)
        Me.chkActive_Email_Sending_Facility.Location = New System.Drawing.Point(19, 33)
        Me.chkActive_Email_Sending_Facility.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActive_Email_Sending_Facility.Name = "chkActive_Email_Sending_Facility"
        Me.chkActive_Email_Sending_Facility.Size = New System.Drawing.Size(373, 26)
        Me.chkActive_Email_Sending_Facility.TabIndex = 19
        Me.chkActive_Email_Sending_Facility.Text = "Active : Email Sending Facility"
        Me.ToolTip1.SetToolTip(Me.chkActive_Email_Sending_Facility, "When this setting Active then Software Start to Send Email.")
        Me.ToolTip2.SetToolTip(Me.chkActive_Email_Sending_Facility, "0")
        Me.chkActive_Email_Sending_Facility.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label17)
        Me.GroupBox7.Controls.Add(Me.chkActive_Send_Email_Daily_Summary_Excel_Sheet)
        Me.GroupBox7.Location = New System.Drawing.Point(5, 183)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Size = New System.Drawing.Size(742, 130)
        Me.GroupBox7.TabIndex = 16
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Summary Mail : Set This Setting on Server PC Only."
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(81, 67)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(589, 50)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "[ Set This Setting in One Computer/Server Where you want to Send Email ]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[This Setting Send Dail" &
    "y Summary Excel Sheet To Email]"
        '
        'chkActive_Send_Email_Daily_Summary_Excel_Sheet
        '
        Me.chkActive_Send_Email_Daily_Summary_Excel_Sheet.AutoSize = True
        Me.chkActive_Send_Email_Daily_Summary_Excel_Sheet.Font = New System.Drawing.Font("Courier New", 11.0!, System.Drawing.FontStyle.Bold)
        Me.chkActive_Send_Email_Daily_Summary_Excel_Sheet.Location = New System.Drawing.Point(20, 32)
        Me.chkActive_Send_Email_Daily_Summary_Excel_Sheet.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActive_Send_Email_Daily_Summary_Excel_Sheet.Name = "chkActive_Send_Email_Daily_Summary_Excel_Sheet"
        Me.chkActive_Send_Email_Daily_Summary_Excel_Sheet.Size = New System.Drawing.Size(582, 26)
        Me.chkActive_Send_Email_Daily_Summary_Excel_Sheet.TabIndex = 16
        Me.chkActive_Send_Email_Daily_Summary_Excel_Sheet.Text = "Active : Send Daily Summary Mail With Excel Sheet."
        Me.ToolTip1.SetToolTip(Me.chkActive_Send_Email_Daily_Summary_Excel_Sheet, "[ Set This Setting in One Computer/Server Where you want to Send Email ]")
        Me.ToolTip2.SetToolTip(Me.chkActive_Send_Email_Daily_Summary_Excel_Sheet, "0")
        Me.chkActive_Send_Email_Daily_Summary_Excel_Sheet.UseVisualStyleBackColor = True
        '
        'TabSMTP_Setting
        '
        Me.TabSMTP_Setting.Controls.Add(Me.GroupBox6)
        Me.TabSMTP_Setting.Location = New System.Drawing.Point(4, 25)
        Me.TabSMTP_Setting.Margin = New System.Windows.Forms.Padding(4)
        Me.TabSMTP_Setting.Name = "TabSMTP_Setting"
        Me.TabSMTP_Setting.Padding = New System.Windows.Forms.Padding(4)
        Me.TabSMTP_Setting.Size = New System.Drawing.Size(764, 596)
        Me.TabSMTP_Setting.TabIndex = 1
        Me.TabSMTP_Setting.Text = "SMTP Setting"
        Me.TabSMTP_Setting.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkEmail_EnableSsl)
        Me.GroupBox6.Controls.Add(Me.txtEmail_SMTP)
        Me.GroupBox6.Controls.Add(Me.lblEmail_SMTP)
        Me.GroupBox6.Controls.Add(Me.txtEmail_Port)
        Me.GroupBox6.Controls.Add(Me.lblEmail_Port)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.txtFrom_Email_ID)
        Me.GroupBox6.Controls.Add(Me.txtEmail_Password)
        Me.GroupBox6.Controls.Add(Me.lblPass)
        Me.GroupBox6.Controls.Add(Me.lblUser_Name)
        Me.GroupBox6.Controls.Add(Me.txtEmail_User_Name)
        Me.GroupBox6.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(11, 7)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Size = New System.Drawing.Size(737, 266)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "SMTP Login Information [ Email Sender Setting ]"
        '
        'chkEmail_EnableSsl
        '
        Me.chkEmail_EnableSsl.AutoSize = True
        Me.chkEmail_EnableSsl.Location = New System.Drawing.Point(376, 192)
        Me.chkEmail_EnableSsl.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEmail_EnableSsl.Name = "chkEmail_EnableSsl"
        Me.chkEmail_EnableSsl.Size = New System.Drawing.Size(121, 24)
        Me.chkEmail_EnableSsl.TabIndex = 10
        Me.chkEmail_EnableSsl.Text = "EnableSsl"
        Me.ToolTip2.SetToolTip(Me.chkEmail_EnableSsl, "0")
        Me.chkEmail_EnableSsl.UseVisualStyleBackColor = True
        '
        'txtEmail_SMTP
        '
        Me.txtEmail_SMTP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail_SMTP.Location = New System.Drawing.Point(284, 150)
        Me.txtEmail_SMTP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmail_SMTP.Name = "txtEmail_SMTP"
        Me.txtEmail_SMTP.Size = New System.Drawing.Size(367, 26)
        Me.txtEmail_SMTP.TabIndex = 7
        Me.txtEmail_SMTP.Text = "smtp.gmail.com"
        Me.ToolTip2.SetToolTip(Me.txtEmail_SMTP, "0")
        '
        'lblEmail_SMTP
        '
        Me.lblEmail_SMTP.AutoSize = True
        Me.lblEmail_SMTP.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail_SMTP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEmail_SMTP.Location = New System.Drawing.Point(191, 154)
        Me.lblEmail_SMTP.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmail_SMTP.Name = "lblEmail_SMTP"
        Me.lblEmail_SMTP.Size = New System.Drawing.Size(69, 20)
        Me.lblEmail_SMTP.TabIndex = 6
        Me.lblEmail_SMTP.Text = "SMTP :"
        '
        'txtEmail_Port
        '
        Me.txtEmail_Port.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail_Port.Location = New System.Drawing.Point(284, 190)
        Me.txtEmail_Port.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmail_Port.Name = "txtEmail_Port"
        Me.txtEmail_Port.Size = New System.Drawing.Size(81, 26)
        Me.txtEmail_Port.TabIndex = 9
        Me.txtEmail_Port.Text = "587"
        Me.ToolTip2.SetToolTip(Me.txtEmail_Port, "0")
        '
        'lblEmail_Port
        '
        Me.lblEmail_Port.AutoSize = True
        Me.lblEmail_Port.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail_Port.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEmail_Port.Location = New System.Drawing.Point(208, 191)
        Me.lblEmail_Port.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmail_Port.Name = "lblEmail_Port"
        Me.lblEmail_Port.Size = New System.Drawing.Size(57, 20)
        Me.lblEmail_Port.TabIndex = 8
        Me.lblEmail_Port.Text = "Port :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(111, 44)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(148, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "From Email ID :"
        Me.ToolTip1.SetToolTip(Me.Label3, "Enter Email Sender Email ID.")
        '
        'txtFrom_Email_ID
        '
        Me.txtFrom_Email_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFrom_Email_ID.Location = New System.Drawing.Point(284, 39)
        Me.txtFrom_Email_ID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFrom_Email_ID.Name = "txtFrom_Email_ID"
        Me.txtFrom_Email_ID.Size = New System.Drawing.Size(367, 26)
        Me.txtFrom_Email_ID.TabIndex = 1
        Me.ToolTip2.SetToolTip(Me.txtFrom_Email_ID, "0")
        Me.ToolTip1.SetToolTip(Me.txtFrom_Email_ID, "Enter Email Sender Email ID.")
        '
        'txtEmail_Password
        '
        Me.txtEmail_Password.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail_Password.Location = New System.Drawing.Point(284, 114)
        Me.txtEmail_Password.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmail_Password.Name = "txtEmail_Password"
        Me.txtEmail_Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtEmail_Password.Size = New System.Drawing.Size(367, 26)
        Me.txtEmail_Password.TabIndex = 5
        Me.ToolTip2.SetToolTip(Me.txtEmail_Password, "0")
        Me.txtEmail_Password.UseSystemPasswordChar = True
        '
        'lblPass
        '
        Me.lblPass.AutoSize = True
        Me.lblPass.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPass.Location = New System.Drawing.Point(153, 119)
        Me.lblPass.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPass.Name = "lblPass"
        Me.lblPass.Size = New System.Drawing.Size(103, 20)
        Me.lblPass.TabIndex = 4
        Me.lblPass.Text = "Password :"
        '
        'lblUser_Name
        '
        Me.lblUser_Name.AutoSize = True
        Me.lblUser_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser_Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblUser_Name.Location = New System.Drawing.Point(141, 82)
        Me.lblUser_Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUser_Name.Name = "lblUser_Name"
        Me.lblUser_Name.Size = New System.Drawing.Size(117, 20)
        Me.lblUser_Name.TabIndex = 2
        Me.lblUser_Name.Text = "User Name :"
        '
        'txtEmail_User_Name
        '
        Me.txtEmail_User_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail_User_Name.Location = New System.Drawing.Point(284, 78)
        Me.txtEmail_User_Name.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmail_User_Name.Name = "txtEmail_User_Name"
        Me.txtEmail_User_Name.Size = New System.Drawing.Size(367, 26)
        Me.txtEmail_User_Name.TabIndex = 3
        Me.ToolTip2.SetToolTip(Me.txtEmail_User_Name, "0")
        '
        'TabEmail_ID_List
        '
        Me.TabEmail_ID_List.Controls.Add(Me.Sub_grp_Email_ID_List)
        Me.TabEmail_ID_List.Location = New System.Drawing.Point(4, 25)
        Me.TabEmail_ID_List.Margin = New System.Windows.Forms.Padding(4)
        Me.TabEmail_ID_List.Name = "TabEmail_ID_List"
        Me.TabEmail_ID_List.Size = New System.Drawing.Size(764, 596)
        Me.TabEmail_ID_List.TabIndex = 2
        Me.TabEmail_ID_List.Text = "Email ID List"
        Me.TabEmail_ID_List.UseVisualStyleBackColor = True
        '
        'Sub_grp_Email_ID_List
        '
        Me.Sub_grp_Email_ID_List.Controls.Add(Me.cmbEmail_ID_Type)
        Me.Sub_grp_Email_ID_List.Controls.Add(Me.txtEmailAdd)
        Me.Sub_grp_Email_ID_List.Controls.Add(Me.Lv_Mail)
        Me.Sub_grp_Email_ID_List.Controls.Add(Me.lblMailAdd)
        Me.Sub_grp_Email_ID_List.Controls.Add(Me.btnAdd)
        Me.Sub_grp_Email_ID_List.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Sub_grp_Email_ID_List.Location = New System.Drawing.Point(19, 16)
        Me.Sub_grp_Email_ID_List.Margin = New System.Windows.Forms.Padding(4)
        Me.Sub_grp_Email_ID_List.Name = "Sub_grp_Email_ID_List"
        Me.Sub_grp_Email_ID_List.Padding = New System.Windows.Forms.Padding(4)
        Me.Sub_grp_Email_ID_List.Size = New System.Drawing.Size(720, 271)
        Me.Sub_grp_Email_ID_List.TabIndex = 0
        Me.Sub_grp_Email_ID_List.TabStop = False
        Me.Sub_grp_Email_ID_List.Text = "Email ID List [ Email Receiver Detail ]"
        '
        'cmbEmail_ID_Type
        '
        Me.cmbEmail_ID_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEmail_ID_Type.FormattingEnabled = True
        Me.cmbEmail_ID_Type.Location = New System.Drawing.Point(507, 21)
        Me.cmbEmail_ID_Type.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbEmail_ID_Type.Name = "cmbEmail_ID_Type"
        Me.cmbEmail_ID_Type.Size = New System.Drawing.Size(125, 26)
        Me.cmbEmail_ID_Type.TabIndex = 2
        '
        'txtEmailAdd
        '
        Me.txtEmailAdd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmailAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailAdd.Location = New System.Drawing.Point(103, 23)
        Me.txtEmailAdd.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmailAdd.Name = "txtEmailAdd"
        Me.txtEmailAdd.Size = New System.Drawing.Size(391, 24)
        Me.txtEmailAdd.TabIndex = 1
        '
        'Lv_Mail
        '
        Me.Lv_Mail.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lv_Mail.FullRowSelect = True
        Me.Lv_Mail.GridLines = True
        Me.Lv_Mail.HideSelection = False
        Me.Lv_Mail.Location = New System.Drawing.Point(8, 60)
        Me.Lv_Mail.Margin = New System.Windows.Forms.Padding(4)
        Me.Lv_Mail.Name = "Lv_Mail"
        Me.Lv_Mail.Size = New System.Drawing.Size(701, 201)
        Me.Lv_Mail.TabIndex = 4
        Me.Lv_Mail.UseCompatibleStateImageBehavior = False
        Me.Lv_Mail.View = System.Windows.Forms.View.Details
        '
        'lblMailAdd
        '
        Me.lblMailAdd.AutoSize = True
        Me.lblMailAdd.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMailAdd.Location = New System.Drawing.Point(8, 25)
        Me.lblMailAdd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMailAdd.Name = "lblMailAdd"
        Me.lblMailAdd.Size = New System.Drawing.Size(98, 20)
        Me.lblMailAdd.TabIndex = 0
        Me.lblMailAdd.Text = "Email ID :"
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(641, 21)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(65, 30)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'TabMail_Query_Format
        '
        Me.TabMail_Query_Format.Controls.Add(Me.btnGenerate_Email_Grid)
        Me.TabMail_Query_Format.Controls.Add(Me.chkModify_Email_Query)
        Me.TabMail_Query_Format.Controls.Add(Me.grdEmail)
        Me.TabMail_Query_Format.Controls.Add(Me.txtEmail_Query)
        Me.TabMail_Query_Format.Controls.Add(Me.txtEmail_Format)
        Me.TabMail_Query_Format.Controls.Add(Me.lblEmail_Format)
        Me.TabMail_Query_Format.Controls.Add(Me.lblEmail_Query)
        Me.TabMail_Query_Format.Controls.Add(Me.btnPreView_Email)
        Me.TabMail_Query_Format.Location = New System.Drawing.Point(4, 25)
        Me.TabMail_Query_Format.Name = "TabMail_Query_Format"
        Me.TabMail_Query_Format.Size = New System.Drawing.Size(764, 596)
        Me.TabMail_Query_Format.TabIndex = 5
        Me.TabMail_Query_Format.Text = "Email Query && Format"
        Me.TabMail_Query_Format.UseVisualStyleBackColor = True
        '
        'btnGenerate_Email_Grid
        '
        Me.btnGenerate_Email_Grid.Location = New System.Drawing.Point(627, 228)
        Me.btnGenerate_Email_Grid.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGenerate_Email_Grid.Name = "btnGenerate_Email_Grid"
        Me.btnGenerate_Email_Grid.Size = New System.Drawing.Size(129, 28)
        Me.btnGenerate_Email_Grid.TabIndex = 39
        Me.btnGenerate_Email_Grid.Text = "Generate Grid"
        Me.btnGenerate_Email_Grid.UseVisualStyleBackColor = True
        '
        'chkModify_Email_Query
        '
        Me.chkModify_Email_Query.AutoSize = True
        Me.chkModify_Email_Query.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkModify_Email_Query.Location = New System.Drawing.Point(539, 12)
        Me.chkModify_Email_Query.Margin = New System.Windows.Forms.Padding(4)
        Me.chkModify_Email_Query.Name = "chkModify_Email_Query"
        Me.chkModify_Email_Query.Size = New System.Drawing.Size(213, 21)
        Me.chkModify_Email_Query.TabIndex = 38
        Me.chkModify_Email_Query.Text = "Modify Email Query && Format"
        Me.ToolTip1.SetToolTip(Me.chkModify_Email_Query, "SMS Send By")
        Me.ToolTip2.SetToolTip(Me.chkModify_Email_Query, "0")
        Me.chkModify_Email_Query.UseVisualStyleBackColor = True
        '
        'grdEmail
        '
        Me.grdEmail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdEmail.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdEmail.Location = New System.Drawing.Point(14, 149)
        Me.grdEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.grdEmail.MultiSelect = False
        Me.grdEmail.Name = "grdEmail"
        Me.grdEmail.RowHeadersWidth = 51
        Me.grdEmail.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdEmail.Size = New System.Drawing.Size(743, 75)
        Me.grdEmail.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.grdEmail, "Table Column Load For Using for SMS format.")
        '
        'txtEmail_Query
        '
        Me.txtEmail_Query.Enabled = False
        Me.txtEmail_Query.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.txtEmail_Query.Location = New System.Drawing.Point(14, 40)
        Me.txtEmail_Query.Name = "txtEmail_Query"
        Me.txtEmail_Query.Size = New System.Drawing.Size(744, 104)
        Me.txtEmail_Query.TabIndex = 37
        Me.txtEmail_Query.Text = ""
        '
        'txtEmail_Format
        '
        Me.txtEmail_Format.Enabled = False
        Me.txtEmail_Format.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.txtEmail_Format.Location = New System.Drawing.Point(15, 264)
        Me.txtEmail_Format.Name = "txtEmail_Format"
        Me.txtEmail_Format.Size = New System.Drawing.Size(737, 292)
        Me.txtEmail_Format.TabIndex = 36
        Me.txtEmail_Format.Text = ""
        '
        'lblEmail_Format
        '
        Me.lblEmail_Format.AutoSize = True
        Me.lblEmail_Format.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.lblEmail_Format.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEmail_Format.Location = New System.Drawing.Point(17, 243)
        Me.lblEmail_Format.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmail_Format.Name = "lblEmail_Format"
        Me.lblEmail_Format.Size = New System.Drawing.Size(281, 17)
        Me.lblEmail_Format.TabIndex = 34
        Me.lblEmail_Format.Text = "Email Format (Click Her For Default Query):"
        '
        'lblEmail_Query
        '
        Me.lblEmail_Query.AutoSize = True
        Me.lblEmail_Query.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.lblEmail_Query.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEmail_Query.Location = New System.Drawing.Point(16, 15)
        Me.lblEmail_Query.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmail_Query.Name = "lblEmail_Query"
        Me.lblEmail_Query.Size = New System.Drawing.Size(288, 17)
        Me.lblEmail_Query.TabIndex = 30
        Me.lblEmail_Query.Text = "Email Query (Click Here For Default Query) :"
        Me.ToolTip1.SetToolTip(Me.lblEmail_Query, "Email Query.")
        '
        'btnPreView_Email
        '
        Me.btnPreView_Email.Location = New System.Drawing.Point(623, 561)
        Me.btnPreView_Email.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPreView_Email.Name = "btnPreView_Email"
        Me.btnPreView_Email.Size = New System.Drawing.Size(129, 28)
        Me.btnPreView_Email.TabIndex = 32
        Me.btnPreView_Email.Text = "Preview Email"
        Me.ToolTip1.SetToolTip(Me.btnPreView_Email, "Click for set new Format For email.")
        Me.btnPreView_Email.UseVisualStyleBackColor = True
        '
        'TabSummary_Mail_Query
        '
        Me.TabSummary_Mail_Query.Controls.Add(Me.btnGenerate_Summary_Email_Grid)
        Me.TabSummary_Mail_Query.Controls.Add(Me.chkModify_Summary_Email_Query)
        Me.TabSummary_Mail_Query.Controls.Add(Me.grdSummary_Email)
        Me.TabSummary_Mail_Query.Controls.Add(Me.txtSummary_Email_Query)
        Me.TabSummary_Mail_Query.Controls.Add(Me.lblSummary_Email_Query)
        Me.TabSummary_Mail_Query.Location = New System.Drawing.Point(4, 25)
        Me.TabSummary_Mail_Query.Name = "TabSummary_Mail_Query"
        Me.TabSummary_Mail_Query.Size = New System.Drawing.Size(764, 596)
        Me.TabSummary_Mail_Query.TabIndex = 6
        Me.TabSummary_Mail_Query.Text = "Summary Query"
        Me.ToolTip2.SetToolTip(Me.TabSummary_Mail_Query, "0")
        Me.ToolTip1.SetToolTip(Me.TabSummary_Mail_Query, "If this is Query is Blank then System Use Default Query For Generation Summary Fil" &
        "e ")
        Me.TabSummary_Mail_Query.UseVisualStyleBackColor = True
        '
        'btnGenerate_Summary_Email_Grid
        '
        Me.btnGenerate_Summary_Email_Grid.Location = New System.Drawing.Point(607, 500)
        Me.btnGenerate_Summary_Email_Grid.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGenerate_Summary_Email_Grid.Name = "btnGenerate_Summary_Email_Grid"
        Me.btnGenerate_Summary_Email_Grid.Size = New System.Drawing.Size(147, 28)
        Me.btnGenerate_Summary_Email_Grid.TabIndex = 44
        Me.btnGenerate_Summary_Email_Grid.Text = "Generate Grid"
        Me.btnGenerate_Summary_Email_Grid.UseVisualStyleBackColor = True
        '
        'chkModify_Summary_Email_Query
        '
        Me.chkModify_Summary_Email_Query.AutoSize = True
        Me.chkModify_Summary_Email_Query.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkModify_Summary_Email_Query.Location = New System.Drawing.Point(598, 21)
        Me.chkModify_Summary_Email_Query.Margin = New System.Windows.Forms.Padding(4)
        Me.chkModify_Summary_Email_Query.Name = "chkModify_Summary_Email_Query"
        Me.chkModify_Summary_Email_Query.Size = New System.Drawing.Size(156, 21)
        Me.chkModify_Summary_Email_Query.TabIndex = 43
        Me.chkModify_Summary_Email_Query.Text = "Modify Email Query."
        Me.ToolTip1.SetToolTip(Me.chkModify_Summary_Email_Query, "Modify Summary Email Query.")
        Me.ToolTip2.SetToolTip(Me.chkModify_Summary_Email_Query, "0")
        Me.chkModify_Summary_Email_Query.UseVisualStyleBackColor = True
        '
        'grdSummary_Email
        '
        Me.grdSummary_Email.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSummary_Email.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdSummary_Email.Location = New System.Drawing.Point(11, 389)
        Me.grdSummary_Email.Margin = New System.Windows.Forms.Padding(4)
        Me.grdSummary_Email.MultiSelect = False
        Me.grdSummary_Email.Name = "grdSummary_Email"
        Me.grdSummary_Email.RowHeadersWidth = 51
        Me.grdSummary_Email.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSummary_Email.Size = New System.Drawing.Size(743, 103)
        Me.grdSummary_Email.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.grdSummary_Email, "Table Column Load For Using for SMS format.")
        '
        'txtSummary_Email_Query
        '
        Me.txtSummary_Email_Query.Enabled = False
        Me.txtSummary_Email_Query.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.txtSummary_Email_Query.Location = New System.Drawing.Point(11, 45)
        Me.txtSummary_Email_Query.Name = "txtSummary_Email_Query"
        Me.txtSummary_Email_Query.Size = New System.Drawing.Size(744, 337)
        Me.txtSummary_Email_Query.TabIndex = 42
        Me.txtSummary_Email_Query.Text = ""
        Me.ToolTip2.SetToolTip(Me.txtSummary_Email_Query, "0")
        Me.ToolTip1.SetToolTip(Me.txtSummary_Email_Query, "If this is Blank then System Use Default Query For Summary File Generation.")
        '
        'lblSummary_Email_Query
        '
        Me.lblSummary_Email_Query.AutoSize = True
        Me.lblSummary_Email_Query.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.lblSummary_Email_Query.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSummary_Email_Query.Location = New System.Drawing.Point(13, 20)
        Me.lblSummary_Email_Query.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSummary_Email_Query.Name = "lblSummary_Email_Query"
        Me.lblSummary_Email_Query.Size = New System.Drawing.Size(351, 17)
        Me.lblSummary_Email_Query.TabIndex = 41
        Me.lblSummary_Email_Query.Text = "Summary Email Query (Click Here For Default Query) :"
        Me.ToolTip1.SetToolTip(Me.lblSummary_Email_Query, "If this is Query Is Blank then System Use Default Query Internal For Generate Sum" &
        "mary File.")
        Me.ToolTip2.SetToolTip(Me.lblSummary_Email_Query, "0")
        '
        'TabTest_Email
        '
        Me.TabTest_Email.Controls.Add(Me.GroupBox2)
        Me.TabTest_Email.Controls.Add(Me.GroupBox1)
        Me.TabTest_Email.Location = New System.Drawing.Point(4, 25)
        Me.TabTest_Email.Margin = New System.Windows.Forms.Padding(4)
        Me.TabTest_Email.Name = "TabTest_Email"
        Me.TabTest_Email.Size = New System.Drawing.Size(764, 596)
        Me.TabTest_Email.TabIndex = 3
        Me.TabTest_Email.Text = "Test Email"
        Me.TabTest_Email.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblTareDate)
        Me.GroupBox2.Controls.Add(Me.btnSend_Summary_Test_Mail)
        Me.GroupBox2.Controls.Add(Me.DtpSummary_Test_Mail_Date)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox2.Location = New System.Drawing.Point(12, 176)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(736, 133)
        Me.GroupBox2.TabIndex = 23
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Summary Test Mail"
        '
        'lblTareDate
        '
        Me.lblTareDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTareDate.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblTareDate.Location = New System.Drawing.Point(20, 28)
        Me.lblTareDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTareDate.Name = "lblTareDate"
        Me.lblTareDate.Size = New System.Drawing.Size(265, 20)
        Me.lblTareDate.TabIndex = 22
        Me.lblTareDate.Text = "Summary Test Mail Date :"
        Me.lblTareDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSend_Summary_Test_Mail
        '
        Me.btnSend_Summary_Test_Mail.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSend_Summary_Test_Mail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSend_Summary_Test_Mail.Location = New System.Drawing.Point(276, 70)
        Me.btnSend_Summary_Test_Mail.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSend_Summary_Test_Mail.Name = "btnSend_Summary_Test_Mail"
        Me.btnSend_Summary_Test_Mail.Size = New System.Drawing.Size(275, 52)
        Me.btnSend_Summary_Test_Mail.TabIndex = 20
        Me.btnSend_Summary_Test_Mail.Text = "Send Summary Test Mail"
        Me.btnSend_Summary_Test_Mail.UseVisualStyleBackColor = True
        '
        'DtpSummary_Test_Mail_Date
        '
        Me.DtpSummary_Test_Mail_Date.CustomFormat = "dd/MM/yyyy"
        Me.DtpSummary_Test_Mail_Date.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpSummary_Test_Mail_Date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpSummary_Test_Mail_Date.Location = New System.Drawing.Point(293, 25)
        Me.DtpSummary_Test_Mail_Date.Margin = New System.Windows.Forms.Padding(4)
        Me.DtpSummary_Test_Mail_Date.Name = "DtpSummary_Test_Mail_Date"
        Me.DtpSummary_Test_Mail_Date.Size = New System.Drawing.Size(153, 27)
        Me.DtpSummary_Test_Mail_Date.TabIndex = 21
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtEmail_Subject)
        Me.GroupBox1.Controls.Add(Me.lblEmail_Subject)
        Me.GroupBox1.Controls.Add(Me.btnSend_Test_Mail)
        Me.GroupBox1.Controls.Add(Me.lblEmail_Attachment_File)
        Me.GroupBox1.Controls.Add(Me.btnEmail_Attachment_File)
        Me.GroupBox1.Controls.Add(Me.txtEmail_Attachment_File)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox1.Location = New System.Drawing.Point(12, 15)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(736, 154)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Test Mail"
        '
        'btnSend_Test_Mail
        '
        Me.btnSend_Test_Mail.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSend_Test_Mail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSend_Test_Mail.Location = New System.Drawing.Point(276, 92)
        Me.btnSend_Test_Mail.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSend_Test_Mail.Name = "btnSend_Test_Mail"
        Me.btnSend_Test_Mail.Size = New System.Drawing.Size(275, 52)
        Me.btnSend_Test_Mail.TabIndex = 20
        Me.btnSend_Test_Mail.Text = "Send Test Mail"
        Me.btnSend_Test_Mail.UseVisualStyleBackColor = True
        '
        'btnEmail_Attachment_File
        '
        Me.btnEmail_Attachment_File.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmail_Attachment_File.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEmail_Attachment_File.Location = New System.Drawing.Point(601, 53)
        Me.btnEmail_Attachment_File.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEmail_Attachment_File.Name = "btnEmail_Attachment_File"
        Me.btnEmail_Attachment_File.Size = New System.Drawing.Size(51, 28)
        Me.btnEmail_Attachment_File.TabIndex = 16
        Me.btnEmail_Attachment_File.Text = "''''"
        Me.btnEmail_Attachment_File.UseVisualStyleBackColor = True
        '
        'GrpSMS_Setting
        '
        Me.GrpSMS_Setting.BackColor = System.Drawing.Color.Silver
        Me.GrpSMS_Setting.Controls.Add(Me.TabSMS_Setting)
        Me.GrpSMS_Setting.Location = New System.Drawing.Point(279, 36)
        Me.GrpSMS_Setting.Margin = New System.Windows.Forms.Padding(4)
        Me.GrpSMS_Setting.Name = "GrpSMS_Setting"
        Me.GrpSMS_Setting.Padding = New System.Windows.Forms.Padding(4)
        Me.GrpSMS_Setting.Size = New System.Drawing.Size(787, 647)
        Me.GrpSMS_Setting.TabIndex = 29
        Me.GrpSMS_Setting.TabStop = False
        '
        'ToolTip2
        '
        Me.ToolTip2.Active = False
        '
        'lblInstruction
        '
        Me.lblInstruction.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblInstruction.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblInstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.lblInstruction.ForeColor = System.Drawing.Color.Maroon
        Me.lblInstruction.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInstruction.Location = New System.Drawing.Point(0, 689)
        Me.lblInstruction.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInstruction.Name = "lblInstruction"
        Me.lblInstruction.Size = New System.Drawing.Size(1071, 17)
        Me.lblInstruction.TabIndex = 17
        Me.lblInstruction.Text = "--"
        '
        'FrmSMS_Email_Setting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1071, 758)
        Me.Controls.Add(Me.lblInstruction)
        Me.Controls.Add(Me.PnlFooter)
        Me.Controls.Add(Me.lblSetting)
        Me.Controls.Add(Me.TrvReports)
        Me.Controls.Add(Me.GrpEmail_Setting)
        Me.Controls.Add(Me.GrpSMS_Setting)
        Me.Controls.Add(Me.GrpGeneral_Setting)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSMS_Email_Setting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SMS Email Setting"
        Me.GrpGeneral_Setting.ResumeLayout(False)
        Me.GrpGeneral_Setting.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.grpMobile_No_sub.ResumeLayout(False)
        Me.grpMobile_No_sub.PerformLayout()
        Me.TabSMS_Mail_Setting2.ResumeLayout(False)
        Me.grpSM_Setting1.ResumeLayout(False)
        Me.grpSM_Setting1.PerformLayout()
        Me.grp_sub_Comport_setup.ResumeLayout(False)
        Me.grp_sub_Comport_setup.PerformLayout()
        Me.TabMobile_No_List.ResumeLayout(False)
        Me.TabSMS_Setting.ResumeLayout(False)
        Me.TabSMS_Query_And_Formt.ResumeLayout(False)
        Me.TabSMS_Query_And_Formt.PerformLayout()
        CType(Me.grdSMS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSummary_SMS_Query.ResumeLayout(False)
        Me.TabSummary_SMS_Query.PerformLayout()
        CType(Me.grd_SMS_Summary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSMS_Send_By.ResumeLayout(False)
        Me.TabSMS_Send_By.PerformLayout()
        Me.grp_sub_Web_SMS_General.ResumeLayout(False)
        Me.grp_sub_Web_SMS_General.PerformLayout()
        Me.PnlFooter.ResumeLayout(False)
        Me.GrpEmail_Setting.ResumeLayout(False)
        Me.TabEmail_Setting.ResumeLayout(False)
        Me.TabEmail_Mail_Setting.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabSMTP_Setting.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabEmail_ID_List.ResumeLayout(False)
        Me.Sub_grp_Email_ID_List.ResumeLayout(False)
        Me.Sub_grp_Email_ID_List.PerformLayout()
        Me.TabMail_Query_Format.ResumeLayout(False)
        Me.TabMail_Query_Format.PerformLayout()
        CType(Me.grdEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSummary_Mail_Query.ResumeLayout(False)
        Me.TabSummary_Mail_Query.PerformLayout()
        CType(Me.grdSummary_Email, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTest_Email.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrpSMS_Setting.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
