Namespace ZenmeVo
Partial Class FrmSystemSetting
    Inherits System.Windows.Forms.Form

    Friend WithEvents grpFile_Export_Format As System.Windows.Forms.GroupBox
    Friend WithEvents cmbExport_Format As UserControlLibrery.ComboBoxX
    Friend WithEvents Pr As System.Windows.Forms.ProgressBar
    Friend WithEvents PnlFooter As System.Windows.Forms.Panel
    Friend WithEvents TrvReports As System.Windows.Forms.TreeView
    Friend WithEvents GrpGeneralSetting As System.Windows.Forms.GroupBox
    Friend WithEvents pnlTest_Print As System.Windows.Forms.Panel
    Friend WithEvents GrpPrintingSetting_sub As System.Windows.Forms.GroupBox
    Friend WithEvents lblPrinting_Type As System.Windows.Forms.Label
    Friend WithEvents Grp_Sub_Windows_Printing As System.Windows.Forms.GroupBox
    Friend WithEvents Grp_Sub_Net_Printing As System.Windows.Forms.GroupBox
    Friend WithEvents BtnNetPrintSetting As System.Windows.Forms.Button
    Friend WithEvents GrpSystem As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRestore_All_Setting_In_XML As System.Windows.Forms.Button
    Friend WithEvents btnBackup_All_Setting_In_XML As System.Windows.Forms.Button
    Friend WithEvents lblExe_Vesrion As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSystem_Info As System.Windows.Forms.Button
    Friend WithEvents btnReset_Field As System.Windows.Forms.Button
    Friend WithEvents chkActive_Event_Log_Facility_For_This_PC As System.Windows.Forms.CheckBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents GrpPDF_Export As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtExport_PDF_File_Path As UserControlLibrery.NumericTextBox
    Friend WithEvents chkActive_Auto_Store_PDF_File_in_Date_Wise_Folder As System.Windows.Forms.CheckBox
    Friend WithEvents btnSelect_Export_PDF_File_Path As System.Windows.Forms.Button
    Friend WithEvents chkActive_Ticket_Export_In_PDF As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse_Report_Name As System.Windows.Forms.Button
    Friend WithEvents cmbPrint_Report_Name As UserControlLibrery.ComboBoxX
    Friend WithEvents chk_Use_Generic_Printer As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Dos_Print_Final_Wt As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Dos_Print_Deduction As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Dos_Print_Amount As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Dos_Print_Price As System.Windows.Forms.CheckBox
    Friend WithEvents grpLicense_Detail As System.Windows.Forms.GroupBox
    Friend WithEvents btnBtnRefresh_Lic_Detail As System.Windows.Forms.Button
    Friend WithEvents btnRenew_License As System.Windows.Forms.Button
    Friend WithEvents LstLicense As System.Windows.Forms.ListBox
    Friend WithEvents lblLicense_Type As System.Windows.Forms.Label
    Friend WithEvents chkActive_Second_Weighbridge_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbLocal_Indicator_Name_Second As UserControlLibrery.ComboBoxX
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnSave_Weighbridge_Name_Second As System.Windows.Forms.Button
    Friend WithEvents chkActive_Weighbridge_Selection_Mandatory As System.Windows.Forms.CheckBox
    Friend WithEvents CmbPrinter As UserControlLibrery.ComboBoxX
    Friend WithEvents cmbWeighbridge_Name As UserControlLibrery.ComboBoxX
End Class
End Namespace
