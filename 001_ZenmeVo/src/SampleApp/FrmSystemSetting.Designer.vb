Namespace SampleApp
Partial Class FrmSystemSetting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSystemSetting))
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.PnlFooter = New System.Windows.Forms.Panel
        Me.Pr = New System.Windows.Forms.ProgressBar
        Me.TrvReports = New System.Windows.Forms.TreeView
        Me.GrpGeneralSetting = New System.Windows.Forms.GroupBox
        Me.chkIsReportsRightRequire = New System.Windows.Forms.CheckBox
        Me.chkIsAuditRequire = New System.Windows.Forms.CheckBox
        Me.ChkApplyUserRightAddEditDelete = New System.Windows.Forms.CheckBox
        Me.chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time = New System.Windows.Forms.CheckBox
        Me.chk_Use_Single_Entry = New System.Windows.Forms.CheckBox
        Me.GrpPrintingSetting = New System.Windows.Forms.GroupBox
        Me.Tab2 = New System.Windows.Forms.TabControl
        Me.Tab_Window_Print = New System.Windows.Forms.TabPage
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btn_Modify_Ticket = New System.Windows.Forms.Button
        Me.cmbPrinter_Type = New UserControlLibrery.ComboBoxX(Me.components)
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbPaperSize = New UserControlLibrery.ComboBoxX(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.Tab_Dos_Print = New System.Windows.Forms.TabPage
        Me.chkTicket_Print_With_Deaft_Printing = New System.Windows.Forms.CheckBox
        Me.Tab_Dos_Print_Setting = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.chk_Dos_Print_Charge = New System.Windows.Forms.CheckBox
        Me.chk_Dos_Print_User = New System.Windows.Forms.CheckBox
        Me.chk_Dos_Print_Time = New System.Windows.Forms.CheckBox
        Me.chk_Dos_Print_Date = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chk_Dos_Print_Net_Wt = New System.Windows.Forms.CheckBox
        Me.chk_Dos_Print_Tare_Wt = New System.Windows.Forms.CheckBox
        Me.chk_Dos_Print_Gross_Wt = New System.Windows.Forms.CheckBox
        Me.chk_Print_Continue = New System.Windows.Forms.CheckBox
        Me.txt_Dos_Footer_Text = New UserControlLibrery.NumericTextBox
        Me.chk_Dos_Print_Comp_Name = New System.Windows.Forms.CheckBox
        Me.chk_Dos_Print_Op_sign = New System.Windows.Forms.CheckBox
        Me.chk_Dos_Print_Address1 = New System.Windows.Forms.CheckBox
        Me.chk_Dos_Print_Footer = New System.Windows.Forms.CheckBox
        Me.chk_Dos_Print_Address2 = New System.Windows.Forms.CheckBox
        Me.chk_Dos_Print_Gross_Date = New System.Windows.Forms.CheckBox
        Me.chk_Dos_Print_Tare_Date = New System.Windows.Forms.CheckBox
        Me.chk_Dos_Print_Wt_Seprate_line = New System.Windows.Forms.CheckBox
        Me.chk_Dos_Print_end_Line = New System.Windows.Forms.CheckBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblWeight_Char = New System.Windows.Forms.Label
        Me.txt_Dos_Weight_Char = New UserControlLibrery.NumericTextBox
        Me.lblTotal_Width = New System.Windows.Forms.Label
        Me.txt_Dos_Total_Width = New UserControlLibrery.NumericTextBox
        Me.txt_Dos_Mid_Space = New UserControlLibrery.NumericTextBox
        Me.lblSlip_Column = New System.Windows.Forms.Label
        Me.lblMid_Space = New System.Windows.Forms.Label
        Me.cmb_Dos_Slip_Column = New UserControlLibrery.ComboBoxX(Me.components)
        Me.txt_Dos_Column_Value_width = New UserControlLibrery.NumericTextBox
        Me.lblLeft_Space = New System.Windows.Forms.Label
        Me.lblColumn_Header_Value = New System.Windows.Forms.Label
        Me.txt_Dos_Left_Space = New UserControlLibrery.NumericTextBox
        Me.txt_Dos_Column_Header_Width = New UserControlLibrery.NumericTextBox
        Me.lblRight_space = New System.Windows.Forms.Label
        Me.lblColumn_Header_Width = New System.Windows.Forms.Label
        Me.txt_Dos_Right_space = New UserControlLibrery.NumericTextBox
        Me.txt_Dos_Bottom_space = New UserControlLibrery.NumericTextBox
        Me.lblFeed_Bottom_line = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.lblNet_weight_Text = New System.Windows.Forms.Label
        Me.txtDos_Slip_No_Caption = New UserControlLibrery.NumericTextBox
        Me.lblDos_Slip_Caption = New System.Windows.Forms.Label
        Me.txt_Dos_Net_Wt_Caption = New UserControlLibrery.NumericTextBox
        Me.Tab_Information = New System.Windows.Forms.TabPage
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.CmbPrinter = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblPrinter = New System.Windows.Forms.Label
        Me.GrpSlipSetting = New System.Windows.Forms.GroupBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.chk_Allow_Save_Zero_Weight = New System.Windows.Forms.CheckBox
        Me.chkSlipEntryDateEditable = New System.Windows.Forms.CheckBox
        Me.chkAskForSlipPrinting = New System.Windows.Forms.CheckBox
        Me.chk_Enable_Manual_Tare_Entry = New System.Windows.Forms.CheckBox
        Me.chkIsManualEntryRequire = New System.Windows.Forms.CheckBox
        Me.chkSlipEntryDateVisible = New System.Windows.Forms.CheckBox
        Me.txtDisplay_Stable_Reading_Cycle = New UserControlLibrery.NumericTextBox
        Me.chk_Open_Slip_Entry_Form_After_User_Login = New System.Windows.Forms.CheckBox
        Me.chkConnect_Comport_Automatic_With_Form_Opening = New System.Windows.Forms.CheckBox
        Me.ChkDisplay_Stable_Reading = New System.Windows.Forms.CheckBox
        Me.chkSlipEntryDateVisibleInReports = New System.Windows.Forms.CheckBox
        Me.chkMulti_Weigh_Feature_Require = New System.Windows.Forms.CheckBox
        Me.ChkGrossWeightIsVisibleInSlipRegisterReports = New System.Windows.Forms.CheckBox
        Me.Chk_Is_User_Password_Auto_Expire = New System.Windows.Forms.CheckBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.chk_Last_slip_No_Hide = New System.Windows.Forms.CheckBox
        Me.chk_Slip_No_Hide = New System.Windows.Forms.CheckBox
        Me.chk_Disable_Slip_RePrint = New System.Windows.Forms.CheckBox
        Me.chk_Disable_Slip_Delete_Right = New System.Windows.Forms.CheckBox
        Me.chk_Disable_Slip_edit_Right = New System.Windows.Forms.CheckBox
        Me.chk_Disable_Payment_Mode = New System.Windows.Forms.CheckBox
        Me.chk_Set_Arial_Font_on_Display = New System.Windows.Forms.CheckBox
        Me.cmbBg_Color = New UserControlLibrery.ComboBoxX(Me.components)
        Me.chk_Set_Display_Color_On_SlipEntry = New System.Windows.Forms.CheckBox
        Me.chk_Disable_Net_Weight_Negative_Indication = New System.Windows.Forms.CheckBox
        Me.chk_Gross_Tare_Disable = New System.Windows.Forms.CheckBox
        Me.chk_Slip_No_Disable = New System.Windows.Forms.CheckBox
        Me.chk_All_Field_Disable_In_second_Entry = New System.Windows.Forms.CheckBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.chk_Active_Disable_Geoss_Tare_Selection_Option = New System.Windows.Forms.CheckBox
        Me.chk_Select_Tare_Weight_Automatic = New System.Windows.Forms.CheckBox
        Me.chk_Default_Gross_Weight_Select_Firat_Time = New System.Windows.Forms.CheckBox
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.GrpCompanySetting = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCompany_Name = New UserControlLibrery.NumericTextBox
        Me.btnPrivelor_Browse = New System.Windows.Forms.Button
        Me.txtPrivelor_India_MDB_Path = New UserControlLibrery.NumericTextBox
        Me.chkDirectNettWeightVisibleInSlipEntry = New System.Windows.Forms.CheckBox
        Me.chkGAILINDAICustomization = New System.Windows.Forms.CheckBox
        Me.txtTareWeightDifrent = New UserControlLibrery.NumericTextBox
        Me.chkCheckTareWeightDiffrent = New System.Windows.Forms.CheckBox
        Me.lblHeading = New System.Windows.Forms.Label
        Me.GrpCCTV = New System.Windows.Forms.GroupBox
        Me.chkEnable_Photo_Viewer = New System.Windows.Forms.CheckBox
        Me.lblCCTV_License = New System.Windows.Forms.Label
        Me.btnActive_CCTV = New System.Windows.Forms.Button
        Me.chkIs_CCTV_Enable = New System.Windows.Forms.CheckBox
        Me.btnCCTV_Browse = New System.Windows.Forms.Button
        Me.txtCCTV_File_Path = New UserControlLibrery.NumericTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblCCTV_HEading = New System.Windows.Forms.Label
        Me.GrpSystem = New System.Windows.Forms.GroupBox
        Me.Grp_Sub_Admin_Setting = New System.Windows.Forms.GroupBox
        Me.cmb_Hide_show = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblWeighbridge_Name = New System.Windows.Forms.Label
        Me.txtWeighbridge_Name = New UserControlLibrery.NumericTextBox
        Me.btnSave_Name = New System.Windows.Forms.Button
        Me.chkApplication_Initialize = New System.Windows.Forms.CheckBox
        Me.chkAuto_Modify_Database = New System.Windows.Forms.CheckBox
        Me.chk_Select_Default_Company = New System.Windows.Forms.CheckBox
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnReset_Field = New System.Windows.Forms.Button
        Me.btnView_Tool_Menu = New System.Windows.Forms.Button
        Me.Grp_Sub_LAN_Setting = New System.Windows.Forms.GroupBox
        Me.btnSave_COM_Name = New System.Windows.Forms.Button
        Me.lblLocal_COM = New System.Windows.Forms.Label
        Me.txtLocal_COM_Name = New UserControlLibrery.NumericTextBox
        Me.chk_LAN_Setting_Enable = New System.Windows.Forms.CheckBox
        Me.cmbExport_Format = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblParty_Type = New System.Windows.Forms.Label
        Me.Grp_Auto_Backup = New System.Windows.Forms.GroupBox
        Me.lbl_Destination_Path = New System.Windows.Forms.Label
        Me.btn_Destination_Path = New System.Windows.Forms.Button
        Me.txt_Auto_Backup_Destination_Path = New UserControlLibrery.NumericTextBox
        Me.lbl_Source_Path = New System.Windows.Forms.Label
        Me.txt_Auto_Backup_Source_Path = New UserControlLibrery.NumericTextBox
        Me.chk_Auto_Backup_Database_Facility = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PnlFooter.SuspendLayout()
        Me.GrpGeneralSetting.SuspendLayout()
        Me.GrpPrintingSetting.SuspendLayout()
        Me.Tab2.SuspendLayout()
        Me.Tab_Window_Print.SuspendLayout()
        Me.Tab_Dos_Print.SuspendLayout()
        Me.Tab_Dos_Print_Setting.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Tab_Information.SuspendLayout()
        Me.GrpSlipSetting.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GrpCompanySetting.SuspendLayout()
        Me.GrpCCTV.SuspendLayout()
        Me.GrpSystem.SuspendLayout()
        Me.Grp_Sub_Admin_Setting.SuspendLayout()
        Me.Grp_Sub_LAN_Setting.SuspendLayout()
        Me.Grp_Auto_Backup.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(584, 7)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 27)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(504, 7)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 27)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'PnlFooter
        '
        Me.PnlFooter.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.PnlFooter.BackgroundImage = CType(resources.GetObject("PnlFooter.BackgroundImage"), System.Drawing.Image)
        Me.PnlFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlFooter.Controls.Add(Me.Pr)
        Me.PnlFooter.Controls.Add(Me.btnClose)
        Me.PnlFooter.Controls.Add(Me.btnSave)
        Me.PnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlFooter.Location = New System.Drawing.Point(0, 411)
        Me.PnlFooter.Name = "PnlFooter"
        Me.PnlFooter.Size = New System.Drawing.Size(666, 43)
        Me.PnlFooter.TabIndex = 9
        '
        'Pr
        '
        Me.Pr.Location = New System.Drawing.Point(7, 10)
        Me.Pr.MarqueeAnimationSpeed = 0
        Me.Pr.Name = "Pr"
        Me.Pr.Size = New System.Drawing.Size(340, 23)
        Me.Pr.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.Pr.TabIndex = 0
        Me.Pr.Visible = False
        '
        'TrvReports
        '
        Me.TrvReports.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrvReports.Location = New System.Drawing.Point(0, 34)
        Me.TrvReports.Name = "TrvReports"
        Me.TrvReports.Size = New System.Drawing.Size(211, 376)
        Me.TrvReports.TabIndex = 1
        '
        'GrpGeneralSetting
        '
        Me.GrpGeneralSetting.Controls.Add(Me.chkIsReportsRightRequire)
        Me.GrpGeneralSetting.Controls.Add(Me.chkIsAuditRequire)
        Me.GrpGeneralSetting.Controls.Add(Me.ChkApplyUserRightAddEditDelete)
        Me.GrpGeneralSetting.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpGeneralSetting.Location = New System.Drawing.Point(217, 36)
        Me.GrpGeneralSetting.Name = "GrpGeneralSetting"
        Me.GrpGeneralSetting.Size = New System.Drawing.Size(444, 370)
        Me.GrpGeneralSetting.TabIndex = 6
        Me.GrpGeneralSetting.TabStop = False
        Me.GrpGeneralSetting.Text = Sett_General_Setting
        '
        'chkIsReportsRightRequire
        '
        Me.chkIsReportsRightRequire.AutoSize = True
        Me.chkIsReportsRightRequire.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsReportsRightRequire.Location = New System.Drawing.Point(6, 63)
        Me.chkIsReportsRightRequire.Name = "chkIsReportsRightRequire"
        Me.chkIsReportsRightRequire.Size = New System.Drawing.Size(267, 20)
        Me.chkIsReportsRightRequire.TabIndex = 2
        Me.chkIsReportsRightRequire.Text = "Active : Reports Right Require"
        Me.ToolTip1.SetToolTip(Me.chkIsReportsRightRequire, "If option is checked, enable user access for report rights" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "other wise not (hide r" & _
                "eport rifht from user master form).")
        Me.chkIsReportsRightRequire.UseVisualStyleBackColor = True
        '
        'chkIsAuditRequire
        '
        Me.chkIsAuditRequire.AutoSize = True
        Me.chkIsAuditRequire.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsAuditRequire.Location = New System.Drawing.Point(6, 43)
        Me.chkIsAuditRequire.Name = "chkIsAuditRequire"
        Me.chkIsAuditRequire.Size = New System.Drawing.Size(203, 20)
        Me.chkIsAuditRequire.TabIndex = 1
        Me.chkIsAuditRequire.Text = "Active : Audit Require"
        Me.ToolTip1.SetToolTip(Me.chkIsAuditRequire, "If option is checked, enable user data audit feature" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "other wise not (hide audi" & _
                "t report from analysis report form).")
        Me.chkIsAuditRequire.UseVisualStyleBackColor = True
        '
        'ChkApplyUserRightAddEditDelete
        '
        Me.ChkApplyUserRightAddEditDelete.AutoSize = True
        Me.ChkApplyUserRightAddEditDelete.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkApplyUserRightAddEditDelete.Location = New System.Drawing.Point(6, 23)
        Me.ChkApplyUserRightAddEditDelete.Name = "ChkApplyUserRightAddEditDelete"
        Me.ChkApplyUserRightAddEditDelete.Size = New System.Drawing.Size(315, 20)
        Me.ChkApplyUserRightAddEditDelete.TabIndex = 0
        Me.ChkApplyUserRightAddEditDelete.Text = "Apply User Right : Add, Edit, Delete"
        Me.ToolTip1.SetToolTip(Me.ChkApplyUserRightAddEditDelete, "If option checked user right enable other wise not.")
        Me.ChkApplyUserRightAddEditDelete.UseVisualStyleBackColor = True
        '
        'chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time
        '
        Me.chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time.AutoSize = True
        Me.chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time.Location = New System.Drawing.Point(11, 75)
        Me.chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time.Name = "chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time"
        Me.chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time.Size = New System.Drawing.Size(427, 20)
        Me.chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time.TabIndex = 3
        Me.chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time.Text = "Active : Auto Weight Capture in Ticket Saving Time"
        Me.chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time.UseVisualStyleBackColor = True
        '
        'chk_Use_Single_Entry
        '
        Me.chk_Use_Single_Entry.AutoSize = True
        Me.chk_Use_Single_Entry.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Use_Single_Entry.Location = New System.Drawing.Point(11, 53)
        Me.chk_Use_Single_Entry.Name = "chk_Use_Single_Entry"
        Me.chk_Use_Single_Entry.Size = New System.Drawing.Size(251, 20)
        Me.chk_Use_Single_Entry.TabIndex = 2
        Me.chk_Use_Single_Entry.Text = "Active : Single Entry System"
        Me.ToolTip1.SetToolTip(Me.chk_Use_Single_Entry, "This option used for sall scall.")
        Me.chk_Use_Single_Entry.UseVisualStyleBackColor = True
        '
        'GrpPrintingSetting
        '
        Me.GrpPrintingSetting.Controls.Add(Me.Tab2)
        Me.GrpPrintingSetting.Controls.Add(Me.CmbPrinter)
        Me.GrpPrintingSetting.Controls.Add(Me.lblPrinter)
        Me.GrpPrintingSetting.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpPrintingSetting.Location = New System.Drawing.Point(217, 38)
        Me.GrpPrintingSetting.Name = "GrpPrintingSetting"
        Me.GrpPrintingSetting.Size = New System.Drawing.Size(444, 369)
        Me.GrpPrintingSetting.TabIndex = 8
        Me.GrpPrintingSetting.TabStop = False
        Me.GrpPrintingSetting.Text = "Slip Printing Setting"
        '
        'Tab2
        '
        Me.Tab2.Controls.Add(Me.Tab_Window_Print)
        Me.Tab2.Controls.Add(Me.Tab_Dos_Print)
        Me.Tab2.Controls.Add(Me.Tab_Information)
        Me.Tab2.Location = New System.Drawing.Point(7, 19)
        Me.Tab2.Name = "Tab2"
        Me.Tab2.SelectedIndex = 0
        Me.Tab2.Size = New System.Drawing.Size(434, 348)
        Me.Tab2.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab2.TabIndex = 0
        '
        'Tab_Window_Print
        '
        Me.Tab_Window_Print.Controls.Add(Me.Label3)
        Me.Tab_Window_Print.Controls.Add(Me.Label2)
        Me.Tab_Window_Print.Controls.Add(Me.btn_Modify_Ticket)
        Me.Tab_Window_Print.Controls.Add(Me.cmbPrinter_Type)
        Me.Tab_Window_Print.Controls.Add(Me.Label8)
        Me.Tab_Window_Print.Controls.Add(Me.cmbPaperSize)
        Me.Tab_Window_Print.Controls.Add(Me.Label1)
        Me.Tab_Window_Print.Location = New System.Drawing.Point(4, 25)
        Me.Tab_Window_Print.Name = "Tab_Window_Print"
        Me.Tab_Window_Print.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Window_Print.Size = New System.Drawing.Size(426, 319)
        Me.Tab_Window_Print.TabIndex = 0
        Me.Tab_Window_Print.Text = "Window Print"
        Me.Tab_Window_Print.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 176)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(401, 51)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Open this report ""Company_Customize_Slip.rpt"" right click and open with  ""Crystal " & _
            "Report File 8.5\crw32.exe"" : "
        Me.ToolTip1.SetToolTip(Me.Label3, "If user want to modify Ticket Report then" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "click on ""Modify"" Buttom follow instructi" & _
                "on.")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 153)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(184, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Modify Ticket Report :"
        Me.ToolTip1.SetToolTip(Me.Label2, "If user want to modify Ticket Report then" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "click on ""Modify"" Buttom follow instructi" & _
                "on.")
        '
        'btn_Modify_Ticket
        '
        Me.btn_Modify_Ticket.Location = New System.Drawing.Point(205, 150)
        Me.btn_Modify_Ticket.Name = "btn_Modify_Ticket"
        Me.btn_Modify_Ticket.Size = New System.Drawing.Size(75, 23)
        Me.btn_Modify_Ticket.TabIndex = 5
        Me.btn_Modify_Ticket.Text = "Modify"
        Me.ToolTip1.SetToolTip(Me.btn_Modify_Ticket, "If user want to modify Ticket Report then" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "click on ""Modify"" Buttom follow instructi" & _
                "on.")
        Me.btn_Modify_Ticket.UseVisualStyleBackColor = True
        '
        'cmbPrinter_Type
        '
        Me.cmbPrinter_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPrinter_Type.FormattingEnabled = True
        Me.cmbPrinter_Type.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbPrinter_Type.iIsFiler = False
        Me.cmbPrinter_Type.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbPrinter_Type.Location = New System.Drawing.Point(130, 17)
        Me.cmbPrinter_Type.Name = "cmbPrinter_Type"
        Me.cmbPrinter_Type.Size = New System.Drawing.Size(115, 24)
        Me.cmbPrinter_Type.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmbPrinter_Type, "Dot")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(11, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 16)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Paper Size :"
        '
        'cmbPaperSize
        '
        Me.cmbPaperSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPaperSize.FormattingEnabled = True
        Me.cmbPaperSize.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbPaperSize.iIsFiler = False
        Me.cmbPaperSize.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbPaperSize.Items.AddRange(New Object() {"Default", "8x4", "8x5", "8x6", "8x7", "8x8", "8x9", "9x4", "9x5", "9x6", "9x7", "9x8", "9x9", "A4", "A5", "A6", "Letter", "Legal", "Label 56x75 mm (2.2x3.0 in)", "2x2", "2x3", "2x4", "2x5", "2x6", "3x2", "3x3", "3x4", "3x5", "3x6"})
        Me.cmbPaperSize.Location = New System.Drawing.Point(130, 47)
        Me.cmbPaperSize.Name = "cmbPaperSize"
        Me.cmbPaperSize.Size = New System.Drawing.Size(115, 24)
        Me.cmbPaperSize.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmbPaperSize, resources.GetString("cmbPaperSize.ToolTip"))
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Printer Type :"
        '
        'Tab_Dos_Print
        '
        Me.Tab_Dos_Print.Controls.Add(Me.chkTicket_Print_With_Deaft_Printing)
        Me.Tab_Dos_Print.Controls.Add(Me.Tab_Dos_Print_Setting)
        Me.Tab_Dos_Print.Location = New System.Drawing.Point(4, 25)
        Me.Tab_Dos_Print.Name = "Tab_Dos_Print"
        Me.Tab_Dos_Print.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Dos_Print.Size = New System.Drawing.Size(426, 319)
        Me.Tab_Dos_Print.TabIndex = 1
        Me.Tab_Dos_Print.Text = "Dos Print"
        Me.Tab_Dos_Print.UseVisualStyleBackColor = True
        '
        'chkTicket_Print_With_Deaft_Printing
        '
        Me.chkTicket_Print_With_Deaft_Printing.AutoSize = True
        Me.chkTicket_Print_With_Deaft_Printing.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTicket_Print_With_Deaft_Printing.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTicket_Print_With_Deaft_Printing.Location = New System.Drawing.Point(6, 6)
        Me.chkTicket_Print_With_Deaft_Printing.Name = "chkTicket_Print_With_Deaft_Printing"
        Me.chkTicket_Print_With_Deaft_Printing.Size = New System.Drawing.Size(307, 20)
        Me.chkTicket_Print_With_Deaft_Printing.TabIndex = 0
        Me.chkTicket_Print_With_Deaft_Printing.Text = "Ticket Print With Draft(DOS) Format"
        Me.chkTicket_Print_With_Deaft_Printing.UseVisualStyleBackColor = True
        '
        'Tab_Dos_Print_Setting
        '
        Me.Tab_Dos_Print_Setting.Controls.Add(Me.TabPage1)
        Me.Tab_Dos_Print_Setting.Controls.Add(Me.TabPage2)
        Me.Tab_Dos_Print_Setting.Controls.Add(Me.TabPage5)
        Me.Tab_Dos_Print_Setting.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Dos_Print_Setting.Location = New System.Drawing.Point(1, 44)
        Me.Tab_Dos_Print_Setting.Name = "Tab_Dos_Print_Setting"
        Me.Tab_Dos_Print_Setting.SelectedIndex = 0
        Me.Tab_Dos_Print_Setting.Size = New System.Drawing.Size(428, 272)
        Me.Tab_Dos_Print_Setting.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Charge)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_User)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Time)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Date)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Net_Wt)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Tare_Wt)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Gross_Wt)
        Me.TabPage1.Controls.Add(Me.chk_Print_Continue)
        Me.TabPage1.Controls.Add(Me.txt_Dos_Footer_Text)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Comp_Name)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Op_sign)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Address1)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Footer)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Address2)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Gross_Date)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Tare_Date)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Wt_Seprate_line)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_end_Line)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(420, 243)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Page 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Charge
        '
        Me.chk_Dos_Print_Charge.AutoSize = True
        Me.chk_Dos_Print_Charge.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Dos_Print_Charge.ForeColor = System.Drawing.Color.Black
        Me.chk_Dos_Print_Charge.Location = New System.Drawing.Point(257, 145)
        Me.chk_Dos_Print_Charge.Name = "chk_Dos_Print_Charge"
        Me.chk_Dos_Print_Charge.Size = New System.Drawing.Size(110, 19)
        Me.chk_Dos_Print_Charge.TabIndex = 16
        Me.chk_Dos_Print_Charge.Text = "Print Charge"
        Me.chk_Dos_Print_Charge.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_User
        '
        Me.chk_Dos_Print_User.AutoSize = True
        Me.chk_Dos_Print_User.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Dos_Print_User.ForeColor = System.Drawing.Color.Black
        Me.chk_Dos_Print_User.Location = New System.Drawing.Point(258, 127)
        Me.chk_Dos_Print_User.Name = "chk_Dos_Print_User"
        Me.chk_Dos_Print_User.Size = New System.Drawing.Size(131, 19)
        Me.chk_Dos_Print_User.TabIndex = 13
        Me.chk_Dos_Print_User.Text = "Print User Name"
        Me.chk_Dos_Print_User.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Time
        '
        Me.chk_Dos_Print_Time.AutoSize = True
        Me.chk_Dos_Print_Time.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Dos_Print_Time.ForeColor = System.Drawing.Color.Black
        Me.chk_Dos_Print_Time.Location = New System.Drawing.Point(258, 107)
        Me.chk_Dos_Print_Time.Name = "chk_Dos_Print_Time"
        Me.chk_Dos_Print_Time.Size = New System.Drawing.Size(96, 19)
        Me.chk_Dos_Print_Time.TabIndex = 11
        Me.chk_Dos_Print_Time.Text = "Print Time"
        Me.chk_Dos_Print_Time.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Date
        '
        Me.chk_Dos_Print_Date.AutoSize = True
        Me.chk_Dos_Print_Date.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Dos_Print_Date.ForeColor = System.Drawing.Color.Black
        Me.chk_Dos_Print_Date.Location = New System.Drawing.Point(258, 88)
        Me.chk_Dos_Print_Date.Name = "chk_Dos_Print_Date"
        Me.chk_Dos_Print_Date.Size = New System.Drawing.Size(96, 19)
        Me.chk_Dos_Print_Date.TabIndex = 9
        Me.chk_Dos_Print_Date.Text = "Print Date"
        Me.chk_Dos_Print_Date.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(234, 9)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1, 174)
        Me.Panel1.TabIndex = 15
        '
        'chk_Dos_Print_Net_Wt
        '
        Me.chk_Dos_Print_Net_Wt.AutoSize = True
        Me.chk_Dos_Print_Net_Wt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Dos_Print_Net_Wt.ForeColor = System.Drawing.Color.Black
        Me.chk_Dos_Print_Net_Wt.Location = New System.Drawing.Point(258, 69)
        Me.chk_Dos_Print_Net_Wt.Name = "chk_Dos_Print_Net_Wt"
        Me.chk_Dos_Print_Net_Wt.Size = New System.Drawing.Size(117, 19)
        Me.chk_Dos_Print_Net_Wt.TabIndex = 7
        Me.chk_Dos_Print_Net_Wt.Text = "Print Net Wt."
        Me.chk_Dos_Print_Net_Wt.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Tare_Wt
        '
        Me.chk_Dos_Print_Tare_Wt.AutoSize = True
        Me.chk_Dos_Print_Tare_Wt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Dos_Print_Tare_Wt.ForeColor = System.Drawing.Color.Black
        Me.chk_Dos_Print_Tare_Wt.Location = New System.Drawing.Point(258, 49)
        Me.chk_Dos_Print_Tare_Wt.Name = "chk_Dos_Print_Tare_Wt"
        Me.chk_Dos_Print_Tare_Wt.Size = New System.Drawing.Size(124, 19)
        Me.chk_Dos_Print_Tare_Wt.TabIndex = 4
        Me.chk_Dos_Print_Tare_Wt.Text = "Print Tare Wt."
        Me.chk_Dos_Print_Tare_Wt.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Gross_Wt
        '
        Me.chk_Dos_Print_Gross_Wt.AutoSize = True
        Me.chk_Dos_Print_Gross_Wt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Dos_Print_Gross_Wt.ForeColor = System.Drawing.Color.Black
        Me.chk_Dos_Print_Gross_Wt.Location = New System.Drawing.Point(258, 30)
        Me.chk_Dos_Print_Gross_Wt.Name = "chk_Dos_Print_Gross_Wt"
        Me.chk_Dos_Print_Gross_Wt.Size = New System.Drawing.Size(131, 19)
        Me.chk_Dos_Print_Gross_Wt.TabIndex = 2
        Me.chk_Dos_Print_Gross_Wt.Text = "Print Gross Wt."
        Me.chk_Dos_Print_Gross_Wt.UseVisualStyleBackColor = True
        '
        'chk_Print_Continue
        '
        Me.chk_Print_Continue.AutoSize = True
        Me.chk_Print_Continue.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Print_Continue.ForeColor = System.Drawing.Color.Black
        Me.chk_Print_Continue.Location = New System.Drawing.Point(258, 12)
        Me.chk_Print_Continue.Name = "chk_Print_Continue"
        Me.chk_Print_Continue.Size = New System.Drawing.Size(124, 19)
        Me.chk_Print_Continue.TabIndex = 1
        Me.chk_Print_Continue.Text = "Print Continue"
        Me.chk_Print_Continue.UseVisualStyleBackColor = True
        '
        'txt_Dos_Footer_Text
        '
        Me.txt_Dos_Footer_Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Dos_Footer_Text.iAllowDecimal = True
        Me.txt_Dos_Footer_Text.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Dos_Footer_Text.iFormat = "###########"
        Me.txt_Dos_Footer_Text.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txt_Dos_Footer_Text.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txt_Dos_Footer_Text.iMax = CType(0, Long)
        Me.txt_Dos_Footer_Text.iMin = CType(0, Long)
        Me.txt_Dos_Footer_Text.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextBox
        Me.txt_Dos_Footer_Text.Location = New System.Drawing.Point(18, 189)
        Me.txt_Dos_Footer_Text.Multiline = True
        Me.txt_Dos_Footer_Text.Name = "txt_Dos_Footer_Text"
        Me.txt_Dos_Footer_Text.Size = New System.Drawing.Size(392, 37)
        Me.txt_Dos_Footer_Text.TabIndex = 18
        '
        'chk_Dos_Print_Comp_Name
        '
        Me.chk_Dos_Print_Comp_Name.AutoSize = True
        Me.chk_Dos_Print_Comp_Name.Checked = True
        Me.chk_Dos_Print_Comp_Name.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Dos_Print_Comp_Name.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Dos_Print_Comp_Name.ForeColor = System.Drawing.Color.Black
        Me.chk_Dos_Print_Comp_Name.Location = New System.Drawing.Point(17, 12)
        Me.chk_Dos_Print_Comp_Name.Name = "chk_Dos_Print_Comp_Name"
        Me.chk_Dos_Print_Comp_Name.Size = New System.Drawing.Size(152, 19)
        Me.chk_Dos_Print_Comp_Name.TabIndex = 0
        Me.chk_Dos_Print_Comp_Name.Text = "Print Company Name"
        Me.chk_Dos_Print_Comp_Name.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Op_sign
        '
        Me.chk_Dos_Print_Op_sign.AutoSize = True
        Me.chk_Dos_Print_Op_sign.Checked = True
        Me.chk_Dos_Print_Op_sign.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Dos_Print_Op_sign.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Dos_Print_Op_sign.ForeColor = System.Drawing.Color.Black
        Me.chk_Dos_Print_Op_sign.Location = New System.Drawing.Point(17, 126)
        Me.chk_Dos_Print_Op_sign.Name = "chk_Dos_Print_Op_sign"
        Me.chk_Dos_Print_Op_sign.Size = New System.Drawing.Size(159, 19)
        Me.chk_Dos_Print_Op_sign.TabIndex = 12
        Me.chk_Dos_Print_Op_sign.Text = "Print Operator Sign"
        Me.chk_Dos_Print_Op_sign.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Address1
        '
        Me.chk_Dos_Print_Address1.AutoSize = True
        Me.chk_Dos_Print_Address1.Checked = True
        Me.chk_Dos_Print_Address1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Dos_Print_Address1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Dos_Print_Address1.ForeColor = System.Drawing.Color.Black
        Me.chk_Dos_Print_Address1.Location = New System.Drawing.Point(17, 31)
        Me.chk_Dos_Print_Address1.Name = "chk_Dos_Print_Address1"
        Me.chk_Dos_Print_Address1.Size = New System.Drawing.Size(124, 19)
        Me.chk_Dos_Print_Address1.TabIndex = 3
        Me.chk_Dos_Print_Address1.Text = "Print Address1"
        Me.chk_Dos_Print_Address1.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Footer
        '
        Me.chk_Dos_Print_Footer.AutoSize = True
        Me.chk_Dos_Print_Footer.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Dos_Print_Footer.ForeColor = System.Drawing.Color.Black
        Me.chk_Dos_Print_Footer.Location = New System.Drawing.Point(17, 168)
        Me.chk_Dos_Print_Footer.Name = "chk_Dos_Print_Footer"
        Me.chk_Dos_Print_Footer.Size = New System.Drawing.Size(110, 19)
        Me.chk_Dos_Print_Footer.TabIndex = 17
        Me.chk_Dos_Print_Footer.Text = "Print Footer"
        Me.chk_Dos_Print_Footer.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Address2
        '
        Me.chk_Dos_Print_Address2.AutoSize = True
        Me.chk_Dos_Print_Address2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Dos_Print_Address2.ForeColor = System.Drawing.Color.Black
        Me.chk_Dos_Print_Address2.Location = New System.Drawing.Point(17, 50)
        Me.chk_Dos_Print_Address2.Name = "chk_Dos_Print_Address2"
        Me.chk_Dos_Print_Address2.Size = New System.Drawing.Size(124, 19)
        Me.chk_Dos_Print_Address2.TabIndex = 5
        Me.chk_Dos_Print_Address2.Text = "Print Address2"
        Me.chk_Dos_Print_Address2.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Gross_Date
        '
        Me.chk_Dos_Print_Gross_Date.AutoSize = True
        Me.chk_Dos_Print_Gross_Date.Checked = True
        Me.chk_Dos_Print_Gross_Date.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Dos_Print_Gross_Date.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Dos_Print_Gross_Date.ForeColor = System.Drawing.Color.Black
        Me.chk_Dos_Print_Gross_Date.Location = New System.Drawing.Point(17, 69)
        Me.chk_Dos_Print_Gross_Date.Name = "chk_Dos_Print_Gross_Date"
        Me.chk_Dos_Print_Gross_Date.Size = New System.Drawing.Size(138, 19)
        Me.chk_Dos_Print_Gross_Date.TabIndex = 6
        Me.chk_Dos_Print_Gross_Date.Text = "Print Gross Date"
        Me.chk_Dos_Print_Gross_Date.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Tare_Date
        '
        Me.chk_Dos_Print_Tare_Date.AutoSize = True
        Me.chk_Dos_Print_Tare_Date.Checked = True
        Me.chk_Dos_Print_Tare_Date.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Dos_Print_Tare_Date.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Dos_Print_Tare_Date.ForeColor = System.Drawing.Color.Black
        Me.chk_Dos_Print_Tare_Date.Location = New System.Drawing.Point(17, 88)
        Me.chk_Dos_Print_Tare_Date.Name = "chk_Dos_Print_Tare_Date"
        Me.chk_Dos_Print_Tare_Date.Size = New System.Drawing.Size(131, 19)
        Me.chk_Dos_Print_Tare_Date.TabIndex = 8
        Me.chk_Dos_Print_Tare_Date.Text = "Print Tare Date"
        Me.chk_Dos_Print_Tare_Date.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Wt_Seprate_line
        '
        Me.chk_Dos_Print_Wt_Seprate_line.AutoSize = True
        Me.chk_Dos_Print_Wt_Seprate_line.Checked = True
        Me.chk_Dos_Print_Wt_Seprate_line.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Dos_Print_Wt_Seprate_line.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Dos_Print_Wt_Seprate_line.ForeColor = System.Drawing.Color.Black
        Me.chk_Dos_Print_Wt_Seprate_line.Location = New System.Drawing.Point(17, 107)
        Me.chk_Dos_Print_Wt_Seprate_line.Name = "chk_Dos_Print_Wt_Seprate_line"
        Me.chk_Dos_Print_Wt_Seprate_line.Size = New System.Drawing.Size(194, 19)
        Me.chk_Dos_Print_Wt_Seprate_line.TabIndex = 10
        Me.chk_Dos_Print_Wt_Seprate_line.Text = "Print Weight Seprat Line"
        Me.chk_Dos_Print_Wt_Seprate_line.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_end_Line
        '
        Me.chk_Dos_Print_end_Line.AutoSize = True
        Me.chk_Dos_Print_end_Line.Checked = True
        Me.chk_Dos_Print_end_Line.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Dos_Print_end_Line.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Dos_Print_end_Line.ForeColor = System.Drawing.Color.Black
        Me.chk_Dos_Print_end_Line.Location = New System.Drawing.Point(17, 145)
        Me.chk_Dos_Print_end_Line.Name = "chk_Dos_Print_end_Line"
        Me.chk_Dos_Print_end_Line.Size = New System.Drawing.Size(131, 19)
        Me.chk_Dos_Print_end_Line.TabIndex = 14
        Me.chk_Dos_Print_end_Line.Text = "Print  End Line"
        Me.chk_Dos_Print_end_Line.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Controls.Add(Me.lblWeight_Char)
        Me.TabPage2.Controls.Add(Me.txt_Dos_Weight_Char)
        Me.TabPage2.Controls.Add(Me.lblTotal_Width)
        Me.TabPage2.Controls.Add(Me.txt_Dos_Total_Width)
        Me.TabPage2.Controls.Add(Me.txt_Dos_Mid_Space)
        Me.TabPage2.Controls.Add(Me.lblSlip_Column)
        Me.TabPage2.Controls.Add(Me.lblMid_Space)
        Me.TabPage2.Controls.Add(Me.cmb_Dos_Slip_Column)
        Me.TabPage2.Controls.Add(Me.txt_Dos_Column_Value_width)
        Me.TabPage2.Controls.Add(Me.lblLeft_Space)
        Me.TabPage2.Controls.Add(Me.lblColumn_Header_Value)
        Me.TabPage2.Controls.Add(Me.txt_Dos_Left_Space)
        Me.TabPage2.Controls.Add(Me.txt_Dos_Column_Header_Width)
        Me.TabPage2.Controls.Add(Me.lblRight_space)
        Me.TabPage2.Controls.Add(Me.lblColumn_Header_Width)
        Me.TabPage2.Controls.Add(Me.txt_Dos_Right_space)
        Me.TabPage2.Controls.Add(Me.txt_Dos_Bottom_space)
        Me.TabPage2.Controls.Add(Me.lblFeed_Bottom_line)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(420, 243)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Page 2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(229, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1, 221)
        Me.Panel2.TabIndex = 18
        '
        'lblWeight_Char
        '
        Me.lblWeight_Char.AutoSize = True
        Me.lblWeight_Char.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeight_Char.ForeColor = System.Drawing.Color.Black
        Me.lblWeight_Char.Location = New System.Drawing.Point(246, 44)
        Me.lblWeight_Char.Name = "lblWeight_Char"
        Me.lblWeight_Char.Size = New System.Drawing.Size(98, 15)
        Me.lblWeight_Char.TabIndex = 6
        Me.lblWeight_Char.Text = "Weight Char :"
        '
        'txt_Dos_Weight_Char
        '
        Me.txt_Dos_Weight_Char.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Dos_Weight_Char.iAllowDecimal = True
        Me.txt_Dos_Weight_Char.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Dos_Weight_Char.iFormat = "###########"
        Me.txt_Dos_Weight_Char.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txt_Dos_Weight_Char.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txt_Dos_Weight_Char.iMax = CType(0, Long)
        Me.txt_Dos_Weight_Char.iMin = CType(0, Long)
        Me.txt_Dos_Weight_Char.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txt_Dos_Weight_Char.Location = New System.Drawing.Point(349, 44)
        Me.txt_Dos_Weight_Char.Name = "txt_Dos_Weight_Char"
        Me.txt_Dos_Weight_Char.Size = New System.Drawing.Size(36, 20)
        Me.txt_Dos_Weight_Char.TabIndex = 7
        Me.txt_Dos_Weight_Char.Text = "10"
        '
        'lblTotal_Width
        '
        Me.lblTotal_Width.AutoSize = True
        Me.lblTotal_Width.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal_Width.ForeColor = System.Drawing.Color.Black
        Me.lblTotal_Width.Location = New System.Drawing.Point(246, 18)
        Me.lblTotal_Width.Name = "lblTotal_Width"
        Me.lblTotal_Width.Size = New System.Drawing.Size(98, 15)
        Me.lblTotal_Width.TabIndex = 2
        Me.lblTotal_Width.Text = "Total Width :"
        '
        'txt_Dos_Total_Width
        '
        Me.txt_Dos_Total_Width.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Dos_Total_Width.iAllowDecimal = True
        Me.txt_Dos_Total_Width.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Dos_Total_Width.iFormat = "###########"
        Me.txt_Dos_Total_Width.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txt_Dos_Total_Width.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txt_Dos_Total_Width.iMax = CType(0, Long)
        Me.txt_Dos_Total_Width.iMin = CType(0, Long)
        Me.txt_Dos_Total_Width.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txt_Dos_Total_Width.Location = New System.Drawing.Point(349, 18)
        Me.txt_Dos_Total_Width.Name = "txt_Dos_Total_Width"
        Me.txt_Dos_Total_Width.Size = New System.Drawing.Size(36, 20)
        Me.txt_Dos_Total_Width.TabIndex = 3
        Me.txt_Dos_Total_Width.Text = "75"
        '
        'txt_Dos_Mid_Space
        '
        Me.txt_Dos_Mid_Space.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Dos_Mid_Space.iAllowDecimal = True
        Me.txt_Dos_Mid_Space.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Dos_Mid_Space.iFormat = "###########"
        Me.txt_Dos_Mid_Space.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txt_Dos_Mid_Space.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txt_Dos_Mid_Space.iMax = CType(0, Long)
        Me.txt_Dos_Mid_Space.iMin = CType(0, Long)
        Me.txt_Dos_Mid_Space.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txt_Dos_Mid_Space.Location = New System.Drawing.Point(178, 172)
        Me.txt_Dos_Mid_Space.Name = "txt_Dos_Mid_Space"
        Me.txt_Dos_Mid_Space.Size = New System.Drawing.Size(36, 20)
        Me.txt_Dos_Mid_Space.TabIndex = 17
        Me.txt_Dos_Mid_Space.Text = "1"
        '
        'lblSlip_Column
        '
        Me.lblSlip_Column.AutoSize = True
        Me.lblSlip_Column.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlip_Column.ForeColor = System.Drawing.Color.Black
        Me.lblSlip_Column.Location = New System.Drawing.Point(14, 18)
        Me.lblSlip_Column.Name = "lblSlip_Column"
        Me.lblSlip_Column.Size = New System.Drawing.Size(98, 15)
        Me.lblSlip_Column.TabIndex = 0
        Me.lblSlip_Column.Text = "Slip Column :"
        '
        'lblMid_Space
        '
        Me.lblMid_Space.AutoSize = True
        Me.lblMid_Space.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMid_Space.ForeColor = System.Drawing.Color.Black
        Me.lblMid_Space.Location = New System.Drawing.Point(14, 175)
        Me.lblMid_Space.Name = "lblMid_Space"
        Me.lblMid_Space.Size = New System.Drawing.Size(161, 15)
        Me.lblMid_Space.TabIndex = 16
        Me.lblMid_Space.Text = "Mid Space (Column 2 ):"
        '
        'cmb_Dos_Slip_Column
        '
        Me.cmb_Dos_Slip_Column.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Dos_Slip_Column.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Dos_Slip_Column.FormattingEnabled = True
        Me.cmb_Dos_Slip_Column.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmb_Dos_Slip_Column.iIsFiler = False
        Me.cmb_Dos_Slip_Column.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmb_Dos_Slip_Column.Items.AddRange(New Object() {"1", "2"})
        Me.cmb_Dos_Slip_Column.Location = New System.Drawing.Point(178, 15)
        Me.cmb_Dos_Slip_Column.Name = "cmb_Dos_Slip_Column"
        Me.cmb_Dos_Slip_Column.Size = New System.Drawing.Size(36, 21)
        Me.cmb_Dos_Slip_Column.TabIndex = 1
        '
        'txt_Dos_Column_Value_width
        '
        Me.txt_Dos_Column_Value_width.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Dos_Column_Value_width.iAllowDecimal = True
        Me.txt_Dos_Column_Value_width.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Dos_Column_Value_width.iFormat = "###########"
        Me.txt_Dos_Column_Value_width.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txt_Dos_Column_Value_width.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txt_Dos_Column_Value_width.iMax = CType(0, Long)
        Me.txt_Dos_Column_Value_width.iMin = CType(0, Long)
        Me.txt_Dos_Column_Value_width.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txt_Dos_Column_Value_width.Location = New System.Drawing.Point(178, 147)
        Me.txt_Dos_Column_Value_width.Name = "txt_Dos_Column_Value_width"
        Me.txt_Dos_Column_Value_width.Size = New System.Drawing.Size(36, 20)
        Me.txt_Dos_Column_Value_width.TabIndex = 15
        Me.txt_Dos_Column_Value_width.Text = "15"
        '
        'lblLeft_Space
        '
        Me.lblLeft_Space.AutoSize = True
        Me.lblLeft_Space.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeft_Space.ForeColor = System.Drawing.Color.Black
        Me.lblLeft_Space.Location = New System.Drawing.Point(14, 44)
        Me.lblLeft_Space.Name = "lblLeft_Space"
        Me.lblLeft_Space.Size = New System.Drawing.Size(91, 15)
        Me.lblLeft_Space.TabIndex = 4
        Me.lblLeft_Space.Text = "Left Space :"
        '
        'lblColumn_Header_Value
        '
        Me.lblColumn_Header_Value.AutoSize = True
        Me.lblColumn_Header_Value.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColumn_Header_Value.ForeColor = System.Drawing.Color.Black
        Me.lblColumn_Header_Value.Location = New System.Drawing.Point(14, 150)
        Me.lblColumn_Header_Value.Name = "lblColumn_Header_Value"
        Me.lblColumn_Header_Value.Size = New System.Drawing.Size(147, 15)
        Me.lblColumn_Header_Value.TabIndex = 14
        Me.lblColumn_Header_Value.Text = "Column Value Width :"
        '
        'txt_Dos_Left_Space
        '
        Me.txt_Dos_Left_Space.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Dos_Left_Space.iAllowDecimal = True
        Me.txt_Dos_Left_Space.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Dos_Left_Space.iFormat = "###########"
        Me.txt_Dos_Left_Space.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txt_Dos_Left_Space.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txt_Dos_Left_Space.iMax = CType(0, Long)
        Me.txt_Dos_Left_Space.iMin = CType(0, Long)
        Me.txt_Dos_Left_Space.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txt_Dos_Left_Space.Location = New System.Drawing.Point(178, 41)
        Me.txt_Dos_Left_Space.Name = "txt_Dos_Left_Space"
        Me.txt_Dos_Left_Space.Size = New System.Drawing.Size(36, 20)
        Me.txt_Dos_Left_Space.TabIndex = 5
        Me.txt_Dos_Left_Space.Text = "5"
        '
        'txt_Dos_Column_Header_Width
        '
        Me.txt_Dos_Column_Header_Width.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Dos_Column_Header_Width.iAllowDecimal = True
        Me.txt_Dos_Column_Header_Width.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Dos_Column_Header_Width.iFormat = "###########"
        Me.txt_Dos_Column_Header_Width.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txt_Dos_Column_Header_Width.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txt_Dos_Column_Header_Width.iMax = CType(0, Long)
        Me.txt_Dos_Column_Header_Width.iMin = CType(0, Long)
        Me.txt_Dos_Column_Header_Width.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txt_Dos_Column_Header_Width.Location = New System.Drawing.Point(178, 119)
        Me.txt_Dos_Column_Header_Width.Name = "txt_Dos_Column_Header_Width"
        Me.txt_Dos_Column_Header_Width.Size = New System.Drawing.Size(36, 20)
        Me.txt_Dos_Column_Header_Width.TabIndex = 13
        Me.txt_Dos_Column_Header_Width.Text = "15"
        '
        'lblRight_space
        '
        Me.lblRight_space.AutoSize = True
        Me.lblRight_space.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRight_space.ForeColor = System.Drawing.Color.Black
        Me.lblRight_space.Location = New System.Drawing.Point(14, 70)
        Me.lblRight_space.Name = "lblRight_space"
        Me.lblRight_space.Size = New System.Drawing.Size(98, 15)
        Me.lblRight_space.TabIndex = 8
        Me.lblRight_space.Text = "Right Space :"
        '
        'lblColumn_Header_Width
        '
        Me.lblColumn_Header_Width.AutoSize = True
        Me.lblColumn_Header_Width.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColumn_Header_Width.ForeColor = System.Drawing.Color.Black
        Me.lblColumn_Header_Width.Location = New System.Drawing.Point(14, 122)
        Me.lblColumn_Header_Width.Name = "lblColumn_Header_Width"
        Me.lblColumn_Header_Width.Size = New System.Drawing.Size(154, 15)
        Me.lblColumn_Header_Width.TabIndex = 12
        Me.lblColumn_Header_Width.Text = "Column Header Width :"
        '
        'txt_Dos_Right_space
        '
        Me.txt_Dos_Right_space.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Dos_Right_space.iAllowDecimal = True
        Me.txt_Dos_Right_space.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Dos_Right_space.iFormat = "###########"
        Me.txt_Dos_Right_space.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txt_Dos_Right_space.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txt_Dos_Right_space.iMax = CType(0, Long)
        Me.txt_Dos_Right_space.iMin = CType(0, Long)
        Me.txt_Dos_Right_space.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txt_Dos_Right_space.Location = New System.Drawing.Point(178, 67)
        Me.txt_Dos_Right_space.Name = "txt_Dos_Right_space"
        Me.txt_Dos_Right_space.Size = New System.Drawing.Size(36, 20)
        Me.txt_Dos_Right_space.TabIndex = 9
        Me.txt_Dos_Right_space.Text = "5"
        '
        'txt_Dos_Bottom_space
        '
        Me.txt_Dos_Bottom_space.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Dos_Bottom_space.iAllowDecimal = True
        Me.txt_Dos_Bottom_space.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Dos_Bottom_space.iFormat = "###########"
        Me.txt_Dos_Bottom_space.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txt_Dos_Bottom_space.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txt_Dos_Bottom_space.iMax = CType(0, Long)
        Me.txt_Dos_Bottom_space.iMin = CType(0, Long)
        Me.txt_Dos_Bottom_space.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txt_Dos_Bottom_space.Location = New System.Drawing.Point(178, 93)
        Me.txt_Dos_Bottom_space.Name = "txt_Dos_Bottom_space"
        Me.txt_Dos_Bottom_space.Size = New System.Drawing.Size(36, 20)
        Me.txt_Dos_Bottom_space.TabIndex = 11
        Me.txt_Dos_Bottom_space.Text = "5"
        '
        'lblFeed_Bottom_line
        '
        Me.lblFeed_Bottom_line.AutoSize = True
        Me.lblFeed_Bottom_line.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeed_Bottom_line.ForeColor = System.Drawing.Color.Black
        Me.lblFeed_Bottom_line.Location = New System.Drawing.Point(14, 96)
        Me.lblFeed_Bottom_line.Name = "lblFeed_Bottom_line"
        Me.lblFeed_Bottom_line.Size = New System.Drawing.Size(105, 15)
        Me.lblFeed_Bottom_line.TabIndex = 10
        Me.lblFeed_Bottom_line.Text = "Bottom Space :"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.lblNet_weight_Text)
        Me.TabPage5.Controls.Add(Me.txtDos_Slip_No_Caption)
        Me.TabPage5.Controls.Add(Me.lblDos_Slip_Caption)
        Me.TabPage5.Controls.Add(Me.txt_Dos_Net_Wt_Caption)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(420, 243)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "Page 3"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'lblNet_weight_Text
        '
        Me.lblNet_weight_Text.AutoSize = True
        Me.lblNet_weight_Text.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNet_weight_Text.ForeColor = System.Drawing.Color.Black
        Me.lblNet_weight_Text.Location = New System.Drawing.Point(6, 43)
        Me.lblNet_weight_Text.Name = "lblNet_weight_Text"
        Me.lblNet_weight_Text.Size = New System.Drawing.Size(105, 15)
        Me.lblNet_weight_Text.TabIndex = 2
        Me.lblNet_weight_Text.Text = "Lable Net Wt :"
        '
        'txtDos_Slip_No_Caption
        '
        Me.txtDos_Slip_No_Caption.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDos_Slip_No_Caption.iAllowDecimal = True
        Me.txtDos_Slip_No_Caption.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDos_Slip_No_Caption.iFormat = "###########"
        Me.txtDos_Slip_No_Caption.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtDos_Slip_No_Caption.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtDos_Slip_No_Caption.iMax = CType(0, Long)
        Me.txtDos_Slip_No_Caption.iMin = CType(0, Long)
        Me.txtDos_Slip_No_Caption.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextBox
        Me.txtDos_Slip_No_Caption.Location = New System.Drawing.Point(118, 12)
        Me.txtDos_Slip_No_Caption.Name = "txtDos_Slip_No_Caption"
        Me.txtDos_Slip_No_Caption.Size = New System.Drawing.Size(141, 21)
        Me.txtDos_Slip_No_Caption.TabIndex = 1
        Me.txtDos_Slip_No_Caption.Text = "Slip No "
        '
        'lblDos_Slip_Caption
        '
        Me.lblDos_Slip_Caption.AutoSize = True
        Me.lblDos_Slip_Caption.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDos_Slip_Caption.ForeColor = System.Drawing.Color.Black
        Me.lblDos_Slip_Caption.Location = New System.Drawing.Point(6, 15)
        Me.lblDos_Slip_Caption.Name = "lblDos_Slip_Caption"
        Me.lblDos_Slip_Caption.Size = New System.Drawing.Size(112, 15)
        Me.lblDos_Slip_Caption.TabIndex = 0
        Me.lblDos_Slip_Caption.Text = "Lable Slip No :"
        '
        'txt_Dos_Net_Wt_Caption
        '
        Me.txt_Dos_Net_Wt_Caption.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Dos_Net_Wt_Caption.iAllowDecimal = True
        Me.txt_Dos_Net_Wt_Caption.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Dos_Net_Wt_Caption.iFormat = "###########"
        Me.txt_Dos_Net_Wt_Caption.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txt_Dos_Net_Wt_Caption.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txt_Dos_Net_Wt_Caption.iMax = CType(0, Long)
        Me.txt_Dos_Net_Wt_Caption.iMin = CType(0, Long)
        Me.txt_Dos_Net_Wt_Caption.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextBox
        Me.txt_Dos_Net_Wt_Caption.Location = New System.Drawing.Point(118, 39)
        Me.txt_Dos_Net_Wt_Caption.Name = "txt_Dos_Net_Wt_Caption"
        Me.txt_Dos_Net_Wt_Caption.Size = New System.Drawing.Size(141, 21)
        Me.txt_Dos_Net_Wt_Caption.TabIndex = 3
        Me.txt_Dos_Net_Wt_Caption.Text = "Net Weight"
        '
        'Tab_Information
        '
        Me.Tab_Information.Controls.Add(Me.Label4)
        Me.Tab_Information.Controls.Add(Me.Label7)
        Me.Tab_Information.Controls.Add(Me.Label6)
        Me.Tab_Information.Controls.Add(Me.Label5)
        Me.Tab_Information.Location = New System.Drawing.Point(4, 25)
        Me.Tab_Information.Name = "Tab_Information"
        Me.Tab_Information.Size = New System.Drawing.Size(426, 319)
        Me.Tab_Information.TabIndex = 2
        Me.Tab_Information.Text = "Information"
        Me.Tab_Information.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(13, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(399, 67)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "3 => Windows Base Printing With CCTV Photo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      --> Select Laser printer and paper size" & _
            " A4." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      --> Tickmark on CCTV enable option." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ToolTip1.SetToolTip(Me.Label4, "If user want to modify Ticket Report then" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "click on ""Modify"" Buttom follow instructi" & _
                "on.")
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(13, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(399, 67)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "2 => Windows Base Printing Simple" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      --> Select dot metrix printer and paper" & _
            " size." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ToolTip1.SetToolTip(Me.Label7, "If user want to modify Ticket Report then" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "click on ""Modify"" Buttom follow instructi" & _
                "on.")
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(21, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(399, 85)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "1 => DOS Based Printing (Speedy ticket Printing)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        --> when select option ""Ti" & _
            "cket print with DOS Format""  its used DOS Printing format." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        --> it w" & _
            "ill not work without LPT 1 port."
        Me.ToolTip1.SetToolTip(Me.Label6, "If user want to modify Ticket Report then" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "click on ""Modify"" Buttom follow instructi" & _
                "on.")
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Location = New System.Drawing.Point(2, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(415, 21)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "=> Software provide three type of printing option."
        Me.ToolTip1.SetToolTip(Me.Label5, "If user want to modify Ticket Report then" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "click on ""Modify"" Buttom follow instructi" & _
                "on.")
        '
        'CmbPrinter
        '
        Me.CmbPrinter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbPrinter.FormattingEnabled = True
        Me.CmbPrinter.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.CmbPrinter.iIsFiler = False
        Me.CmbPrinter.iLostFoucsColor = System.Drawing.Color.Empty
        Me.CmbPrinter.Items.AddRange(New Object() {"Default"})
        Me.CmbPrinter.Location = New System.Drawing.Point(131, 341)
        Me.CmbPrinter.Name = "CmbPrinter"
        Me.CmbPrinter.Size = New System.Drawing.Size(31, 24)
        Me.CmbPrinter.TabIndex = 2
        Me.CmbPrinter.Visible = False
        '
        'lblPrinter
        '
        Me.lblPrinter.AutoSize = True
        Me.lblPrinter.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrinter.Location = New System.Drawing.Point(6, 345)
        Me.lblPrinter.Name = "lblPrinter"
        Me.lblPrinter.Size = New System.Drawing.Size(120, 16)
        Me.lblPrinter.TabIndex = 1
        Me.lblPrinter.Text = "Printer Name :"
        Me.lblPrinter.Visible = False
        '
        'GrpSlipSetting
        '
        Me.GrpSlipSetting.Controls.Add(Me.TabControl1)
        Me.GrpSlipSetting.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpSlipSetting.Location = New System.Drawing.Point(217, 35)
        Me.GrpSlipSetting.Name = "GrpSlipSetting"
        Me.GrpSlipSetting.Size = New System.Drawing.Size(444, 373)
        Me.GrpSlipSetting.TabIndex = 4
        Me.GrpSlipSetting.TabStop = False
        Me.GrpSlipSetting.Text = Sett_Slip_Setting
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(3, 19)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(438, 351)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.chk_Allow_Save_Zero_Weight)
        Me.TabPage3.Controls.Add(Me.chkSlipEntryDateEditable)
        Me.TabPage3.Controls.Add(Me.chkAskForSlipPrinting)
        Me.TabPage3.Controls.Add(Me.chk_Enable_Manual_Tare_Entry)
        Me.TabPage3.Controls.Add(Me.chkIsManualEntryRequire)
        Me.TabPage3.Controls.Add(Me.chkSlipEntryDateVisible)
        Me.TabPage3.Controls.Add(Me.txtDisplay_Stable_Reading_Cycle)
        Me.TabPage3.Controls.Add(Me.chk_Open_Slip_Entry_Form_After_User_Login)
        Me.TabPage3.Controls.Add(Me.chkConnect_Comport_Automatic_With_Form_Opening)
        Me.TabPage3.Controls.Add(Me.ChkDisplay_Stable_Reading)
        Me.TabPage3.Controls.Add(Me.chkSlipEntryDateVisibleInReports)
        Me.TabPage3.Controls.Add(Me.chkMulti_Weigh_Feature_Require)
        Me.TabPage3.Controls.Add(Me.ChkGrossWeightIsVisibleInSlipRegisterReports)
        Me.TabPage3.Controls.Add(Me.Chk_Is_User_Password_Auto_Expire)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(430, 322)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Page 1"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'chk_Allow_Save_Zero_Weight
        '
        Me.chk_Allow_Save_Zero_Weight.AutoSize = True
        Me.chk_Allow_Save_Zero_Weight.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Allow_Save_Zero_Weight.Location = New System.Drawing.Point(13, 279)
        Me.chk_Allow_Save_Zero_Weight.Name = "chk_Allow_Save_Zero_Weight"
        Me.chk_Allow_Save_Zero_Weight.Size = New System.Drawing.Size(243, 20)
        Me.chk_Allow_Save_Zero_Weight.TabIndex = 13
        Me.chk_Allow_Save_Zero_Weight.Text = "Allow To Save (Zero Weight)"
        Me.chk_Allow_Save_Zero_Weight.UseVisualStyleBackColor = True
        '
        'chkSlipEntryDateEditable
        '
        Me.chkSlipEntryDateEditable.AutoSize = True
        Me.chkSlipEntryDateEditable.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSlipEntryDateEditable.Location = New System.Drawing.Point(13, 5)
        Me.chkSlipEntryDateEditable.Name = "chkSlipEntryDateEditable"
        Me.chkSlipEntryDateEditable.Size = New System.Drawing.Size(219, 20)
        Me.chkSlipEntryDateEditable.TabIndex = 0
        Me.chkSlipEntryDateEditable.Text = "Slip Entry Date Editable"
        Me.chkSlipEntryDateEditable.UseVisualStyleBackColor = True
        '
        'chkAskForSlipPrinting
        '
        Me.chkAskForSlipPrinting.AutoSize = True
        Me.chkAskForSlipPrinting.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAskForSlipPrinting.Location = New System.Drawing.Point(13, 41)
        Me.chkAskForSlipPrinting.Name = "chkAskForSlipPrinting"
        Me.chkAskForSlipPrinting.Size = New System.Drawing.Size(171, 20)
        Me.chkAskForSlipPrinting.TabIndex = 2
        Me.chkAskForSlipPrinting.Text = "Slip Print Preview"
        Me.chkAskForSlipPrinting.UseVisualStyleBackColor = True
        '
        'chk_Enable_Manual_Tare_Entry
        '
        Me.chk_Enable_Manual_Tare_Entry.AutoSize = True
        Me.chk_Enable_Manual_Tare_Entry.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Enable_Manual_Tare_Entry.Location = New System.Drawing.Point(13, 128)
        Me.chk_Enable_Manual_Tare_Entry.Name = "chk_Enable_Manual_Tare_Entry"
        Me.chk_Enable_Manual_Tare_Entry.Size = New System.Drawing.Size(275, 20)
        Me.chk_Enable_Manual_Tare_Entry.TabIndex = 6
        Me.chk_Enable_Manual_Tare_Entry.Text = "Active Manual Tare Weight Entry"
        Me.chk_Enable_Manual_Tare_Entry.UseVisualStyleBackColor = True
        '
        'chkIsManualEntryRequire
        '
        Me.chkIsManualEntryRequire.AutoSize = True
        Me.chkIsManualEntryRequire.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsManualEntryRequire.Location = New System.Drawing.Point(13, 59)
        Me.chkIsManualEntryRequire.Name = "chkIsManualEntryRequire"
        Me.chkIsManualEntryRequire.Size = New System.Drawing.Size(235, 20)
        Me.chkIsManualEntryRequire.TabIndex = 3
        Me.chkIsManualEntryRequire.Text = "Active Manual Entry Option"
        Me.chkIsManualEntryRequire.UseVisualStyleBackColor = True
        '
        'chkSlipEntryDateVisible
        '
        Me.chkSlipEntryDateVisible.AutoSize = True
        Me.chkSlipEntryDateVisible.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSlipEntryDateVisible.Location = New System.Drawing.Point(13, 23)
        Me.chkSlipEntryDateVisible.Name = "chkSlipEntryDateVisible"
        Me.chkSlipEntryDateVisible.Size = New System.Drawing.Size(211, 20)
        Me.chkSlipEntryDateVisible.TabIndex = 1
        Me.chkSlipEntryDateVisible.Text = "Slip Entry Date Visible"
        Me.chkSlipEntryDateVisible.UseVisualStyleBackColor = True
        '
        'txtDisplay_Stable_Reading_Cycle
        '
        Me.txtDisplay_Stable_Reading_Cycle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisplay_Stable_Reading_Cycle.iAllowDecimal = True
        Me.txtDisplay_Stable_Reading_Cycle.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDisplay_Stable_Reading_Cycle.iFormat = "###########"
        Me.txtDisplay_Stable_Reading_Cycle.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtDisplay_Stable_Reading_Cycle.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtDisplay_Stable_Reading_Cycle.iMax = CType(0, Long)
        Me.txtDisplay_Stable_Reading_Cycle.iMin = CType(0, Long)
        Me.txtDisplay_Stable_Reading_Cycle.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txtDisplay_Stable_Reading_Cycle.Location = New System.Drawing.Point(225, 250)
        Me.txtDisplay_Stable_Reading_Cycle.Name = "txtDisplay_Stable_Reading_Cycle"
        Me.txtDisplay_Stable_Reading_Cycle.Size = New System.Drawing.Size(40, 22)
        Me.txtDisplay_Stable_Reading_Cycle.TabIndex = 12
        Me.txtDisplay_Stable_Reading_Cycle.Text = "10"
        '
        'chk_Open_Slip_Entry_Form_After_User_Login
        '
        Me.chk_Open_Slip_Entry_Form_After_User_Login.AutoSize = True
        Me.chk_Open_Slip_Entry_Form_After_User_Login.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Open_Slip_Entry_Form_After_User_Login.Location = New System.Drawing.Point(13, 110)
        Me.chk_Open_Slip_Entry_Form_After_User_Login.Name = "chk_Open_Slip_Entry_Form_After_User_Login"
        Me.chk_Open_Slip_Entry_Form_After_User_Login.Size = New System.Drawing.Size(331, 20)
        Me.chk_Open_Slip_Entry_Form_After_User_Login.TabIndex = 5
        Me.chk_Open_Slip_Entry_Form_After_User_Login.Text = "Open Slip Entry Form After User Login "
        Me.chk_Open_Slip_Entry_Form_After_User_Login.UseVisualStyleBackColor = True
        '
        'chkConnect_Comport_Automatic_With_Form_Opening
        '
        Me.chkConnect_Comport_Automatic_With_Form_Opening.AutoSize = True
        Me.chkConnect_Comport_Automatic_With_Form_Opening.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConnect_Comport_Automatic_With_Form_Opening.Location = New System.Drawing.Point(13, 92)
        Me.chkConnect_Comport_Automatic_With_Form_Opening.Name = "chkConnect_Comport_Automatic_With_Form_Opening"
        Me.chkConnect_Comport_Automatic_With_Form_Opening.Size = New System.Drawing.Size(443, 20)
        Me.chkConnect_Comport_Automatic_With_Form_Opening.TabIndex = 4
        Me.chkConnect_Comport_Automatic_With_Form_Opening.Text = "Connect Comport Automatic When Slip Entry Form Open."
        Me.chkConnect_Comport_Automatic_With_Form_Opening.UseVisualStyleBackColor = True
        '
        'ChkDisplay_Stable_Reading
        '
        Me.ChkDisplay_Stable_Reading.AutoSize = True
        Me.ChkDisplay_Stable_Reading.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkDisplay_Stable_Reading.Location = New System.Drawing.Point(13, 250)
        Me.ChkDisplay_Stable_Reading.Name = "ChkDisplay_Stable_Reading"
        Me.ChkDisplay_Stable_Reading.Size = New System.Drawing.Size(219, 20)
        Me.ChkDisplay_Stable_Reading.TabIndex = 11
        Me.ChkDisplay_Stable_Reading.Text = "Display Stable Reading :"
        Me.ChkDisplay_Stable_Reading.UseVisualStyleBackColor = True
        '
        'chkSlipEntryDateVisibleInReports
        '
        Me.chkSlipEntryDateVisibleInReports.AutoSize = True
        Me.chkSlipEntryDateVisibleInReports.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSlipEntryDateVisibleInReports.Location = New System.Drawing.Point(13, 160)
        Me.chkSlipEntryDateVisibleInReports.Name = "chkSlipEntryDateVisibleInReports"
        Me.chkSlipEntryDateVisibleInReports.Size = New System.Drawing.Size(315, 20)
        Me.chkSlipEntryDateVisibleInReports.TabIndex = 7
        Me.chkSlipEntryDateVisibleInReports.Text = "Date Visible in Slip Register Report"
        Me.chkSlipEntryDateVisibleInReports.UseVisualStyleBackColor = True
        '
        'chkMulti_Weigh_Feature_Require
        '
        Me.chkMulti_Weigh_Feature_Require.AutoSize = True
        Me.chkMulti_Weigh_Feature_Require.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMulti_Weigh_Feature_Require.Location = New System.Drawing.Point(13, 234)
        Me.chkMulti_Weigh_Feature_Require.Name = "chkMulti_Weigh_Feature_Require"
        Me.chkMulti_Weigh_Feature_Require.Size = New System.Drawing.Size(243, 20)
        Me.chkMulti_Weigh_Feature_Require.TabIndex = 10
        Me.chkMulti_Weigh_Feature_Require.Text = "Batch Weigh Feature Require"
        Me.chkMulti_Weigh_Feature_Require.UseVisualStyleBackColor = True
        '
        'ChkGrossWeightIsVisibleInSlipRegisterReports
        '
        Me.ChkGrossWeightIsVisibleInSlipRegisterReports.AutoSize = True
        Me.ChkGrossWeightIsVisibleInSlipRegisterReports.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkGrossWeightIsVisibleInSlipRegisterReports.Location = New System.Drawing.Point(13, 179)
        Me.ChkGrossWeightIsVisibleInSlipRegisterReports.Name = "ChkGrossWeightIsVisibleInSlipRegisterReports"
        Me.ChkGrossWeightIsVisibleInSlipRegisterReports.Size = New System.Drawing.Size(403, 20)
        Me.ChkGrossWeightIsVisibleInSlipRegisterReports.TabIndex = 8
        Me.ChkGrossWeightIsVisibleInSlipRegisterReports.Text = "Gross Weight Is Visible in Slip Register Report"
        Me.ChkGrossWeightIsVisibleInSlipRegisterReports.UseVisualStyleBackColor = True
        '
        'Chk_Is_User_Password_Auto_Expire
        '
        Me.Chk_Is_User_Password_Auto_Expire.AutoSize = True
        Me.Chk_Is_User_Password_Auto_Expire.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Is_User_Password_Auto_Expire.Location = New System.Drawing.Point(13, 199)
        Me.Chk_Is_User_Password_Auto_Expire.Name = "Chk_Is_User_Password_Auto_Expire"
        Me.Chk_Is_User_Password_Auto_Expire.Size = New System.Drawing.Size(259, 20)
        Me.Chk_Is_User_Password_Auto_Expire.TabIndex = 9
        Me.Chk_Is_User_Password_Auto_Expire.Text = "Is User Password Auto Expire "
        Me.Chk_Is_User_Password_Auto_Expire.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.chk_Last_slip_No_Hide)
        Me.TabPage4.Controls.Add(Me.chk_Slip_No_Hide)
        Me.TabPage4.Controls.Add(Me.chk_Disable_Slip_RePrint)
        Me.TabPage4.Controls.Add(Me.chk_Disable_Slip_Delete_Right)
        Me.TabPage4.Controls.Add(Me.chk_Disable_Slip_edit_Right)
        Me.TabPage4.Controls.Add(Me.chk_Disable_Payment_Mode)
        Me.TabPage4.Controls.Add(Me.chk_Set_Arial_Font_on_Display)
        Me.TabPage4.Controls.Add(Me.cmbBg_Color)
        Me.TabPage4.Controls.Add(Me.chk_Set_Display_Color_On_SlipEntry)
        Me.TabPage4.Controls.Add(Me.chk_Disable_Net_Weight_Negative_Indication)
        Me.TabPage4.Controls.Add(Me.chk_Gross_Tare_Disable)
        Me.TabPage4.Controls.Add(Me.chk_Slip_No_Disable)
        Me.TabPage4.Controls.Add(Me.chk_All_Field_Disable_In_second_Entry)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(430, 322)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Page 2"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'chk_Last_slip_No_Hide
        '
        Me.chk_Last_slip_No_Hide.AutoSize = True
        Me.chk_Last_slip_No_Hide.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Last_slip_No_Hide.Location = New System.Drawing.Point(13, 34)
        Me.chk_Last_slip_No_Hide.Name = "chk_Last_slip_No_Hide"
        Me.chk_Last_slip_No_Hide.Size = New System.Drawing.Size(187, 20)
        Me.chk_Last_slip_No_Hide.TabIndex = 1
        Me.chk_Last_slip_No_Hide.Text = "Hide : Last Slip No."
        Me.ToolTip1.SetToolTip(Me.chk_Last_slip_No_Hide, "Ticket no is not editable, disable by system.")
        Me.chk_Last_slip_No_Hide.UseVisualStyleBackColor = True
        '
        'chk_Slip_No_Hide
        '
        Me.chk_Slip_No_Hide.AutoSize = True
        Me.chk_Slip_No_Hide.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Slip_No_Hide.Location = New System.Drawing.Point(13, 15)
        Me.chk_Slip_No_Hide.Name = "chk_Slip_No_Hide"
        Me.chk_Slip_No_Hide.Size = New System.Drawing.Size(147, 20)
        Me.chk_Slip_No_Hide.TabIndex = 0
        Me.chk_Slip_No_Hide.Text = "Hide : Slip No."
        Me.ToolTip1.SetToolTip(Me.chk_Slip_No_Hide, "Ticket no is not editable, disable by system.")
        Me.chk_Slip_No_Hide.UseVisualStyleBackColor = True
        '
        'chk_Disable_Slip_RePrint
        '
        Me.chk_Disable_Slip_RePrint.AutoSize = True
        Me.chk_Disable_Slip_RePrint.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Disable_Slip_RePrint.Location = New System.Drawing.Point(13, 247)
        Me.chk_Disable_Slip_RePrint.Name = "chk_Disable_Slip_RePrint"
        Me.chk_Disable_Slip_RePrint.Size = New System.Drawing.Size(187, 20)
        Me.chk_Disable_Slip_RePrint.TabIndex = 12
        Me.chk_Disable_Slip_RePrint.Text = "Disable Slip RePrint"
        Me.ToolTip1.SetToolTip(Me.chk_Disable_Slip_RePrint, "Disable user access for Re-Print slip.")
        Me.chk_Disable_Slip_RePrint.UseVisualStyleBackColor = True
        '
        'chk_Disable_Slip_Delete_Right
        '
        Me.chk_Disable_Slip_Delete_Right.AutoSize = True
        Me.chk_Disable_Slip_Delete_Right.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Disable_Slip_Delete_Right.Location = New System.Drawing.Point(13, 228)
        Me.chk_Disable_Slip_Delete_Right.Name = "chk_Disable_Slip_Delete_Right"
        Me.chk_Disable_Slip_Delete_Right.Size = New System.Drawing.Size(235, 20)
        Me.chk_Disable_Slip_Delete_Right.TabIndex = 11
        Me.chk_Disable_Slip_Delete_Right.Text = "Disable Slip Delete Rights"
        Me.ToolTip1.SetToolTip(Me.chk_Disable_Slip_Delete_Right, "Disable user access for delete slip data.")
        Me.chk_Disable_Slip_Delete_Right.UseVisualStyleBackColor = True
        '
        'chk_Disable_Slip_edit_Right
        '
        Me.chk_Disable_Slip_edit_Right.AutoSize = True
        Me.chk_Disable_Slip_edit_Right.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Disable_Slip_edit_Right.Location = New System.Drawing.Point(13, 209)
        Me.chk_Disable_Slip_edit_Right.Name = "chk_Disable_Slip_edit_Right"
        Me.chk_Disable_Slip_edit_Right.Size = New System.Drawing.Size(219, 20)
        Me.chk_Disable_Slip_edit_Right.TabIndex = 10
        Me.chk_Disable_Slip_edit_Right.Text = "Disable Slip Edit Rights"
        Me.ToolTip1.SetToolTip(Me.chk_Disable_Slip_edit_Right, "Disable user access for edit slip data.")
        Me.chk_Disable_Slip_edit_Right.UseVisualStyleBackColor = True
        '
        'chk_Disable_Payment_Mode
        '
        Me.chk_Disable_Payment_Mode.AutoSize = True
        Me.chk_Disable_Payment_Mode.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Disable_Payment_Mode.Location = New System.Drawing.Point(13, 177)
        Me.chk_Disable_Payment_Mode.Name = "chk_Disable_Payment_Mode"
        Me.chk_Disable_Payment_Mode.Size = New System.Drawing.Size(187, 20)
        Me.chk_Disable_Payment_Mode.TabIndex = 9
        Me.chk_Disable_Payment_Mode.Text = "Disable Payment Mode"
        Me.ToolTip1.SetToolTip(Me.chk_Disable_Payment_Mode, "Disable Payment mode entry option in slip entry form.")
        Me.chk_Disable_Payment_Mode.UseVisualStyleBackColor = True
        '
        'chk_Set_Arial_Font_on_Display
        '
        Me.chk_Set_Arial_Font_on_Display.AutoSize = True
        Me.chk_Set_Arial_Font_on_Display.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Set_Arial_Font_on_Display.Location = New System.Drawing.Point(13, 158)
        Me.chk_Set_Arial_Font_on_Display.Name = "chk_Set_Arial_Font_on_Display"
        Me.chk_Set_Arial_Font_on_Display.Size = New System.Drawing.Size(227, 20)
        Me.chk_Set_Arial_Font_on_Display.TabIndex = 8
        Me.chk_Set_Arial_Font_on_Display.Text = "Set Arial Font on Display"
        Me.chk_Set_Arial_Font_on_Display.UseVisualStyleBackColor = True
        '
        'cmbBg_Color
        '
        Me.cmbBg_Color.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBg_Color.FormattingEnabled = True
        Me.cmbBg_Color.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbBg_Color.iIsFiler = False
        Me.cmbBg_Color.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbBg_Color.Items.AddRange(New Object() {"None", "White", "Red", "Green", "Gray"})
        Me.cmbBg_Color.Location = New System.Drawing.Point(292, 141)
        Me.cmbBg_Color.MaxLength = 10
        Me.cmbBg_Color.Name = "cmbBg_Color"
        Me.cmbBg_Color.Size = New System.Drawing.Size(125, 24)
        Me.cmbBg_Color.TabIndex = 7
        '
        'chk_Set_Display_Color_On_SlipEntry
        '
        Me.chk_Set_Display_Color_On_SlipEntry.AutoSize = True
        Me.chk_Set_Display_Color_On_SlipEntry.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Set_Display_Color_On_SlipEntry.Location = New System.Drawing.Point(13, 141)
        Me.chk_Set_Display_Color_On_SlipEntry.Name = "chk_Set_Display_Color_On_SlipEntry"
        Me.chk_Set_Display_Color_On_SlipEntry.Size = New System.Drawing.Size(275, 20)
        Me.chk_Set_Display_Color_On_SlipEntry.TabIndex = 6
        Me.chk_Set_Display_Color_On_SlipEntry.Text = "Set Display Color On Slip Entry"
        Me.chk_Set_Display_Color_On_SlipEntry.UseVisualStyleBackColor = True
        '
        'chk_Disable_Net_Weight_Negative_Indication
        '
        Me.chk_Disable_Net_Weight_Negative_Indication.AutoSize = True
        Me.chk_Disable_Net_Weight_Negative_Indication.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Disable_Net_Weight_Negative_Indication.Location = New System.Drawing.Point(13, 110)
        Me.chk_Disable_Net_Weight_Negative_Indication.Name = "chk_Disable_Net_Weight_Negative_Indication"
        Me.chk_Disable_Net_Weight_Negative_Indication.Size = New System.Drawing.Size(331, 20)
        Me.chk_Disable_Net_Weight_Negative_Indication.TabIndex = 5
        Me.chk_Disable_Net_Weight_Negative_Indication.Text = "Disable Negative Net Weight Indication"
        Me.ToolTip1.SetToolTip(Me.chk_Disable_Net_Weight_Negative_Indication, "Disable indication for negative weight.")
        Me.chk_Disable_Net_Weight_Negative_Indication.UseVisualStyleBackColor = True
        '
        'chk_Gross_Tare_Disable
        '
        Me.chk_Gross_Tare_Disable.AutoSize = True
        Me.chk_Gross_Tare_Disable.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Gross_Tare_Disable.Location = New System.Drawing.Point(13, 71)
        Me.chk_Gross_Tare_Disable.Name = "chk_Gross_Tare_Disable"
        Me.chk_Gross_Tare_Disable.Size = New System.Drawing.Size(315, 20)
        Me.chk_Gross_Tare_Disable.TabIndex = 3
        Me.chk_Gross_Tare_Disable.Text = "Disable Gross And Tare Weight Option"
        Me.ToolTip1.SetToolTip(Me.chk_Gross_Tare_Disable, "Gross / Tare Option is not selectable by user, its disable by system.")
        Me.chk_Gross_Tare_Disable.UseVisualStyleBackColor = True
        '
        'chk_Slip_No_Disable
        '
        Me.chk_Slip_No_Disable.AutoSize = True
        Me.chk_Slip_No_Disable.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Slip_No_Disable.Location = New System.Drawing.Point(13, 53)
        Me.chk_Slip_No_Disable.Name = "chk_Slip_No_Disable"
        Me.chk_Slip_No_Disable.Size = New System.Drawing.Size(155, 20)
        Me.chk_Slip_No_Disable.TabIndex = 2
        Me.chk_Slip_No_Disable.Text = "Disable Slip No."
        Me.ToolTip1.SetToolTip(Me.chk_Slip_No_Disable, "Ticket no is not editable, disable by system.")
        Me.chk_Slip_No_Disable.UseVisualStyleBackColor = True
        '
        'chk_All_Field_Disable_In_second_Entry
        '
        Me.chk_All_Field_Disable_In_second_Entry.AutoSize = True
        Me.chk_All_Field_Disable_In_second_Entry.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_All_Field_Disable_In_second_Entry.Location = New System.Drawing.Point(13, 90)
        Me.chk_All_Field_Disable_In_second_Entry.Name = "chk_All_Field_Disable_In_second_Entry"
        Me.chk_All_Field_Disable_In_second_Entry.Size = New System.Drawing.Size(291, 20)
        Me.chk_All_Field_Disable_In_second_Entry.TabIndex = 4
        Me.chk_All_Field_Disable_In_second_Entry.Text = "Disable All Field In Second Entry"
        Me.ToolTip1.SetToolTip(Me.chk_All_Field_Disable_In_second_Entry, "Disable all slip entry field in second weighment time. disable by system.")
        Me.chk_All_Field_Disable_In_second_Entry.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.chk_Active_Disable_Geoss_Tare_Selection_Option)
        Me.TabPage6.Controls.Add(Me.chk_Select_Tare_Weight_Automatic)
        Me.TabPage6.Controls.Add(Me.chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time)
        Me.TabPage6.Controls.Add(Me.chk_Default_Gross_Weight_Select_Firat_Time)
        Me.TabPage6.Controls.Add(Me.chk_Use_Single_Entry)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(430, 322)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "Page 3"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'chk_Active_Disable_Geoss_Tare_Selection_Option
        '
        Me.chk_Active_Disable_Geoss_Tare_Selection_Option.AutoSize = True
        Me.chk_Active_Disable_Geoss_Tare_Selection_Option.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Active_Disable_Geoss_Tare_Selection_Option.Location = New System.Drawing.Point(11, 9)
        Me.chk_Active_Disable_Geoss_Tare_Selection_Option.Name = "chk_Active_Disable_Geoss_Tare_Selection_Option"
        Me.chk_Active_Disable_Geoss_Tare_Selection_Option.Size = New System.Drawing.Size(379, 20)
        Me.chk_Active_Disable_Geoss_Tare_Selection_Option.TabIndex = 0
        Me.chk_Active_Disable_Geoss_Tare_Selection_Option.Text = "Active : Disable Gross/Tare Selection Option"
        Me.ToolTip1.SetToolTip(Me.chk_Active_Disable_Geoss_Tare_Selection_Option, "Active Gross & Tare Manual Selection")
        Me.chk_Active_Disable_Geoss_Tare_Selection_Option.UseVisualStyleBackColor = True
        '
        'chk_Select_Tare_Weight_Automatic
        '
        Me.chk_Select_Tare_Weight_Automatic.AutoSize = True
        Me.chk_Select_Tare_Weight_Automatic.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Select_Tare_Weight_Automatic.Location = New System.Drawing.Point(11, 96)
        Me.chk_Select_Tare_Weight_Automatic.Name = "chk_Select_Tare_Weight_Automatic"
        Me.chk_Select_Tare_Weight_Automatic.Size = New System.Drawing.Size(411, 20)
        Me.chk_Select_Tare_Weight_Automatic.TabIndex = 4
        Me.chk_Select_Tare_Weight_Automatic.Text = "Select Tare Weight Automatic From Vehicle Master"
        Me.ToolTip1.SetToolTip(Me.chk_Select_Tare_Weight_Automatic, "Vehicle tare weight selecte from vehicle master," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "when user select vehicle no in sli" & _
                "p entry form.")
        Me.chk_Select_Tare_Weight_Automatic.UseVisualStyleBackColor = True
        '
        'chk_Default_Gross_Weight_Select_Firat_Time
        '
        Me.chk_Default_Gross_Weight_Select_Firat_Time.AutoSize = True
        Me.chk_Default_Gross_Weight_Select_Firat_Time.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Default_Gross_Weight_Select_Firat_Time.Location = New System.Drawing.Point(11, 31)
        Me.chk_Default_Gross_Weight_Select_Firat_Time.Name = "chk_Default_Gross_Weight_Select_Firat_Time"
        Me.chk_Default_Gross_Weight_Select_Firat_Time.Size = New System.Drawing.Size(315, 20)
        Me.chk_Default_Gross_Weight_Select_Firat_Time.TabIndex = 1
        Me.chk_Default_Gross_Weight_Select_Firat_Time.Text = "Active : Default Select Gross Weight"
        Me.ToolTip1.SetToolTip(Me.chk_Default_Gross_Weight_Select_Firat_Time, "Gross weigh option selected, when user take first weighment.")
        Me.chk_Default_Gross_Weight_Select_Firat_Time.UseVisualStyleBackColor = True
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
        'GrpCompanySetting
        '
        Me.GrpCompanySetting.Controls.Add(Me.Label11)
        Me.GrpCompanySetting.Controls.Add(Me.Label10)
        Me.GrpCompanySetting.Controls.Add(Me.txtCompany_Name)
        Me.GrpCompanySetting.Controls.Add(Me.btnPrivelor_Browse)
        Me.GrpCompanySetting.Controls.Add(Me.txtPrivelor_India_MDB_Path)
        Me.GrpCompanySetting.Controls.Add(Me.chkDirectNettWeightVisibleInSlipEntry)
        Me.GrpCompanySetting.Controls.Add(Me.chkGAILINDAICustomization)
        Me.GrpCompanySetting.Controls.Add(Me.txtTareWeightDifrent)
        Me.GrpCompanySetting.Controls.Add(Me.chkCheckTareWeightDiffrent)
        Me.GrpCompanySetting.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpCompanySetting.Location = New System.Drawing.Point(217, 35)
        Me.GrpCompanySetting.Name = "GrpCompanySetting"
        Me.GrpCompanySetting.Size = New System.Drawing.Size(444, 372)
        Me.GrpCompanySetting.TabIndex = 3
        Me.GrpCompanySetting.TabStop = False
        Me.GrpCompanySetting.Text = Sett_Company_Customization_Setting
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(136, 260)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(243, 13)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Restart Software After Set New Company Name."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 238)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(115, 16)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Company Name :"
        '
        'txtCompany_Name
        '
        Me.txtCompany_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany_Name.iAllowDecimal = True
        Me.txtCompany_Name.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCompany_Name.iFormat = "###########.00"
        Me.txtCompany_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtCompany_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtCompany_Name.iMax = CType(0, Long)
        Me.txtCompany_Name.iMin = CType(0, Long)
        Me.txtCompany_Name.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextBox
        Me.txtCompany_Name.Location = New System.Drawing.Point(134, 235)
        Me.txtCompany_Name.Name = "txtCompany_Name"
        Me.txtCompany_Name.Size = New System.Drawing.Size(306, 22)
        Me.txtCompany_Name.TabIndex = 7
        '
        'btnPrivelor_Browse
        '
        Me.btnPrivelor_Browse.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrivelor_Browse.Location = New System.Drawing.Point(406, 122)
        Me.btnPrivelor_Browse.Name = "btnPrivelor_Browse"
        Me.btnPrivelor_Browse.Size = New System.Drawing.Size(28, 23)
        Me.btnPrivelor_Browse.TabIndex = 5
        Me.btnPrivelor_Browse.Text = "B"
        Me.btnPrivelor_Browse.UseVisualStyleBackColor = True
        Me.btnPrivelor_Browse.Visible = False
        '
        'txtPrivelor_India_MDB_Path
        '
        Me.txtPrivelor_India_MDB_Path.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrivelor_India_MDB_Path.iAllowDecimal = True
        Me.txtPrivelor_India_MDB_Path.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPrivelor_India_MDB_Path.iFormat = "###########.00"
        Me.txtPrivelor_India_MDB_Path.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtPrivelor_India_MDB_Path.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtPrivelor_India_MDB_Path.iMax = CType(0, Long)
        Me.txtPrivelor_India_MDB_Path.iMin = CType(0, Long)
        Me.txtPrivelor_India_MDB_Path.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextBox
        Me.txtPrivelor_India_MDB_Path.Location = New System.Drawing.Point(12, 122)
        Me.txtPrivelor_India_MDB_Path.Name = "txtPrivelor_India_MDB_Path"
        Me.txtPrivelor_India_MDB_Path.Size = New System.Drawing.Size(393, 22)
        Me.txtPrivelor_India_MDB_Path.TabIndex = 4
        Me.txtPrivelor_India_MDB_Path.Visible = False
        '
        'chkDirectNettWeightVisibleInSlipEntry
        '
        Me.chkDirectNettWeightVisibleInSlipEntry.AutoSize = True
        Me.chkDirectNettWeightVisibleInSlipEntry.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDirectNettWeightVisibleInSlipEntry.Location = New System.Drawing.Point(12, 50)
        Me.chkDirectNettWeightVisibleInSlipEntry.Name = "chkDirectNettWeightVisibleInSlipEntry"
        Me.chkDirectNettWeightVisibleInSlipEntry.Size = New System.Drawing.Size(395, 20)
        Me.chkDirectNettWeightVisibleInSlipEntry.TabIndex = 2
        Me.chkDirectNettWeightVisibleInSlipEntry.Text = "Active Direct Net Weight Visible In Slip Entry"
        Me.chkDirectNettWeightVisibleInSlipEntry.UseVisualStyleBackColor = True
        '
        'chkGAILINDAICustomization
        '
        Me.chkGAILINDAICustomization.AutoSize = True
        Me.chkGAILINDAICustomization.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGAILINDAICustomization.Location = New System.Drawing.Point(12, 100)
        Me.chkGAILINDAICustomization.Name = "chkGAILINDAICustomization"
        Me.chkGAILINDAICustomization.Size = New System.Drawing.Size(251, 20)
        Me.chkGAILINDAICustomization.TabIndex = 3
        Me.chkGAILINDAICustomization.Text = "PRIVELOR INDIA Ltd.Customization"
        Me.chkGAILINDAICustomization.UseVisualStyleBackColor = True
        Me.chkGAILINDAICustomization.Visible = False
        '
        'txtTareWeightDifrent
        '
        Me.txtTareWeightDifrent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTareWeightDifrent.iAllowDecimal = True
        Me.txtTareWeightDifrent.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTareWeightDifrent.iFormat = "###########.00"
        Me.txtTareWeightDifrent.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtTareWeightDifrent.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtTareWeightDifrent.iMax = CType(0, Long)
        Me.txtTareWeightDifrent.iMin = CType(0, Long)
        Me.txtTareWeightDifrent.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txtTareWeightDifrent.Location = New System.Drawing.Point(406, 28)
        Me.txtTareWeightDifrent.Name = "txtTareWeightDifrent"
        Me.txtTareWeightDifrent.Size = New System.Drawing.Size(35, 22)
        Me.txtTareWeightDifrent.TabIndex = 0
        '
        'chkCheckTareWeightDiffrent
        '
        Me.chkCheckTareWeightDiffrent.AutoSize = True
        Me.chkCheckTareWeightDiffrent.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCheckTareWeightDiffrent.Location = New System.Drawing.Point(12, 29)
        Me.chkCheckTareWeightDiffrent.Name = "chkCheckTareWeightDiffrent"
        Me.chkCheckTareWeightDiffrent.Size = New System.Drawing.Size(395, 20)
        Me.chkCheckTareWeightDiffrent.TabIndex = 1
        Me.chkCheckTareWeightDiffrent.Text = "Active Check Tare Weight Deffrent Indication :"
        Me.ToolTip1.SetToolTip(Me.chkCheckTareWeightDiffrent, "If option is checked then " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "system will check tare weight diferent and " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "p" & _
                "rovide intimation to user")
        Me.chkCheckTareWeightDiffrent.UseVisualStyleBackColor = True
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.lblHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeading.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.Image = CType(resources.GetObject("lblHeading.Image"), System.Drawing.Image)
        Me.lblHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(666, 34)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Setting"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GrpCCTV
        '
        Me.GrpCCTV.Controls.Add(Me.chkEnable_Photo_Viewer)
        Me.GrpCCTV.Controls.Add(Me.lblCCTV_License)
        Me.GrpCCTV.Controls.Add(Me.btnActive_CCTV)
        Me.GrpCCTV.Controls.Add(Me.chkIs_CCTV_Enable)
        Me.GrpCCTV.Controls.Add(Me.btnCCTV_Browse)
        Me.GrpCCTV.Controls.Add(Me.txtCCTV_File_Path)
        Me.GrpCCTV.Controls.Add(Me.Label9)
        Me.GrpCCTV.Controls.Add(Me.lblCCTV_HEading)
        Me.GrpCCTV.Location = New System.Drawing.Point(217, 35)
        Me.GrpCCTV.Name = "GrpCCTV"
        Me.GrpCCTV.Size = New System.Drawing.Size(444, 372)
        Me.GrpCCTV.TabIndex = 5
        Me.GrpCCTV.TabStop = False
        '
        'chkEnable_Photo_Viewer
        '
        Me.chkEnable_Photo_Viewer.AutoSize = True
        Me.chkEnable_Photo_Viewer.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnable_Photo_Viewer.Location = New System.Drawing.Point(13, 122)
        Me.chkEnable_Photo_Viewer.Name = "chkEnable_Photo_Viewer"
        Me.chkEnable_Photo_Viewer.Size = New System.Drawing.Size(179, 20)
        Me.chkEnable_Photo_Viewer.TabIndex = 7
        Me.chkEnable_Photo_Viewer.Text = "Active Photo Viewer"
        Me.chkEnable_Photo_Viewer.UseVisualStyleBackColor = True
        '
        'lblCCTV_License
        '
        Me.lblCCTV_License.AutoSize = True
        Me.lblCCTV_License.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCTV_License.ForeColor = System.Drawing.Color.Black
        Me.lblCCTV_License.Location = New System.Drawing.Point(333, 45)
        Me.lblCCTV_License.Name = "lblCCTV_License"
        Me.lblCCTV_License.Size = New System.Drawing.Size(105, 16)
        Me.lblCCTV_License.TabIndex = 3
        Me.lblCCTV_License.Text = "Actived CCTV"
        '
        'btnActive_CCTV
        '
        Me.btnActive_CCTV.Location = New System.Drawing.Point(345, 15)
        Me.btnActive_CCTV.Name = "btnActive_CCTV"
        Me.btnActive_CCTV.Size = New System.Drawing.Size(89, 23)
        Me.btnActive_CCTV.TabIndex = 1
        Me.btnActive_CCTV.Text = "Active CCTV"
        Me.btnActive_CCTV.UseVisualStyleBackColor = True
        '
        'chkIs_CCTV_Enable
        '
        Me.chkIs_CCTV_Enable.AutoSize = True
        Me.chkIs_CCTV_Enable.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIs_CCTV_Enable.Location = New System.Drawing.Point(12, 55)
        Me.chkIs_CCTV_Enable.Name = "chkIs_CCTV_Enable"
        Me.chkIs_CCTV_Enable.Size = New System.Drawing.Size(179, 20)
        Me.chkIs_CCTV_Enable.TabIndex = 4
        Me.chkIs_CCTV_Enable.Text = "Active CCTV Feature"
        Me.chkIs_CCTV_Enable.UseVisualStyleBackColor = True
        '
        'btnCCTV_Browse
        '
        Me.btnCCTV_Browse.Location = New System.Drawing.Point(412, 78)
        Me.btnCCTV_Browse.Name = "btnCCTV_Browse"
        Me.btnCCTV_Browse.Size = New System.Drawing.Size(22, 23)
        Me.btnCCTV_Browse.TabIndex = 6
        Me.btnCCTV_Browse.Text = "B"
        Me.btnCCTV_Browse.UseVisualStyleBackColor = True
        '
        'txtCCTV_File_Path
        '
        Me.txtCCTV_File_Path.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCTV_File_Path.iAllowDecimal = True
        Me.txtCCTV_File_Path.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCCTV_File_Path.iFormat = "###########.00"
        Me.txtCCTV_File_Path.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtCCTV_File_Path.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtCCTV_File_Path.iMax = CType(0, Long)
        Me.txtCCTV_File_Path.iMin = CType(0, Long)
        Me.txtCCTV_File_Path.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextBox
        Me.txtCCTV_File_Path.Location = New System.Drawing.Point(12, 79)
        Me.txtCCTV_File_Path.Name = "txtCCTV_File_Path"
        Me.txtCCTV_File_Path.Size = New System.Drawing.Size(394, 22)
        Me.txtCCTV_File_Path.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(6, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(432, 1)
        Me.Label9.TabIndex = 2
        '
        'lblCCTV_HEading
        '
        Me.lblCCTV_HEading.AutoSize = True
        Me.lblCCTV_HEading.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCTV_HEading.ForeColor = System.Drawing.Color.Maroon
        Me.lblCCTV_HEading.Location = New System.Drawing.Point(9, 22)
        Me.lblCCTV_HEading.Name = "lblCCTV_HEading"
        Me.lblCCTV_HEading.Size = New System.Drawing.Size(102, 16)
        Me.lblCCTV_HEading.TabIndex = 0
        Me.lblCCTV_HEading.Text = Sett_CCTV_Setting
        '
        'GrpSystem
        '
        Me.GrpSystem.Controls.Add(Me.Grp_Sub_Admin_Setting)
        Me.GrpSystem.Controls.Add(Me.Grp_Sub_LAN_Setting)
        Me.GrpSystem.Controls.Add(Me.cmbExport_Format)
        Me.GrpSystem.Controls.Add(Me.lblParty_Type)
        Me.GrpSystem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpSystem.Location = New System.Drawing.Point(217, 37)
        Me.GrpSystem.Name = "GrpSystem"
        Me.GrpSystem.Size = New System.Drawing.Size(444, 370)
        Me.GrpSystem.TabIndex = 7
        Me.GrpSystem.TabStop = False
        Me.GrpSystem.Text = Sett_System_Setting
        '
        'Grp_Sub_Admin_Setting
        '
        Me.Grp_Sub_Admin_Setting.Controls.Add(Me.cmb_Hide_show)
        Me.Grp_Sub_Admin_Setting.Controls.Add(Me.lblWeighbridge_Name)
        Me.Grp_Sub_Admin_Setting.Controls.Add(Me.txtWeighbridge_Name)
        Me.Grp_Sub_Admin_Setting.Controls.Add(Me.btnSave_Name)
        Me.Grp_Sub_Admin_Setting.Controls.Add(Me.chkApplication_Initialize)
        Me.Grp_Sub_Admin_Setting.Controls.Add(Me.chkAuto_Modify_Database)
        Me.Grp_Sub_Admin_Setting.Controls.Add(Me.chk_Select_Default_Company)
        Me.Grp_Sub_Admin_Setting.Controls.Add(Me.btnReset)
        Me.Grp_Sub_Admin_Setting.Controls.Add(Me.btnReset_Field)
        Me.Grp_Sub_Admin_Setting.Controls.Add(Me.btnView_Tool_Menu)
        Me.Grp_Sub_Admin_Setting.Enabled = False
        Me.Grp_Sub_Admin_Setting.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grp_Sub_Admin_Setting.ForeColor = System.Drawing.Color.Maroon
        Me.Grp_Sub_Admin_Setting.Location = New System.Drawing.Point(7, 21)
        Me.Grp_Sub_Admin_Setting.Name = "Grp_Sub_Admin_Setting"
        Me.Grp_Sub_Admin_Setting.Size = New System.Drawing.Size(431, 172)
        Me.Grp_Sub_Admin_Setting.TabIndex = 0
        Me.Grp_Sub_Admin_Setting.TabStop = False
        Me.Grp_Sub_Admin_Setting.Text = Sett_System_Setting
        '
        'cmb_Hide_show
        '
        Me.cmb_Hide_show.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Hide_show.FormattingEnabled = True
        Me.cmb_Hide_show.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmb_Hide_show.iIsFiler = False
        Me.cmb_Hide_show.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmb_Hide_show.Items.AddRange(New Object() {"Hide", "Show"})
        Me.cmb_Hide_show.Location = New System.Drawing.Point(374, 138)
        Me.cmb_Hide_show.MaxLength = 10
        Me.cmb_Hide_show.Name = "cmb_Hide_show"
        Me.cmb_Hide_show.Size = New System.Drawing.Size(56, 24)
        Me.cmb_Hide_show.TabIndex = 6
        '
        'lblWeighbridge_Name
        '
        Me.lblWeighbridge_Name.AutoSize = True
        Me.lblWeighbridge_Name.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeighbridge_Name.ForeColor = System.Drawing.Color.Black
        Me.lblWeighbridge_Name.Location = New System.Drawing.Point(12, 22)
        Me.lblWeighbridge_Name.Name = "lblWeighbridge_Name"
        Me.lblWeighbridge_Name.Size = New System.Drawing.Size(144, 16)
        Me.lblWeighbridge_Name.TabIndex = 0
        Me.lblWeighbridge_Name.Text = "Weighbridge Name:"
        '
        'txtWeighbridge_Name
        '
        Me.txtWeighbridge_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeighbridge_Name.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWeighbridge_Name.iFormat = "###########"
        Me.txtWeighbridge_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtWeighbridge_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtWeighbridge_Name.iMax = CType(0, Long)
        Me.txtWeighbridge_Name.iMin = CType(0, Long)
        Me.txtWeighbridge_Name.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextBox
        Me.txtWeighbridge_Name.Location = New System.Drawing.Point(222, 19)
        Me.txtWeighbridge_Name.MaxLength = 15
        Me.txtWeighbridge_Name.Name = "txtWeighbridge_Name"
        Me.txtWeighbridge_Name.Size = New System.Drawing.Size(145, 22)
        Me.txtWeighbridge_Name.TabIndex = 1
        Me.txtWeighbridge_Name.Text = "wb1"
        '
        'btnSave_Name
        '
        Me.btnSave_Name.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave_Name.Location = New System.Drawing.Point(368, 19)
        Me.btnSave_Name.Name = "btnSave_Name"
        Me.btnSave_Name.Size = New System.Drawing.Size(30, 23)
        Me.btnSave_Name.TabIndex = 2
        Me.btnSave_Name.Text = "Ok"
        Me.btnSave_Name.UseVisualStyleBackColor = True
        '
        'chkApplication_Initialize
        '
        Me.chkApplication_Initialize.AutoSize = True
        Me.chkApplication_Initialize.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkApplication_Initialize.ForeColor = System.Drawing.Color.Black
        Me.chkApplication_Initialize.Location = New System.Drawing.Point(15, 76)
        Me.chkApplication_Initialize.Name = "chkApplication_Initialize"
        Me.chkApplication_Initialize.Size = New System.Drawing.Size(267, 20)
        Me.chkApplication_Initialize.TabIndex = 3
        Me.chkApplication_Initialize.Text = "Application Initialize Require"
        Me.chkApplication_Initialize.UseVisualStyleBackColor = True
        '
        'chkAuto_Modify_Database
        '
        Me.chkAuto_Modify_Database.AutoSize = True
        Me.chkAuto_Modify_Database.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAuto_Modify_Database.ForeColor = System.Drawing.Color.Black
        Me.chkAuto_Modify_Database.Location = New System.Drawing.Point(15, 95)
        Me.chkAuto_Modify_Database.Name = "chkAuto_Modify_Database"
        Me.chkAuto_Modify_Database.Size = New System.Drawing.Size(187, 20)
        Me.chkAuto_Modify_Database.TabIndex = 4
        Me.chkAuto_Modify_Database.Text = "Auto Modify DataBase"
        Me.chkAuto_Modify_Database.UseVisualStyleBackColor = True
        '
        'chk_Select_Default_Company
        '
        Me.chk_Select_Default_Company.AutoSize = True
        Me.chk_Select_Default_Company.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Select_Default_Company.ForeColor = System.Drawing.Color.Black
        Me.chk_Select_Default_Company.Location = New System.Drawing.Point(15, 113)
        Me.chk_Select_Default_Company.Name = "chk_Select_Default_Company"
        Me.chk_Select_Default_Company.Size = New System.Drawing.Size(203, 20)
        Me.chk_Select_Default_Company.TabIndex = 5
        Me.chk_Select_Default_Company.Text = "Select Default Company"
        Me.chk_Select_Default_Company.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.ForeColor = System.Drawing.Color.Black
        Me.btnReset.Location = New System.Drawing.Point(7, 139)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(117, 24)
        Me.btnReset.TabIndex = 7
        Me.btnReset.Text = "&Reset Menu"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'btnReset_Field
        '
        Me.btnReset_Field.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset_Field.ForeColor = System.Drawing.Color.Black
        Me.btnReset_Field.Location = New System.Drawing.Point(130, 139)
        Me.btnReset_Field.Name = "btnReset_Field"
        Me.btnReset_Field.Size = New System.Drawing.Size(117, 24)
        Me.btnReset_Field.TabIndex = 8
        Me.btnReset_Field.Text = "&Reset Field Setting"
        Me.btnReset_Field.UseVisualStyleBackColor = True
        '
        'btnView_Tool_Menu
        '
        Me.btnView_Tool_Menu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnView_Tool_Menu.ForeColor = System.Drawing.Color.Black
        Me.btnView_Tool_Menu.Location = New System.Drawing.Point(253, 139)
        Me.btnView_Tool_Menu.Name = "btnView_Tool_Menu"
        Me.btnView_Tool_Menu.Size = New System.Drawing.Size(117, 24)
        Me.btnView_Tool_Menu.TabIndex = 9
        Me.btnView_Tool_Menu.Text = "View Tool Menu"
        Me.btnView_Tool_Menu.UseVisualStyleBackColor = True
        '
        'Grp_Sub_LAN_Setting
        '
        Me.Grp_Sub_LAN_Setting.Controls.Add(Me.btnSave_COM_Name)
        Me.Grp_Sub_LAN_Setting.Controls.Add(Me.lblLocal_COM)
        Me.Grp_Sub_LAN_Setting.Controls.Add(Me.txtLocal_COM_Name)
        Me.Grp_Sub_LAN_Setting.Controls.Add(Me.chk_LAN_Setting_Enable)
        Me.Grp_Sub_LAN_Setting.Enabled = False
        Me.Grp_Sub_LAN_Setting.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grp_Sub_LAN_Setting.Location = New System.Drawing.Point(5, 193)
        Me.Grp_Sub_LAN_Setting.Name = "Grp_Sub_LAN_Setting"
        Me.Grp_Sub_LAN_Setting.Size = New System.Drawing.Size(432, 72)
        Me.Grp_Sub_LAN_Setting.TabIndex = 1
        Me.Grp_Sub_LAN_Setting.TabStop = False
        Me.Grp_Sub_LAN_Setting.Text = "LAN Setting"
        '
        'btnSave_COM_Name
        '
        Me.btnSave_COM_Name.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave_COM_Name.Location = New System.Drawing.Point(369, 40)
        Me.btnSave_COM_Name.Name = "btnSave_COM_Name"
        Me.btnSave_COM_Name.Size = New System.Drawing.Size(30, 22)
        Me.btnSave_COM_Name.TabIndex = 3
        Me.btnSave_COM_Name.Text = "Ok"
        Me.btnSave_COM_Name.UseVisualStyleBackColor = True
        '
        'lblLocal_COM
        '
        Me.lblLocal_COM.AutoSize = True
        Me.lblLocal_COM.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocal_COM.ForeColor = System.Drawing.Color.Black
        Me.lblLocal_COM.Location = New System.Drawing.Point(80, 42)
        Me.lblLocal_COM.Name = "lblLocal_COM"
        Me.lblLocal_COM.Size = New System.Drawing.Size(136, 16)
        Me.lblLocal_COM.TabIndex = 1
        Me.lblLocal_COM.Text = "Local COM Name :"
        Me.lblLocal_COM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLocal_COM_Name
        '
        Me.txtLocal_COM_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocal_COM_Name.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLocal_COM_Name.iFormat = "###########"
        Me.txtLocal_COM_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtLocal_COM_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtLocal_COM_Name.iMax = CType(0, Long)
        Me.txtLocal_COM_Name.iMin = CType(0, Long)
        Me.txtLocal_COM_Name.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextBox
        Me.txtLocal_COM_Name.Location = New System.Drawing.Point(222, 40)
        Me.txtLocal_COM_Name.MaxLength = 15
        Me.txtLocal_COM_Name.Name = "txtLocal_COM_Name"
        Me.txtLocal_COM_Name.Size = New System.Drawing.Size(145, 22)
        Me.txtLocal_COM_Name.TabIndex = 2
        Me.txtLocal_COM_Name.Text = "COM1"
        '
        'chk_LAN_Setting_Enable
        '
        Me.chk_LAN_Setting_Enable.AutoSize = True
        Me.chk_LAN_Setting_Enable.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_LAN_Setting_Enable.Location = New System.Drawing.Point(13, 20)
        Me.chk_LAN_Setting_Enable.Name = "chk_LAN_Setting_Enable"
        Me.chk_LAN_Setting_Enable.Size = New System.Drawing.Size(222, 19)
        Me.chk_LAN_Setting_Enable.TabIndex = 0
        Me.chk_LAN_Setting_Enable.Text = "Client Server Setting Enable"
        Me.chk_LAN_Setting_Enable.UseVisualStyleBackColor = True
        '
        'cmbExport_Format
        '
        Me.cmbExport_Format.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExport_Format.FormattingEnabled = True
        Me.cmbExport_Format.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbExport_Format.iIsFiler = False
        Me.cmbExport_Format.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbExport_Format.Location = New System.Drawing.Point(141, 278)
        Me.cmbExport_Format.MaxLength = 10
        Me.cmbExport_Format.Name = "cmbExport_Format"
        Me.cmbExport_Format.Size = New System.Drawing.Size(176, 24)
        Me.cmbExport_Format.TabIndex = 3
        '
        'lblParty_Type
        '
        Me.lblParty_Type.AutoSize = True
        Me.lblParty_Type.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParty_Type.ForeColor = System.Drawing.Color.Black
        Me.lblParty_Type.Location = New System.Drawing.Point(11, 279)
        Me.lblParty_Type.Name = "lblParty_Type"
        Me.lblParty_Type.Size = New System.Drawing.Size(128, 16)
        Me.lblParty_Type.TabIndex = 2
        Me.lblParty_Type.Text = "Export Format :"
        Me.lblParty_Type.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Grp_Auto_Backup
        '
        Me.Grp_Auto_Backup.Controls.Add(Me.lbl_Destination_Path)
        Me.Grp_Auto_Backup.Controls.Add(Me.btn_Destination_Path)
        Me.Grp_Auto_Backup.Controls.Add(Me.txt_Auto_Backup_Destination_Path)
        Me.Grp_Auto_Backup.Controls.Add(Me.lbl_Source_Path)
        Me.Grp_Auto_Backup.Controls.Add(Me.txt_Auto_Backup_Source_Path)
        Me.Grp_Auto_Backup.Controls.Add(Me.chk_Auto_Backup_Database_Facility)
        Me.Grp_Auto_Backup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grp_Auto_Backup.Location = New System.Drawing.Point(216, 34)
        Me.Grp_Auto_Backup.Name = "Grp_Auto_Backup"
        Me.Grp_Auto_Backup.Size = New System.Drawing.Size(444, 372)
        Me.Grp_Auto_Backup.TabIndex = 2
        Me.Grp_Auto_Backup.TabStop = False
        Me.Grp_Auto_Backup.Text = Sett_Auto_Backup_Setting
        '
        'lbl_Destination_Path
        '
        Me.lbl_Destination_Path.AutoSize = True
        Me.lbl_Destination_Path.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Destination_Path.Location = New System.Drawing.Point(12, 117)
        Me.lbl_Destination_Path.Name = "lbl_Destination_Path"
        Me.lbl_Destination_Path.Size = New System.Drawing.Size(152, 16)
        Me.lbl_Destination_Path.TabIndex = 3
        Me.lbl_Destination_Path.Text = "Destination Path :"
        '
        'btn_Destination_Path
        '
        Me.btn_Destination_Path.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Destination_Path.Location = New System.Drawing.Point(350, 157)
        Me.btn_Destination_Path.Name = "btn_Destination_Path"
        Me.btn_Destination_Path.Size = New System.Drawing.Size(89, 23)
        Me.btn_Destination_Path.TabIndex = 5
        Me.btn_Destination_Path.Text = "Browse"
        Me.btn_Destination_Path.UseVisualStyleBackColor = True
        '
        'txt_Auto_Backup_Destination_Path
        '
        Me.txt_Auto_Backup_Destination_Path.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Auto_Backup_Destination_Path.iAllowDecimal = True
        Me.txt_Auto_Backup_Destination_Path.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Auto_Backup_Destination_Path.iFormat = "###########.00"
        Me.txt_Auto_Backup_Destination_Path.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txt_Auto_Backup_Destination_Path.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txt_Auto_Backup_Destination_Path.iMax = CType(0, Long)
        Me.txt_Auto_Backup_Destination_Path.iMin = CType(0, Long)
        Me.txt_Auto_Backup_Destination_Path.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextBox
        Me.txt_Auto_Backup_Destination_Path.Location = New System.Drawing.Point(12, 134)
        Me.txt_Auto_Backup_Destination_Path.Name = "txt_Auto_Backup_Destination_Path"
        Me.txt_Auto_Backup_Destination_Path.Size = New System.Drawing.Size(424, 22)
        Me.txt_Auto_Backup_Destination_Path.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txt_Auto_Backup_Destination_Path, "Destination Path is Changeble," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "User can select path for auto database ba" & _
                "ckup.")
        '
        'lbl_Source_Path
        '
        Me.lbl_Source_Path.AutoSize = True
        Me.lbl_Source_Path.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Source_Path.Location = New System.Drawing.Point(14, 57)
        Me.lbl_Source_Path.Name = "lbl_Source_Path"
        Me.lbl_Source_Path.Size = New System.Drawing.Size(112, 16)
        Me.lbl_Source_Path.TabIndex = 1
        Me.lbl_Source_Path.Text = "Source Path :"
        '
        'txt_Auto_Backup_Source_Path
        '
        Me.txt_Auto_Backup_Source_Path.Enabled = False
        Me.txt_Auto_Backup_Source_Path.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Auto_Backup_Source_Path.iAllowDecimal = True
        Me.txt_Auto_Backup_Source_Path.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Auto_Backup_Source_Path.iFormat = "###########.00"
        Me.txt_Auto_Backup_Source_Path.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txt_Auto_Backup_Source_Path.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txt_Auto_Backup_Source_Path.iMax = CType(0, Long)
        Me.txt_Auto_Backup_Source_Path.iMin = CType(0, Long)
        Me.txt_Auto_Backup_Source_Path.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txt_Auto_Backup_Source_Path.Location = New System.Drawing.Point(14, 74)
        Me.txt_Auto_Backup_Source_Path.Name = "txt_Auto_Backup_Source_Path"
        Me.txt_Auto_Backup_Source_Path.Size = New System.Drawing.Size(425, 22)
        Me.txt_Auto_Backup_Source_Path.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txt_Auto_Backup_Source_Path, "Database Source Path Not Changeble, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Its pick automatically from your da" & _
                "tabase path.")
        '
        'chk_Auto_Backup_Database_Facility
        '
        Me.chk_Auto_Backup_Database_Facility.AutoSize = True
        Me.chk_Auto_Backup_Database_Facility.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Auto_Backup_Database_Facility.Location = New System.Drawing.Point(13, 33)
        Me.chk_Auto_Backup_Database_Facility.Name = "chk_Auto_Backup_Database_Facility"
        Me.chk_Auto_Backup_Database_Facility.Size = New System.Drawing.Size(315, 20)
        Me.chk_Auto_Backup_Database_Facility.TabIndex = 0
        Me.chk_Auto_Backup_Database_Facility.Text = "Active Auto Backup DataBase Facility"
        Me.ToolTip1.SetToolTip(Me.chk_Auto_Backup_Database_Facility, "If option is checked then system take database automatic backup other wise not.")
        Me.chk_Auto_Backup_Database_Facility.UseVisualStyleBackColor = True
        '
        'FrmSystemSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(666, 454)
        Me.Controls.Add(Me.GrpGeneralSetting)
        Me.Controls.Add(Me.GrpSystem)
        Me.Controls.Add(Me.GrpPrintingSetting)
        Me.Controls.Add(Me.GrpCompanySetting)
        Me.Controls.Add(Me.GrpSlipSetting)
        Me.Controls.Add(Me.GrpCCTV)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.PnlFooter)
        Me.Controls.Add(Me.TrvReports)
        Me.Controls.Add(Me.Grp_Auto_Backup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSystemSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "System Setting"
        Me.PnlFooter.ResumeLayout(False)
        Me.GrpGeneralSetting.ResumeLayout(False)
        Me.GrpGeneralSetting.PerformLayout()
        Me.GrpPrintingSetting.ResumeLayout(False)
        Me.GrpPrintingSetting.PerformLayout()
        Me.Tab2.ResumeLayout(False)
        Me.Tab_Window_Print.ResumeLayout(False)
        Me.Tab_Window_Print.PerformLayout()
        Me.Tab_Dos_Print.ResumeLayout(False)
        Me.Tab_Dos_Print.PerformLayout()
        Me.Tab_Dos_Print_Setting.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.Tab_Information.ResumeLayout(False)
        Me.GrpSlipSetting.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.GrpCompanySetting.ResumeLayout(False)
        Me.GrpCompanySetting.PerformLayout()
        Me.GrpCCTV.ResumeLayout(False)
        Me.GrpCCTV.PerformLayout()
        Me.GrpSystem.ResumeLayout(False)
        Me.GrpSystem.PerformLayout()
        Me.Grp_Sub_Admin_Setting.ResumeLayout(False)
        Me.Grp_Sub_Admin_Setting.PerformLayout()
        Me.Grp_Sub_LAN_Setting.ResumeLayout(False)
        Me.Grp_Sub_LAN_Setting.PerformLayout()
        Me.Grp_Auto_Backup.ResumeLayout(False)
        Me.Grp_Auto_Backup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
