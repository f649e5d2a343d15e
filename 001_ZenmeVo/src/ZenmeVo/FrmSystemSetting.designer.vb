Namespace ZenmeVo
Partial Class FrmSystemSetting
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkAskForSlipPrinting As System.Windows.Forms.CheckBox
    Friend WithEvents Grp_Sub_Admin_Setting As System.Windows.Forms.GroupBox
    Friend WithEvents chkApplication_Initialize As System.Windows.Forms.CheckBox
    Friend WithEvents GrpSlipSetting As System.Windows.Forms.GroupBox
    Friend WithEvents cmbLocal_Indicator_Name As UserControlLibrery.ComboBoxX
    Friend WithEvents lbl_Destination_Path As System.Windows.Forms.Label
    Friend WithEvents btn_Destination_Path As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents txt_Auto_Backup_Destination_Path As UserControlLibrery.NumericTextBox
    Friend WithEvents lblSetting As System.Windows.Forms.Label
    Friend WithEvents lbl_Source_Path As System.Windows.Forms.Label
    Friend WithEvents txt_Auto_Backup_Source_Path As UserControlLibrery.NumericTextBox
    Friend WithEvents chk_Auto_Backup_Database_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents Grp_Sub_LAN_Setting As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave_Indicator_Name As System.Windows.Forms.Button
    Friend WithEvents lblIndicatore_Name As System.Windows.Forms.Label
    Friend WithEvents lblWeighbridge_Name As System.Windows.Forms.Label
    Friend WithEvents btnSave_Name As System.Windows.Forms.Button
    Friend WithEvents txtCustome_Paper_Size As UserControlLibrery.NumericTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCreate_Paper_Size As System.Windows.Forms.Button
    Friend WithEvents cmbPaperSize As UserControlLibrery.ComboBoxX
    Friend WithEvents chkTicket_First_Print_Not_Require As System.Windows.Forms.CheckBox
    Friend WithEvents chkTicket_Print_Not_Require As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Print_User_Name As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Select_Automatically_Default_Printer_Paper_Size As System.Windows.Forms.CheckBox
    Friend WithEvents txtMain_BG_Image_Path As UserControlLibrery.NumericTextBox
    Friend WithEvents chkActive_Default_Blank_User_Name_in_Login_Screen As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsReportsRightRequire As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsAuditRequire As System.Windows.Forms.CheckBox
    Friend WithEvents ChkApplyUserRightAddEditDelete As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents cmbPrinting_Type As UserControlLibrery.ComboBoxX
    Friend WithEvents btnDEP_Off_ForWin7 As System.Windows.Forms.Button
    Friend WithEvents Grp_Auto_Backup As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents pnl_Sub_Access_Backup As System.Windows.Forms.Panel
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents pr_paper As System.Windows.Forms.ProgressBar
    Friend WithEvents btnImport_Data As System.Windows.Forms.Button
    Friend WithEvents Grp_Sub_DRAFT_Printing As System.Windows.Forms.GroupBox
    Friend WithEvents Tab_Dos_Print_Setting As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents chk_Dos_Print_Charge As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Dos_Print_User As System.Windows.Forms.CheckBox
End Class
End Namespace
