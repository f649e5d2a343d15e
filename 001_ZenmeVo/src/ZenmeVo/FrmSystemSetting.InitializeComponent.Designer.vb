Namespace ZenmeVo
Partial Class FrmSystemSetting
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
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.TrvReports = New System.Windows.Forms.TreeView()
        Me.lblSetting = New System.Windows.Forms.Label()
        Me.PnlFooter = New System.Windows.Forms.Panel()
        Me.Pr = New System.Windows.Forms.ProgressBar()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GrpGeneralSetting = New System.Windows.Forms.GroupBox()
        Me.chkIsReportsRightRequire = New System.Windows.Forms.CheckBox()
        Me.chkIsAuditRequire = New System.Windows.Forms.CheckBox()
        Me.ChkApplyUserRightAddEditDelete = New System.Windows.Forms.CheckBox()
        Me.Chk_Is_User_Password_Auto_Expire = New System.Windows.Forms.CheckBox()
        Me.chkActive_Default_Blank_User_Name_in_Login_Screen = New System.Windows.Forms.CheckBox()
        Me.chkActive_Event_Log_Facility_For_This_PC = New System.Windows.Forms.CheckBox()
        Me.grpFile_Export_Format = New System.Windows.Forms.GroupBox()
        Me.lblParty_Type = New System.Windows.Forms.Label()
        Me.cmbExport_Format = New UserControlLibrery.ComboBoxX(Me.components)
        Me.grpExcel_Password = New System.Windows.Forms.GroupBox()
        Me.chkActive_Export_Excel_File_Password_With_Protected = New System.Windows.Forms.CheckBox()
        Me.txtExcel_File_Password = New UserControlLibrery.NumericTextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.chkActive_Transfer_Slip_Record_From_PC_To_Server = New System.Windows.Forms.CheckBox()
        Me.chkActive_Disable_to_Save_MAC_ID = New System.Windows.Forms.CheckBox()
        Me.GrpSlipSetting = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.chkAskForSlipPrinting = New System.Windows.Forms.CheckBox()
        Me.chk_Allow_Save_Zero_Weight = New System.Windows.Forms.CheckBox()
        Me.chkSlipEntryDateEditable = New System.Windows.Forms.CheckBox()
        Me.chkSlipEntryDateVisible = New System.Windows.Forms.CheckBox()
        Me.chkSlipEntryDateVisibleInReports = New System.Windows.Forms.CheckBox()
        Me.chk_Enable_Manual_Tare_Entry = New System.Windows.Forms.CheckBox()
        Me.chk_Enable_Manual_Gross_Entry = New System.Windows.Forms.CheckBox()
        Me.chkIsManualEntryRequire = New System.Windows.Forms.CheckBox()
        Me.chk_Open_Slip_Entry_Form_After_User_Login = New System.Windows.Forms.CheckBox()
        Me.chkConnect_Comport_Automatic_With_Form_Opening = New System.Windows.Forms.CheckBox()
        Me.ChkDisplay_Stable_Reading = New System.Windows.Forms.CheckBox()
        Me.txtDisplay_Stable_Reading_Cycle = New UserControlLibrery.NumericTextBox()
        Me.chkMulti_Weigh_Feature_Require = New System.Windows.Forms.CheckBox()
        Me.ChkGrossWeightIsVisibleInSlipRegisterReports = New System.Windows.Forms.CheckBox()
        Me.chkActive_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time = New System.Windows.Forms.CheckBox()
        Me.chkActive_Set_Minimun_Time_Between_2_Trip = New System.Windows.Forms.CheckBox()
        Me.txtMinimum_Time = New UserControlLibrery.NumericTextBox()
        Me.chkActive_Ristrict_Vehicle_More_Then_RTO_Weight = New System.Windows.Forms.CheckBox()
        Me.chkActive_Allow_New_Ticket_Current_Time = New System.Windows.Forms.CheckBox()
        Me.chkActive_Allow_Only_Vehicle_Number_Format_XX00XX000 = New System.Windows.Forms.CheckBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkDisable_Right_For_All_User = New System.Windows.Forms.CheckBox()
        Me.chk_Disable_Slip_edit_Right = New System.Windows.Forms.CheckBox()
        Me.chk_Disable_Slip_Delete_Right = New System.Windows.Forms.CheckBox()
        Me.chk_Disable_Slip_RePrint = New System.Windows.Forms.CheckBox()
        Me.chk_Last_slip_No_Hide = New System.Windows.Forms.CheckBox()
        Me.chk_Slip_No_Hide = New System.Windows.Forms.CheckBox()
        Me.chk_Slip_No_Disable = New System.Windows.Forms.CheckBox()
        Me.chk_Disable_Payment_Mode = New System.Windows.Forms.CheckBox()
        Me.chk_Set_Arial_Font_on_Display = New System.Windows.Forms.CheckBox()
        Me.chk_Set_Display_Color_On_SlipEntry = New System.Windows.Forms.CheckBox()
        Me.cmbBg_Color = New UserControlLibrery.ComboBoxX(Me.components)
        Me.chk_Disable_Net_Weight_Negative_Indication = New System.Windows.Forms.CheckBox()
        Me.chk_Gross_Tare_Disable = New System.Windows.Forms.CheckBox()
        Me.chk_All_Field_Disable_In_second_Entry = New System.Windows.Forms.CheckBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.chkActive_Focus_Require_On_Gross_Tare_Option = New System.Windows.Forms.CheckBox()
        Me.chkActive_Reset_Vehicle_Tare_Weight_Every_24_Hours = New System.Windows.Forms.CheckBox()
        Me.txtReset_Vehicle_Tare_Weight_Every_24_Hours = New UserControlLibrery.NumericTextBox()
        Me.chkActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master = New System.Windows.Forms.CheckBox()
        Me.chk_Select_Tare_Date_Automatic_From_Vehicle_Master = New System.Windows.Forms.CheckBox()
        Me.chkActive_Help_Code_Facility = New System.Windows.Forms.CheckBox()
        Me.chkActive_Update_Tare_Weight_in_Vehicle_Master = New System.Windows.Forms.CheckBox()
        Me.chk_Active_Text_Field_Auto_Complete = New System.Windows.Forms.CheckBox()
        Me.chkDisable_Print_Slip_Massage = New System.Windows.Forms.CheckBox()
        Me.chkDisable_Save_Slip_Massage = New System.Windows.Forms.CheckBox()
        Me.chkDisable_Port_Open_Massage = New System.Windows.Forms.CheckBox()
        Me.chkIs_Ticket_Complete = New System.Windows.Forms.CheckBox()
        Me.chk_Disable_Password_Protection = New System.Windows.Forms.CheckBox()
        Me.chk_Select_Tare_Weight_From_Product_Master = New System.Windows.Forms.CheckBox()
        Me.chkActive_Manual_Entry_Indication_In_Reports = New System.Windows.Forms.CheckBox()
        Me.chk_Active_Disable_Geoss_Tare_Selection_Option = New System.Windows.Forms.CheckBox()
        Me.chkDirectNettWeightVisibleInSlipEntry = New System.Windows.Forms.CheckBox()
        Me.chk_Select_Tare_Weight_Automatic = New System.Windows.Forms.CheckBox()
        Me.chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time = New System.Windows.Forms.CheckBox()
        Me.chk_Default_Gross_Weight_Select_Firat_Time = New System.Windows.Forms.CheckBox()
        Me.chk_Use_Single_Entry = New System.Windows.Forms.CheckBox()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.chkCheckTareWeightDiffrent = New System.Windows.Forms.CheckBox()
        Me.txtTareWeightDifrent = New UserControlLibrery.NumericTextBox()
        Me.chkActive_Bardan_Weight_Deduction_Facility = New System.Windows.Forms.CheckBox()
        Me.chkActive_Bardan_Qty_Per_Bardan_Wt = New System.Windows.Forms.CheckBox()
        Me.chkActive_Per_For_Bardan_Weight_Deduction_Facility = New System.Windows.Forms.CheckBox()
        Me.chkActive_Carton_Weight_Deduction_Facility = New System.Windows.Forms.CheckBox()
        Me.chkActive_Tea_Leaf_Deduction_Rain_Red_Long = New System.Windows.Forms.CheckBox()
        Me.chkActive_LxBxH_SFT_Calculation = New System.Windows.Forms.CheckBox()
        Me.chkActive_No_Of_Bag_And_Average_Weight_Facility = New System.Windows.Forms.CheckBox()
        Me.chkActive_Add_Other_Charges_In_Amount = New System.Windows.Forms.CheckBox()
        Me.chkActive_Price_And_Amount_Facility = New System.Windows.Forms.CheckBox()
        Me.chkActive_Round_Deduction = New System.Windows.Forms.CheckBox()
        Me.cmbRound_Deduction_Weight = New System.Windows.Forms.ComboBox()
        Me.txtDed_Wt_Format = New UserControlLibrery.NumericTextBox()
        Me.txtDed_Default_Per = New UserControlLibrery.NumericTextBox()
        Me.chkActive_Auto_Delete_Ticket_on_First_Weight = New System.Windows.Forms.CheckBox()
        Me.chkActive_Auto_Save_Current_Date_And_Time_In_Slip_Entry = New System.Windows.Forms.CheckBox()
        Me.chkActive_Make_Net_Weight_Always_Positive = New System.Windows.Forms.CheckBox()
        Me.chkActive_New_Weighment_Start_After_Weight_Zero = New System.Windows.Forms.CheckBox()
        Me.chkActive_Check_Vehicle_Previous_Weighment_Completed = New System.Windows.Forms.CheckBox()
        Me.chkActive_Delete_Weighment_Entry_Permanently = New System.Windows.Forms.CheckBox()
        Me.chkActive_Time_Filter = New System.Windows.Forms.CheckBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.grpWeighbridge_Capacity = New System.Windows.Forms.GroupBox()
        Me.chkActive_Weighbridge_Capacity = New System.Windows.Forms.CheckBox()
        Me.txtWB_Max_Capacity = New UserControlLibrery.NumericTextBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.chkActive_ANPR_Read_Vehicle_No_From_File = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtANPR_Read_Vehicle_No_File_Path = New UserControlLibrery.NumericTextBox()
        Me.btnBrowse_ANPR_Read_Vehicle_No = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblGross_Label = New System.Windows.Forms.Label()
        Me.txt_Gross_Label = New UserControlLibrery.NumericTextBox()
        Me.lbl_Tare_Label = New System.Windows.Forms.Label()
        Me.txt_Tare_Label = New UserControlLibrery.NumericTextBox()
        Me.chkActive_Supp_Wt_Deduction_Facility = New System.Windows.Forms.CheckBox()
        Me.lblSupplier_Weight_Deduction_From = New System.Windows.Forms.Label()
        Me.cmbSupp_Wt_Deduction_From = New System.Windows.Forms.ComboBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.chkActive_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges = New System.Windows.Forms.CheckBox()
        Me.chkDisable_Charge_Field = New System.Windows.Forms.CheckBox()
        Me.chkActive_Calculate_Pieces_From_Weight = New System.Windows.Forms.CheckBox()
        Me.chkActive_Check_Vehicle_Tare_Tolerance = New System.Windows.Forms.CheckBox()
        Me.chkSelect_Price_From_Product_Master = New System.Windows.Forms.CheckBox()
        Me.chkActive_Calculate_NET_Weight_Before_Save_And_Display = New System.Windows.Forms.CheckBox()
        Me.chkActive_Charges_Pick_From_Field01 = New System.Windows.Forms.CheckBox()
        Me.chkActive_Hide_Weight_Display_on_Slip_Entry = New System.Windows.Forms.CheckBox()
        Me.chkActive_Ticket_Navigation_In_Slip_Entry = New System.Windows.Forms.CheckBox()
        Me.chkActive_Report_Filter_Fill_From_Slip_Entry = New System.Windows.Forms.CheckBox()
        Me.chkActive_Malty_Filter_In_Reports = New System.Windows.Forms.CheckBox()
        Me.chkSet_New_Password_For_Manual_Weight_Entry = New System.Windows.Forms.CheckBox()
        Me.txtNew_Password_For_Manual_Weight_Entry = New UserControlLibrery.NumericTextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chk_Set_New_Pass_For_Edit_Delete_Option = New System.Windows.Forms.CheckBox()
        Me.lblPassword_For_Print = New System.Windows.Forms.Label()
        Me.txtPassword_For_Print = New UserControlLibrery.NumericTextBox()
        Me.lblPassword_For_Edit = New System.Windows.Forms.Label()
        Me.txtPassword_For_Edit = New UserControlLibrery.NumericTextBox()
        Me.lblPassword_Delete = New System.Windows.Forms.Label()
        Me.txtPassword_For_Delete = New UserControlLibrery.NumericTextBox()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.chkActive_Generate_Ticket_Referance_No = New System.Windows.Forms.CheckBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtReferance_Ticket_No_Perfix = New UserControlLibrery.NumericTextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtReferance_Ticket_No_Padding_Digit = New UserControlLibrery.NumericTextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.cmbReferance_Ticket_No_Generate_On = New UserControlLibrery.ComboBoxX(Me.components)
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.btnDelete_ALL_Ticket = New System.Windows.Forms.Button()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.chkActive_Essay_Indicator = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.chkActive_Add_Dummy_Zero = New System.Windows.Forms.CheckBox()
        Me.txtAdd_Dummy_Zero = New UserControlLibrery.NumericTextBox()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.chkActive_Auto_Master_Entry_On_Ticket_Saving_Time = New System.Windows.Forms.CheckBox()
        Me.chkActive_For_Customer_Auto_Save_In_Master = New System.Windows.Forms.CheckBox()
        Me.chkActive_For_Supplier_Auto_Save_In_Master = New System.Windows.Forms.CheckBox()
        Me.chkActive_For_Item_Auto_Save_In_Master = New System.Windows.Forms.CheckBox()
        Me.chkActive_For_Vehicle_Auto_Save_In_Master = New System.Windows.Forms.CheckBox()
        Me.chkActive_For_Field01_Auto_Save_In_Master = New System.Windows.Forms.CheckBox()
        Me.chkActive_For_Field02_Auto_Save_In_Master = New System.Windows.Forms.CheckBox()
        Me.chkActive_For_Field03_Auto_Save_In_Master = New System.Windows.Forms.CheckBox()
        Me.chkActive_Disable_Gross_Tare_Selection_Option_Second_Wt = New System.Windows.Forms.CheckBox()
        Me.chkActive_Check_Avg_Tare_Tolerance = New System.Windows.Forms.CheckBox()
        Me.txtTare_Tolerance_Diff_Check_WT = New UserControlLibrery.NumericTextBox()
        Me.GrpPrintingSetting = New System.Windows.Forms.GroupBox()
        Me.lblPrinting_Type = New System.Windows.Forms.Label()
        Me.cmbPrinting_Type = New UserControlLibrery.ComboBoxX(Me.components)
        Me.TabPrintSetting = New System.Windows.Forms.TabControl()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.GrpPrintingSetting_sub = New System.Windows.Forms.GroupBox()
        Me.Grp_Sub_DRAFT_Printing = New System.Windows.Forms.GroupBox()
        Me.grpSub_Normal_Draf_Print = New System.Windows.Forms.GroupBox()
        Me.chk_Use_Generic_Printer = New System.Windows.Forms.CheckBox()
        Me.Tab_Dos_Print_Setting = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.chk_Dos_Print_Comp_Name = New System.Windows.Forms.CheckBox()
        Me.chk_Dos_Print_Address1 = New System.Windows.Forms.CheckBox()
        Me.chk_Dos_Print_Address2 = New System.Windows.Forms.CheckBox()
        Me.chk_Dos_Print_Gross_Wt = New System.Windows.Forms.CheckBox()
        Me.chk_Dos_Print_Tare_Wt = New System.Windows.Forms.CheckBox()
        Me.chk_Dos_Print_Net_Wt = New System.Windows.Forms.CheckBox()
        Me.chk_Dos_Print_Gross_Date = New System.Windows.Forms.CheckBox()
        Me.chk_Dos_Print_Tare_Date = New System.Windows.Forms.CheckBox()
        Me.chk_Dos_Print_Date = New System.Windows.Forms.CheckBox()
        Me.chk_Dos_Print_Time = New System.Windows.Forms.CheckBox()
        Me.chk_Dos_Print_User = New System.Windows.Forms.CheckBox()
        Me.chk_Dos_Print_Charge = New System.Windows.Forms.CheckBox()
        Me.chk_Dos_Print_Op_sign = New System.Windows.Forms.CheckBox()
        Me.chk_Dos_Print_Wt_Seprate_line = New System.Windows.Forms.CheckBox()
        Me.chk_Dos_Print_end_Line = New System.Windows.Forms.CheckBox()
        Me.chk_Print_Continue = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chk_Dos_Print_Footer = New System.Windows.Forms.CheckBox()
        Me.txt_Dos_Footer_Text = New UserControlLibrery.NumericTextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblSlip_Column = New System.Windows.Forms.Label()
        Me.cmb_Dos_Slip_Column = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblTotal_Width = New System.Windows.Forms.Label()
        Me.txt_Dos_Total_Width = New UserControlLibrery.NumericTextBox()
        Me.lblWeight_Char = New System.Windows.Forms.Label()
        Me.txt_Dos_Weight_Char = New UserControlLibrery.NumericTextBox()
        Me.lblLeft_Space = New System.Windows.Forms.Label()
        Me.txt_Dos_Left_Space = New UserControlLibrery.NumericTextBox()
        Me.lblMid_Space = New System.Windows.Forms.Label()
        Me.txt_Dos_Mid_Space = New UserControlLibrery.NumericTextBox()
        Me.lblRight_space = New System.Windows.Forms.Label()
        Me.txt_Dos_Right_space = New UserControlLibrery.NumericTextBox()
        Me.lblColumn_Header_Width = New System.Windows.Forms.Label()
        Me.txt_Dos_Column_Header_Width = New UserControlLibrery.NumericTextBox()
        Me.lblColumn_Header_Value = New System.Windows.Forms.Label()
        Me.txt_Dos_Column_Value_width = New UserControlLibrery.NumericTextBox()
        Me.lblFeed_Bottom_line = New System.Windows.Forms.Label()
        Me.txt_Dos_Bottom_space = New UserControlLibrery.NumericTextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.lblDos_Slip_Caption = New System.Windows.Forms.Label()
        Me.txtDos_Slip_No_Caption = New UserControlLibrery.NumericTextBox()
        Me.lblNet_weight_Text = New System.Windows.Forms.Label()
        Me.txt_Dos_Net_Wt_Caption = New UserControlLibrery.NumericTextBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.chk_Dos_Print_Price = New System.Windows.Forms.CheckBox()
        Me.chk_Dos_Print_Amount = New System.Windows.Forms.CheckBox()
        Me.chk_Dos_Print_Deduction = New System.Windows.Forms.CheckBox()
        Me.chk_Dos_Print_Final_Wt = New System.Windows.Forms.CheckBox()
        Me.Grp_Sub_Windows_Printing = New System.Windows.Forms.GroupBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbPrint_Report_Name = New UserControlLibrery.ComboBoxX(Me.components)
        Me.btnBrowse_Report_Name = New System.Windows.Forms.Button()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmbExport_Report_Name = New UserControlLibrery.ComboBoxX(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Grp_Sub_Net_Printing = New System.Windows.Forms.GroupBox()
        Me.BtnNetPrintSetting = New System.Windows.Forms.Button()
        Me.grpSub_Dotmatrix_DOS_Printing_Setup = New System.Windows.Forms.GroupBox()
        Me.btnDotmatrix_DOS_Printing_Setup = New System.Windows.Forms.Button()
        Me.pnlWin_Print_Sub_Setting = New System.Windows.Forms.Panel()
        Me.pnlPrinter_Type = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbPaperSize = New UserControlLibrery.ComboBoxX(Me.components)
        Me.txtCustome_Paper_Size = New UserControlLibrery.NumericTextBox()
        Me.btnCreate_Paper_Size = New System.Windows.Forms.Button()
        Me.pr_paper = New System.Windows.Forms.ProgressBar()
        Me.chk_Select_Automatically_Default_Printer_Paper_Size = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbPrinter_Name_FirstWt = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbPrinter_Name_SecondWt = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbPrinter = New UserControlLibrery.ComboBoxX(Me.components)
        Me.pnlTest_Print = New System.Windows.Forms.Panel()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnDesign_Print = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtFeed_Blank_Line = New UserControlLibrery.NumericTextBox()
        Me.chkTicket_Print_Not_Require = New System.Windows.Forms.CheckBox()
        Me.chkTicket_First_Print_Not_Require = New System.Windows.Forms.CheckBox()
        Me.chk_Print_User_Name = New System.Windows.Forms.CheckBox()
        Me.chkRestrict_Copy = New System.Windows.Forms.CheckBox()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.chkAsk_To_User_For_Print_Another_Copy = New System.Windows.Forms.CheckBox()
        Me.chkAsk_To_User_For_Print_1st_2nd_Wt_Copy = New System.Windows.Forms.CheckBox()
        Me.chkAsk_To_User_For_Enter_No_Of_Print_Copy = New System.Windows.Forms.CheckBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtFirst_Wt_Print_No_Of_Copy = New UserControlLibrery.NumericTextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtSecond_Wt_Print_No_Of_Copy = New UserControlLibrery.NumericTextBox()
        Me.chk_Print_Duplicate_Lable_On_Re_Printing = New System.Windows.Forms.CheckBox()
        Me.txtLable_On_Duplicate_Print = New UserControlLibrery.NumericTextBox()
        Me.chkActive_Second_Weight_Print_in_Same_Paper_Dordarel = New System.Windows.Forms.CheckBox()
        Me.Grp_Auto_Backup = New System.Windows.Forms.GroupBox()
        Me.chk_Auto_Backup_Database_Facility = New System.Windows.Forms.CheckBox()
        Me.lbl_Source_Path = New System.Windows.Forms.Label()
        Me.txt_Auto_Backup_Source_Path = New UserControlLibrery.NumericTextBox()
        Me.lbl_Destination_Path = New System.Windows.Forms.Label()
        Me.txt_Auto_Backup_Destination_Path = New UserControlLibrery.NumericTextBox()
        Me.btn_Destination_Path = New System.Windows.Forms.Button()
        Me.pnl_Sub_Access_Backup = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GrpSystem = New System.Windows.Forms.GroupBox()
        Me.Grp_Sub_Admin_Setting = New System.Windows.Forms.GroupBox()
        Me.chkApplication_Initialize = New System.Windows.Forms.CheckBox()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnReset_Field = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.btnImport_Data = New System.Windows.Forms.Button()
        Me.btnDEP_Off_ForWin7 = New System.Windows.Forms.Button()
        Me.Grp_Sub_LAN_Setting = New System.Windows.Forms.GroupBox()
        Me.lblWeighbridge_Name = New System.Windows.Forms.Label()
        Me.cmbWeighbridge_Name = New UserControlLibrery.ComboBoxX(Me.components)
        Me.btnSave_Name = New System.Windows.Forms.Button()
        Me.lblIndicatore_Name = New System.Windows.Forms.Label()
        Me.cmbLocal_Indicator_Name = New UserControlLibrery.ComboBoxX(Me.components)
        Me.btnSave_Indicator_Name = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnSystem_Info = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnBackup_All_Setting_In_XML = New System.Windows.Forms.Button()
        Me.btnRestore_All_Setting_In_XML = New System.Windows.Forms.Button()
        Me.lblExe_Vesrion = New System.Windows.Forms.Label()
        Me.GrpPDF_Export = New System.Windows.Forms.GroupBox()
        Me.chkActive_Ticket_Export_In_PDF = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtExport_PDF_File_Path = New UserControlLibrery.NumericTextBox()
        Me.btnSelect_Export_PDF_File_Path = New System.Windows.Forms.Button()
        Me.chkActive_Auto_Store_PDF_File_in_Date_Wise_Folder = New System.Windows.Forms.CheckBox()
        Me.grpLicense_Detail = New System.Windows.Forms.GroupBox()
        Me.lblLicense_Type = New System.Windows.Forms.Label()
        Me.LstLicense = New System.Windows.Forms.ListBox()
        Me.btnBtnRefresh_Lic_Detail = New System.Windows.Forms.Button()
        Me.btnRenew_License = New System.Windows.Forms.Button()
        Me.btnVerify_License = New System.Windows.Forms.Button()
        Me.btnAdd_Client = New System.Windows.Forms.Button()
        Me.grpOEM_Setting = New System.Windows.Forms.GroupBox()
        Me.grpOEM_Screens = New System.Windows.Forms.GroupBox()
        Me.lblScreen_Path = New System.Windows.Forms.Label()
        Me.txtMain_BG_Image_Path = New UserControlLibrery.NumericTextBox()
        Me.btnMain_BG_Image_Path = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtProvide_By = New UserControlLibrery.NumericTextBox()
        Me.chkRemove_Lable_From_Login_Screen = New System.Windows.Forms.CheckBox()
        Me.grpSub_Time_Interval = New System.Windows.Forms.GroupBox()
        Me.chkActive_Time_Interval = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.DtpTimeInterval = New System.Windows.Forms.DateTimePicker()
        Me.btnReset_Ticket_No = New System.Windows.Forms.Button()
        Me.btnDelete_Slip = New System.Windows.Forms.Button()
        Me.grpSub_VPS = New System.Windows.Forms.GroupBox()
        Me.chkActive_VPS_Controller = New System.Windows.Forms.CheckBox()
        Me.grpSub_VPS_Port_Info = New System.Windows.Forms.GroupBox()
        Me.lblComp_Port = New System.Windows.Forms.Label()
        Me.cmbVPS_Comport = New System.Windows.Forms.ComboBox()
        Me.lblBuard_Rate = New System.Windows.Forms.Label()
        Me.cmbVPS_Buard_Rate = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.cmbVps_Controller_Type = New System.Windows.Forms.ComboBox()
        Me.chkActive_PA_System_For_Announcement = New System.Windows.Forms.CheckBox()
        Me.btnSave_VPS_Setting = New System.Windows.Forms.Button()
        Me.grpMulti_WB = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cmbMultiWB_Select_Type = New UserControlLibrery.ComboBoxX(Me.components)
        Me.pnlMultiWB_Two_WB = New System.Windows.Forms.Panel()
        Me.chkActive_Weighbridge_Selection_Mandatory = New System.Windows.Forms.CheckBox()
        Me.chkActive_Cumulative_Both_Weighbridge_Weight = New System.Windows.Forms.CheckBox()
        Me.btnSave_Weighbridge_Name_Second = New System.Windows.Forms.Button()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.chkActive_First_Weighbridge_Facility = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbWeighbridge_Name_First = New UserControlLibrery.ComboBoxX(Me.components)
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbLocal_Indicator_Name_First = New UserControlLibrery.ComboBoxX(Me.components)
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chkActive_Second_Weighbridge_Facility = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbWeighbridge_Name_Second = New UserControlLibrery.ComboBoxX(Me.components)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbLocal_Indicator_Name_Second = New UserControlLibrery.ComboBoxX(Me.components)
        Me.pnlMultiWB_Multi_WB = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.GrpAnti_Theft = New System.Windows.Forms.GroupBox()
        Me.chkActive_Anti_Theft_Facility = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtAnti_Theft_Weight_Limit = New UserControlLibrery.NumericTextBox()
        Me.grpLanguage_Setting = New System.Windows.Forms.GroupBox()
        Me.pnl_Language = New System.Windows.Forms.Panel()
        Me.lblLanguage = New System.Windows.Forms.Label()
        Me.cmbLanguage_Type = New UserControlLibrery.ComboBoxX(Me.components)
        Me.chk_Apply_On_Label = New System.Windows.Forms.CheckBox()
        Me.chk_Apply_On_Input_Text = New System.Windows.Forms.CheckBox()
        Me.pnl_Sub_Font = New System.Windows.Forms.Panel()
        Me.lblFont_Name = New System.Windows.Forms.Label()
        Me.cmbFont_Name = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblFont_Size = New System.Windows.Forms.Label()
        Me.cmbFont_Size = New UserControlLibrery.ComboBoxX(Me.components)
        Me.btnInstall_Signature = New System.Windows.Forms.Button()
        Me.GrpOther_Setting = New System.Windows.Forms.GroupBox()
        Me.PnlOther_Setting = New System.Windows.Forms.Panel()
        Me.grpSub_Account_Setting = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.chkActive_Accounting_Facility = New System.Windows.Forms.CheckBox()
        Me.grpSub_InOut = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.chkActive_InOut_Entry_Facility = New System.Windows.Forms.CheckBox()
        Me.btnReset_PK_Ticket_No_For_InOut = New System.Windows.Forms.Button()
        Me.grpSub_Axle_WB_Setting = New System.Windows.Forms.GroupBox()
        Me.chkActive_Axle_WB_Faiclity = New System.Windows.Forms.CheckBox()
        Me.btnReset_Axle_Entry = New System.Windows.Forms.Button()
        Me.grpSub_Batch_Entry_Setting = New System.Windows.Forms.GroupBox()
        Me.chkActive_Batch_Entry_Faiclity = New System.Windows.Forms.CheckBox()
        Me.btnReset_Batch_Entry = New System.Windows.Forms.Button()
        Me.grpSub_Multi_Product_Wt_Setting = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.chkActive_Multi_Product_Wt_Entry_Faiclity = New System.Windows.Forms.CheckBox()
        Me.btnReset_Product_Entry = New System.Windows.Forms.Button()
        Me.grpSub_Muti_WB_Setting = New System.Windows.Forms.GroupBox()
        Me.chkActive_Multi_WB_Facility = New System.Windows.Forms.CheckBox()
        Me.grpSub_Web_Reporting = New System.Windows.Forms.GroupBox()
        Me.chkActive_Web_Reporting_Facility = New System.Windows.Forms.CheckBox()
        Me.grpSub_VPS_Facility = New System.Windows.Forms.GroupBox()
        Me.chkActive_VPS_Facility = New System.Windows.Forms.CheckBox()
        Me.grpSub_Metal_Entry_Facility = New System.Windows.Forms.GroupBox()
        Me.chkActive_Metal_Entry_Facility = New System.Windows.Forms.CheckBox()
        Me.btnClearALL_Lic_Type = New System.Windows.Forms.Button()
        Me.PnlOther_Setting2 = New System.Windows.Forms.Panel()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.chkActive_UDF_Field = New System.Windows.Forms.CheckBox()
        Me.btnUDF_Setting = New System.Windows.Forms.Button()
        Me.btnUpdate_Resource_File = New System.Windows.Forms.Button()
        Me.btnAPI_Interface = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Grp_Batch_Setting = New System.Windows.Forms.GroupBox()
        Me.chkActive_Auto_Save_Entry = New System.Windows.Forms.CheckBox()
        Me.chkActive_Use_Manual_Batch_Name = New System.Windows.Forms.CheckBox()
        Me.ChkActive_Product_Weight_Range_Facility = New System.Windows.Forms.CheckBox()
        Me.GrpLED_Display = New System.Windows.Forms.GroupBox()
        Me.chkActive_LED_Display = New System.Windows.Forms.CheckBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.cmbLED_Display_Comport = New System.Windows.Forms.ComboBox()
        Me.txtLED_Display_HID = New UserControlLibrery.NumericTextBox()
        Me.cmbLED_Display_Line = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtLED_Display_Line_PreFix = New UserControlLibrery.NumericTextBox()
        Me.btnSave_LED_Display_Setting = New System.Windows.Forms.Button()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.txtLED_Msg = New UserControlLibrery.NumericTextBox()
        Me.btnTest_LED_Display = New System.Windows.Forms.Button()
        Me.Panel4.SuspendLayout()
        Me.PnlFooter.SuspendLayout()
        Me.GrpGeneralSetting.SuspendLayout()
        Me.grpFile_Export_Format.SuspendLayout()
        Me.grpExcel_Password.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GrpSlipSetting.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.grpWeighbridge_Capacity.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GrpPrintingSetting.SuspendLayout()
        Me.TabPrintSetting.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.GrpPrintingSetting_sub.SuspendLayout()
        Me.Grp_Sub_DRAFT_Printing.SuspendLayout()
        Me.grpSub_Normal_Draf_Print.SuspendLayout()
        Me.Tab_Dos_Print_Setting.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.Grp_Sub_Windows_Printing.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.Grp_Sub_Net_Printing.SuspendLayout()
        Me.grpSub_Dotmatrix_DOS_Printing_Setup.SuspendLayout()
        Me.pnlPrinter_Type.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.pnlTest_Print.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.Grp_Auto_Backup.SuspendLayout()
        Me.pnl_Sub_Access_Backup.SuspendLayout()
        Me.GrpSystem.SuspendLayout()
        Me.Grp_Sub_Admin_Setting.SuspendLayout()
        Me.Grp_Sub_LAN_Setting.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GrpPDF_Export.SuspendLayout()
        Me.grpLicense_Detail.SuspendLayout()
        Me.grpOEM_Setting.SuspendLayout()
        Me.grpOEM_Screens.SuspendLayout()
        Me.grpSub_Time_Interval.SuspendLayout()
        Me.grpSub_VPS.SuspendLayout()
        Me.grpSub_VPS_Port_Info.SuspendLayout()
        Me.grpMulti_WB.SuspendLayout()
        Me.pnlMultiWB_Two_WB.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.pnlMultiWB_Multi_WB.SuspendLayout()
        Me.GrpAnti_Theft.SuspendLayout()
        Me.grpLanguage_Setting.SuspendLayout()
        Me.pnl_Language.SuspendLayout()
        Me.pnl_Sub_Font.SuspendLayout()
        Me.GrpOther_Setting.SuspendLayout()
        Me.PnlOther_Setting.SuspendLayout()
        Me.grpSub_Account_Setting.SuspendLayout()
        Me.grpSub_InOut.SuspendLayout()
        Me.grpSub_Axle_WB_Setting.SuspendLayout()
        Me.grpSub_Batch_Entry_Setting.SuspendLayout()
        Me.grpSub_Multi_Product_Wt_Setting.SuspendLayout()
        Me.grpSub_Muti_WB_Setting.SuspendLayout()
        Me.grpSub_Web_Reporting.SuspendLayout()
        Me.grpSub_VPS_Facility.SuspendLayout()
        Me.grpSub_Metal_Entry_Facility.SuspendLayout()
        Me.PnlOther_Setting2.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.Grp_Batch_Setting.SuspendLayout()
        Me.GrpLED_Display.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblHeading)
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1200, 30)
        Me.Panel4.TabIndex = 0
        Me.Panel4.AutoScroll = True
        '
        'lblHeading
        '
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblHeading.Location = New System.Drawing.Point(8, 6)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(400, 20)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "System Setting"
        '
        'TrvReports
        '
        Me.TrvReports.HideSelection = False
        Me.TrvReports.Location = New System.Drawing.Point(0, 30)
        Me.TrvReports.Name = "TrvReports"
        Me.TrvReports.Size = New System.Drawing.Size(200, 620)
        Me.TrvReports.TabIndex = 1
        '
        'lblSetting
        '
        Me.lblSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblSetting.Location = New System.Drawing.Point(206, 32)
        Me.lblSetting.Name = "lblSetting"
        Me.lblSetting.Size = New System.Drawing.Size(988, 22)
        Me.lblSetting.TabIndex = 2
        Me.lblSetting.Text = "Setting"
        '
        'PnlFooter
        '
        Me.PnlFooter.Controls.Add(Me.Pr)
        Me.PnlFooter.Controls.Add(Me.btnSave)
        Me.PnlFooter.Controls.Add(Me.btnClose)
        Me.PnlFooter.Location = New System.Drawing.Point(0, 656)
        Me.PnlFooter.Name = "PnlFooter"
        Me.PnlFooter.Size = New System.Drawing.Size(1200, 64)
        Me.PnlFooter.TabIndex = 3
        Me.PnlFooter.AutoScroll = True
        '
        'Pr
        '
        Me.Pr.Location = New System.Drawing.Point(206, 22)
        Me.Pr.Name = "Pr"
        Me.Pr.Size = New System.Drawing.Size(560, 18)
        Me.Pr.TabIndex = 0
        Me.Pr.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(900, 14)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(130, 34)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(1040, 14)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(130, 34)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'GrpGeneralSetting
        '
        Me.GrpGeneralSetting.Controls.Add(Me.chkIsReportsRightRequire)
        Me.GrpGeneralSetting.Controls.Add(Me.chkIsAuditRequire)
        Me.GrpGeneralSetting.Controls.Add(Me.ChkApplyUserRightAddEditDelete)
        Me.GrpGeneralSetting.Controls.Add(Me.Chk_Is_User_Password_Auto_Expire)
        Me.GrpGeneralSetting.Controls.Add(Me.chkActive_Default_Blank_User_Name_in_Login_Screen)
        Me.GrpGeneralSetting.Controls.Add(Me.chkActive_Event_Log_Facility_For_This_PC)
        Me.GrpGeneralSetting.Controls.Add(Me.grpFile_Export_Format)
        Me.GrpGeneralSetting.Controls.Add(Me.GroupBox12)
        Me.GrpGeneralSetting.Location = New System.Drawing.Point(206, 56)
        Me.GrpGeneralSetting.Name = "GrpGeneralSetting"
        Me.GrpGeneralSetting.Size = New System.Drawing.Size(988, 596)
        Me.GrpGeneralSetting.TabIndex = 4
        Me.GrpGeneralSetting.Text = "General Setting"
        '
        'chkIsReportsRightRequire
        '
        Me.chkIsReportsRightRequire.Location = New System.Drawing.Point(8, 20)
        Me.chkIsReportsRightRequire.Name = "chkIsReportsRightRequire"
        Me.chkIsReportsRightRequire.Size = New System.Drawing.Size(318, 24)
        Me.chkIsReportsRightRequire.TabIndex = 0
        Me.chkIsReportsRightRequire.Text = "Active : Reports Right Require"
        Me.chkIsReportsRightRequire.UseVisualStyleBackColor = True
        '
        'chkIsAuditRequire
        '
        Me.chkIsAuditRequire.Location = New System.Drawing.Point(8, 48)
        Me.chkIsAuditRequire.Name = "chkIsAuditRequire"
        Me.chkIsAuditRequire.Size = New System.Drawing.Size(318, 24)
        Me.chkIsAuditRequire.TabIndex = 1
        Me.chkIsAuditRequire.Text = "Active : Audit Require"
        Me.chkIsAuditRequire.UseVisualStyleBackColor = True
        '
        'ChkApplyUserRightAddEditDelete
        '
        Me.ChkApplyUserRightAddEditDelete.Location = New System.Drawing.Point(8, 76)
        Me.ChkApplyUserRightAddEditDelete.Name = "ChkApplyUserRightAddEditDelete"
        Me.ChkApplyUserRightAddEditDelete.Size = New System.Drawing.Size(318, 24)
        Me.ChkApplyUserRightAddEditDelete.TabIndex = 2
        Me.ChkApplyUserRightAddEditDelete.Text = "Apply User Right : Add, Edit, Delete"
        Me.ChkApplyUserRightAddEditDelete.UseVisualStyleBackColor = True
        '
        'Chk_Is_User_Password_Auto_Expire
        '
        Me.Chk_Is_User_Password_Auto_Expire.Location = New System.Drawing.Point(8, 104)
        Me.Chk_Is_User_Password_Auto_Expire.Name = "Chk_Is_User_Password_Auto_Expire"
        Me.Chk_Is_User_Password_Auto_Expire.Size = New System.Drawing.Size(318, 24)
        Me.Chk_Is_User_Password_Auto_Expire.TabIndex = 3
        Me.Chk_Is_User_Password_Auto_Expire.Text = "Is User Password Auto Expire "
        Me.Chk_Is_User_Password_Auto_Expire.UseVisualStyleBackColor = True
        '
        'chkActive_Default_Blank_User_Name_in_Login_Screen
        '
        Me.chkActive_Default_Blank_User_Name_in_Login_Screen.Location = New System.Drawing.Point(8, 132)
        Me.chkActive_Default_Blank_User_Name_in_Login_Screen.Name = "chkActive_Default_Blank_User_Name_in_Login_Screen"
        Me.chkActive_Default_Blank_User_Name_in_Login_Screen.Size = New System.Drawing.Size(318, 36)
        Me.chkActive_Default_Blank_User_Name_in_Login_Screen.TabIndex = 4
        Me.chkActive_Default_Blank_User_Name_in_Login_Screen.Text = "Active Default Blank User Name in Login Screen"
        Me.chkActive_Default_Blank_User_Name_in_Login_Screen.UseVisualStyleBackColor = True
        '
        'chkActive_Event_Log_Facility_For_This_PC
        '
        Me.chkActive_Event_Log_Facility_For_This_PC.Location = New System.Drawing.Point(8, 172)
        Me.chkActive_Event_Log_Facility_For_This_PC.Name = "chkActive_Event_Log_Facility_For_This_PC"
        Me.chkActive_Event_Log_Facility_For_This_PC.Size = New System.Drawing.Size(318, 24)
        Me.chkActive_Event_Log_Facility_For_This_PC.TabIndex = 5
        Me.chkActive_Event_Log_Facility_For_This_PC.Text = "Active Event Log Facility For This PC"
        Me.chkActive_Event_Log_Facility_For_This_PC.UseVisualStyleBackColor = True
        '
        'grpFile_Export_Format
        '
        Me.grpFile_Export_Format.Controls.Add(Me.lblParty_Type)
        Me.grpFile_Export_Format.Controls.Add(Me.cmbExport_Format)
        Me.grpFile_Export_Format.Controls.Add(Me.grpExcel_Password)
        Me.grpFile_Export_Format.Location = New System.Drawing.Point(8, 200)
        Me.grpFile_Export_Format.Name = "grpFile_Export_Format"
        Me.grpFile_Export_Format.Size = New System.Drawing.Size(318, 112)
        Me.grpFile_Export_Format.TabIndex = 6
        Me.grpFile_Export_Format.Text = "File Export Format"
        '
        'lblParty_Type
        '
        Me.lblParty_Type.Location = New System.Drawing.Point(8, 20)
        Me.lblParty_Type.Name = "lblParty_Type"
        Me.lblParty_Type.Size = New System.Drawing.Size(148, 24)
        Me.lblParty_Type.TabIndex = 0
        Me.lblParty_Type.Text = "Export Format :"
        '
        'cmbExport_Format
        '
        Me.cmbExport_Format.Items.AddRange(New Object() {"Excel Format", "Text Format", "CSV Format", "IMS xls", "IMS xlsx"})
        Me.cmbExport_Format.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExport_Format.Location = New System.Drawing.Point(160, 20)
        Me.cmbExport_Format.Name = "cmbExport_Format"
        Me.cmbExport_Format.Size = New System.Drawing.Size(150, 22)
        Me.cmbExport_Format.TabIndex = 1
        '
        'grpExcel_Password
        '
        Me.grpExcel_Password.Controls.Add(Me.chkActive_Export_Excel_File_Password_With_Protected)
        Me.grpExcel_Password.Controls.Add(Me.txtExcel_File_Password)
        Me.grpExcel_Password.Location = New System.Drawing.Point(8, 48)
        Me.grpExcel_Password.Name = "grpExcel_Password"
        Me.grpExcel_Password.Size = New System.Drawing.Size(302, 54)
        Me.grpExcel_Password.TabIndex = 2
        Me.grpExcel_Password.Text = "Excel Password"
        Me.grpExcel_Password.Visible = False
        '
        'chkActive_Export_Excel_File_Password_With_Protected
        '
        Me.chkActive_Export_Excel_File_Password_With_Protected.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Export_Excel_File_Password_With_Protected.Name = "chkActive_Export_Excel_File_Password_With_Protected"
        Me.chkActive_Export_Excel_File_Password_With_Protected.Size = New System.Drawing.Size(192, 24)
        Me.chkActive_Export_Excel_File_Password_With_Protected.TabIndex = 0
        Me.chkActive_Export_Excel_File_Password_With_Protected.Text = "Export Excel File With Password"
        Me.chkActive_Export_Excel_File_Password_With_Protected.UseVisualStyleBackColor = True
        '
        'txtExcel_File_Password
        '
        Me.txtExcel_File_Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtExcel_File_Password.Location = New System.Drawing.Point(204, 20)
        Me.txtExcel_File_Password.Name = "txtExcel_File_Password"
        Me.txtExcel_File_Password.Size = New System.Drawing.Size(90, 22)
        Me.txtExcel_File_Password.TabIndex = 1
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.chkActive_Transfer_Slip_Record_From_PC_To_Server)
        Me.GroupBox12.Controls.Add(Me.chkActive_Disable_to_Save_MAC_ID)
        Me.GroupBox12.Location = New System.Drawing.Point(8, 316)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(318, 94)
        Me.GroupBox12.TabIndex = 7
        Me.GroupBox12.Text = "Transfer"
        '
        'chkActive_Transfer_Slip_Record_From_PC_To_Server
        '
        Me.chkActive_Transfer_Slip_Record_From_PC_To_Server.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Transfer_Slip_Record_From_PC_To_Server.Name = "chkActive_Transfer_Slip_Record_From_PC_To_Server"
        Me.chkActive_Transfer_Slip_Record_From_PC_To_Server.Size = New System.Drawing.Size(302, 36)
        Me.chkActive_Transfer_Slip_Record_From_PC_To_Server.TabIndex = 0
        Me.chkActive_Transfer_Slip_Record_From_PC_To_Server.Text = "Active Transfer Slip Record From PC To Server"
        Me.chkActive_Transfer_Slip_Record_From_PC_To_Server.UseVisualStyleBackColor = True
        '
        'chkActive_Disable_to_Save_MAC_ID
        '
        Me.chkActive_Disable_to_Save_MAC_ID.Location = New System.Drawing.Point(8, 60)
        Me.chkActive_Disable_to_Save_MAC_ID.Name = "chkActive_Disable_to_Save_MAC_ID"
        Me.chkActive_Disable_to_Save_MAC_ID.Size = New System.Drawing.Size(302, 24)
        Me.chkActive_Disable_to_Save_MAC_ID.TabIndex = 1
        Me.chkActive_Disable_to_Save_MAC_ID.Text = "Active Disable to Save MAC ID"
        Me.chkActive_Disable_to_Save_MAC_ID.UseVisualStyleBackColor = True
        '
        'GrpSlipSetting
        '
        Me.GrpSlipSetting.Controls.Add(Me.TabControl1)
        Me.GrpSlipSetting.Location = New System.Drawing.Point(206, 56)
        Me.GrpSlipSetting.Name = "GrpSlipSetting"
        Me.GrpSlipSetting.Size = New System.Drawing.Size(988, 596)
        Me.GrpSlipSetting.TabIndex = 5
        Me.GrpSlipSetting.Text = "Slip Setting"
        Me.GrpSlipSetting.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.TabControl1.Location = New System.Drawing.Point(8, 20)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(972, 568)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.chkAskForSlipPrinting)
        Me.TabPage3.Controls.Add(Me.chk_Allow_Save_Zero_Weight)
        Me.TabPage3.Controls.Add(Me.chkSlipEntryDateEditable)
        Me.TabPage3.Controls.Add(Me.chkSlipEntryDateVisible)
        Me.TabPage3.Controls.Add(Me.chkSlipEntryDateVisibleInReports)
        Me.TabPage3.Controls.Add(Me.chk_Enable_Manual_Tare_Entry)
        Me.TabPage3.Controls.Add(Me.chk_Enable_Manual_Gross_Entry)
        Me.TabPage3.Controls.Add(Me.chkIsManualEntryRequire)
        Me.TabPage3.Controls.Add(Me.chk_Open_Slip_Entry_Form_After_User_Login)
        Me.TabPage3.Controls.Add(Me.chkConnect_Comport_Automatic_With_Form_Opening)
        Me.TabPage3.Controls.Add(Me.ChkDisplay_Stable_Reading)
        Me.TabPage3.Controls.Add(Me.txtDisplay_Stable_Reading_Cycle)
        Me.TabPage3.Controls.Add(Me.chkMulti_Weigh_Feature_Require)
        Me.TabPage3.Controls.Add(Me.ChkGrossWeightIsVisibleInSlipRegisterReports)
        Me.TabPage3.Controls.Add(Me.chkActive_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time)
        Me.TabPage3.Controls.Add(Me.chkActive_Set_Minimun_Time_Between_2_Trip)
        Me.TabPage3.Controls.Add(Me.txtMinimum_Time)
        Me.TabPage3.Controls.Add(Me.chkActive_Ristrict_Vehicle_More_Then_RTO_Weight)
        Me.TabPage3.Controls.Add(Me.chkActive_Allow_New_Ticket_Current_Time)
        Me.TabPage3.Controls.Add(Me.chkActive_Allow_Only_Vehicle_Number_Format_XX00XX000)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(964, 542)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Text = "Page 1"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'chkAskForSlipPrinting
        '
        Me.chkAskForSlipPrinting.Location = New System.Drawing.Point(8, 8)
        Me.chkAskForSlipPrinting.Name = "chkAskForSlipPrinting"
        Me.chkAskForSlipPrinting.Size = New System.Drawing.Size(310, 24)
        Me.chkAskForSlipPrinting.TabIndex = 0
        Me.chkAskForSlipPrinting.Text = "Slip Print Preview"
        Me.chkAskForSlipPrinting.UseVisualStyleBackColor = True
        '
        'chk_Allow_Save_Zero_Weight
        '
        Me.chk_Allow_Save_Zero_Weight.Location = New System.Drawing.Point(8, 36)
        Me.chk_Allow_Save_Zero_Weight.Name = "chk_Allow_Save_Zero_Weight"
        Me.chk_Allow_Save_Zero_Weight.Size = New System.Drawing.Size(310, 24)
        Me.chk_Allow_Save_Zero_Weight.TabIndex = 1
        Me.chk_Allow_Save_Zero_Weight.Text = "Allow To Save (Zero Weight)"
        Me.chk_Allow_Save_Zero_Weight.UseVisualStyleBackColor = True
        '
        'chkSlipEntryDateEditable
        '
        Me.chkSlipEntryDateEditable.Location = New System.Drawing.Point(8, 64)
        Me.chkSlipEntryDateEditable.Name = "chkSlipEntryDateEditable"
        Me.chkSlipEntryDateEditable.Size = New System.Drawing.Size(310, 24)
        Me.chkSlipEntryDateEditable.TabIndex = 2
        Me.chkSlipEntryDateEditable.Text = "Slip Entry Date Editable"
        Me.chkSlipEntryDateEditable.UseVisualStyleBackColor = True
        '
        'chkSlipEntryDateVisible
        '
        Me.chkSlipEntryDateVisible.Location = New System.Drawing.Point(8, 92)
        Me.chkSlipEntryDateVisible.Name = "chkSlipEntryDateVisible"
        Me.chkSlipEntryDateVisible.Size = New System.Drawing.Size(310, 24)
        Me.chkSlipEntryDateVisible.TabIndex = 3
        Me.chkSlipEntryDateVisible.Text = "Slip Entry Date Visible"
        Me.chkSlipEntryDateVisible.UseVisualStyleBackColor = True
        '
        'chkSlipEntryDateVisibleInReports
        '
        Me.chkSlipEntryDateVisibleInReports.Location = New System.Drawing.Point(8, 120)
        Me.chkSlipEntryDateVisibleInReports.Name = "chkSlipEntryDateVisibleInReports"
        Me.chkSlipEntryDateVisibleInReports.Size = New System.Drawing.Size(310, 24)
        Me.chkSlipEntryDateVisibleInReports.TabIndex = 4
        Me.chkSlipEntryDateVisibleInReports.Text = "Date Visible in Slip Register Report"
        Me.chkSlipEntryDateVisibleInReports.UseVisualStyleBackColor = True
        '
        'chk_Enable_Manual_Tare_Entry
        '
        Me.chk_Enable_Manual_Tare_Entry.Location = New System.Drawing.Point(8, 148)
        Me.chk_Enable_Manual_Tare_Entry.Name = "chk_Enable_Manual_Tare_Entry"
        Me.chk_Enable_Manual_Tare_Entry.Size = New System.Drawing.Size(310, 24)
        Me.chk_Enable_Manual_Tare_Entry.TabIndex = 5
        Me.chk_Enable_Manual_Tare_Entry.Text = "Active Manual Tare Weight Entry"
        Me.chk_Enable_Manual_Tare_Entry.UseVisualStyleBackColor = True
        '
        'chk_Enable_Manual_Gross_Entry
        '
        Me.chk_Enable_Manual_Gross_Entry.Location = New System.Drawing.Point(8, 176)
        Me.chk_Enable_Manual_Gross_Entry.Name = "chk_Enable_Manual_Gross_Entry"
        Me.chk_Enable_Manual_Gross_Entry.Size = New System.Drawing.Size(310, 24)
        Me.chk_Enable_Manual_Gross_Entry.TabIndex = 6
        Me.chk_Enable_Manual_Gross_Entry.Text = "Enable Manual Gross Entry"
        Me.chk_Enable_Manual_Gross_Entry.UseVisualStyleBackColor = True
        '
        'chkIsManualEntryRequire
        '
        Me.chkIsManualEntryRequire.Location = New System.Drawing.Point(8, 204)
        Me.chkIsManualEntryRequire.Name = "chkIsManualEntryRequire"
        Me.chkIsManualEntryRequire.Size = New System.Drawing.Size(310, 24)
        Me.chkIsManualEntryRequire.TabIndex = 7
        Me.chkIsManualEntryRequire.Text = "Active Manual Entry Option"
        Me.chkIsManualEntryRequire.UseVisualStyleBackColor = True
        '
        'chk_Open_Slip_Entry_Form_After_User_Login
        '
        Me.chk_Open_Slip_Entry_Form_After_User_Login.Location = New System.Drawing.Point(8, 232)
        Me.chk_Open_Slip_Entry_Form_After_User_Login.Name = "chk_Open_Slip_Entry_Form_After_User_Login"
        Me.chk_Open_Slip_Entry_Form_After_User_Login.Size = New System.Drawing.Size(310, 24)
        Me.chk_Open_Slip_Entry_Form_After_User_Login.TabIndex = 8
        Me.chk_Open_Slip_Entry_Form_After_User_Login.Text = "Open Slip Entry Form After User Login "
        Me.chk_Open_Slip_Entry_Form_After_User_Login.UseVisualStyleBackColor = True
        '
        'chkConnect_Comport_Automatic_With_Form_Opening
        '
        Me.chkConnect_Comport_Automatic_With_Form_Opening.Location = New System.Drawing.Point(8, 260)
        Me.chkConnect_Comport_Automatic_With_Form_Opening.Name = "chkConnect_Comport_Automatic_With_Form_Opening"
        Me.chkConnect_Comport_Automatic_With_Form_Opening.Size = New System.Drawing.Size(310, 36)
        Me.chkConnect_Comport_Automatic_With_Form_Opening.TabIndex = 9
        Me.chkConnect_Comport_Automatic_With_Form_Opening.Text = "Connect Comport Automatic When Slip Entry Form Open."
        Me.chkConnect_Comport_Automatic_With_Form_Opening.UseVisualStyleBackColor = True
        '
        'ChkDisplay_Stable_Reading
        '
        Me.ChkDisplay_Stable_Reading.Location = New System.Drawing.Point(8, 300)
        Me.ChkDisplay_Stable_Reading.Name = "ChkDisplay_Stable_Reading"
        Me.ChkDisplay_Stable_Reading.Size = New System.Drawing.Size(216, 24)
        Me.ChkDisplay_Stable_Reading.TabIndex = 10
        Me.ChkDisplay_Stable_Reading.Text = "Display Stable Reading (Cycle) :"
        Me.ChkDisplay_Stable_Reading.UseVisualStyleBackColor = True
        '
        'txtDisplay_Stable_Reading_Cycle
        '
        Me.txtDisplay_Stable_Reading_Cycle.Location = New System.Drawing.Point(228, 300)
        Me.txtDisplay_Stable_Reading_Cycle.Name = "txtDisplay_Stable_Reading_Cycle"
        Me.txtDisplay_Stable_Reading_Cycle.Size = New System.Drawing.Size(90, 22)
        Me.txtDisplay_Stable_Reading_Cycle.TabIndex = 11
        '
        'chkMulti_Weigh_Feature_Require
        '
        Me.chkMulti_Weigh_Feature_Require.Location = New System.Drawing.Point(8, 328)
        Me.chkMulti_Weigh_Feature_Require.Name = "chkMulti_Weigh_Feature_Require"
        Me.chkMulti_Weigh_Feature_Require.Size = New System.Drawing.Size(310, 24)
        Me.chkMulti_Weigh_Feature_Require.TabIndex = 12
        Me.chkMulti_Weigh_Feature_Require.Text = "Batch Weigh Feature Require"
        Me.chkMulti_Weigh_Feature_Require.UseVisualStyleBackColor = True
        '
        'ChkGrossWeightIsVisibleInSlipRegisterReports
        '
        Me.ChkGrossWeightIsVisibleInSlipRegisterReports.Location = New System.Drawing.Point(8, 356)
        Me.ChkGrossWeightIsVisibleInSlipRegisterReports.Name = "ChkGrossWeightIsVisibleInSlipRegisterReports"
        Me.ChkGrossWeightIsVisibleInSlipRegisterReports.Size = New System.Drawing.Size(310, 36)
        Me.ChkGrossWeightIsVisibleInSlipRegisterReports.TabIndex = 13
        Me.ChkGrossWeightIsVisibleInSlipRegisterReports.Text = "Gross Weight Is Visible in Slip Register Report"
        Me.ChkGrossWeightIsVisibleInSlipRegisterReports.UseVisualStyleBackColor = True
        '
        'chkActive_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time
        '
        Me.chkActive_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time.Location = New System.Drawing.Point(8, 396)
        Me.chkActive_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time.Name = "chkActive_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time"
        Me.chkActive_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time.Size = New System.Drawing.Size(310, 36)
        Me.chkActive_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time.TabIndex = 14
        Me.chkActive_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time.Text = "Active Gross Equal Tare Weight Not Allow Save In First Time"
        Me.chkActive_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time.UseVisualStyleBackColor = True
        '
        'chkActive_Set_Minimun_Time_Between_2_Trip
        '
        Me.chkActive_Set_Minimun_Time_Between_2_Trip.Location = New System.Drawing.Point(8, 436)
        Me.chkActive_Set_Minimun_Time_Between_2_Trip.Name = "chkActive_Set_Minimun_Time_Between_2_Trip"
        Me.chkActive_Set_Minimun_Time_Between_2_Trip.Size = New System.Drawing.Size(216, 36)
        Me.chkActive_Set_Minimun_Time_Between_2_Trip.TabIndex = 15
        Me.chkActive_Set_Minimun_Time_Between_2_Trip.Text = "Active Set Minimum Time Between 2 Trip (Minute) :"
        Me.chkActive_Set_Minimun_Time_Between_2_Trip.UseVisualStyleBackColor = True
        '
        'txtMinimum_Time
        '
        Me.txtMinimum_Time.Location = New System.Drawing.Point(228, 436)
        Me.txtMinimum_Time.Name = "txtMinimum_Time"
        Me.txtMinimum_Time.Size = New System.Drawing.Size(90, 22)
        Me.txtMinimum_Time.TabIndex = 16
        '
        'chkActive_Ristrict_Vehicle_More_Then_RTO_Weight
        '
        Me.chkActive_Ristrict_Vehicle_More_Then_RTO_Weight.Location = New System.Drawing.Point(8, 476)
        Me.chkActive_Ristrict_Vehicle_More_Then_RTO_Weight.Name = "chkActive_Ristrict_Vehicle_More_Then_RTO_Weight"
        Me.chkActive_Ristrict_Vehicle_More_Then_RTO_Weight.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Ristrict_Vehicle_More_Then_RTO_Weight.TabIndex = 17
        Me.chkActive_Ristrict_Vehicle_More_Then_RTO_Weight.Text = "Active Ristrict Vehicle More Then RTO Weight"
        Me.chkActive_Ristrict_Vehicle_More_Then_RTO_Weight.UseVisualStyleBackColor = True
        '
        'chkActive_Allow_New_Ticket_Current_Time
        '
        Me.chkActive_Allow_New_Ticket_Current_Time.Location = New System.Drawing.Point(8, 504)
        Me.chkActive_Allow_New_Ticket_Current_Time.Name = "chkActive_Allow_New_Ticket_Current_Time"
        Me.chkActive_Allow_New_Ticket_Current_Time.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Allow_New_Ticket_Current_Time.TabIndex = 18
        Me.chkActive_Allow_New_Ticket_Current_Time.Text = "Active Allow New Ticket Current Time"
        Me.chkActive_Allow_New_Ticket_Current_Time.UseVisualStyleBackColor = True
        '
        'chkActive_Allow_Only_Vehicle_Number_Format_XX00XX000
        '
        Me.chkActive_Allow_Only_Vehicle_Number_Format_XX00XX000.Location = New System.Drawing.Point(326, 8)
        Me.chkActive_Allow_Only_Vehicle_Number_Format_XX00XX000.Name = "chkActive_Allow_Only_Vehicle_Number_Format_XX00XX000"
        Me.chkActive_Allow_Only_Vehicle_Number_Format_XX00XX000.Size = New System.Drawing.Size(310, 36)
        Me.chkActive_Allow_Only_Vehicle_Number_Format_XX00XX000.TabIndex = 19
        Me.chkActive_Allow_Only_Vehicle_Number_Format_XX00XX000.Text = "Active Allow Only Vehicle Number Format XX00XX000"
        Me.chkActive_Allow_Only_Vehicle_Number_Format_XX00XX000.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Controls.Add(Me.chk_Last_slip_No_Hide)
        Me.TabPage4.Controls.Add(Me.chk_Slip_No_Hide)
        Me.TabPage4.Controls.Add(Me.chk_Slip_No_Disable)
        Me.TabPage4.Controls.Add(Me.chk_Disable_Payment_Mode)
        Me.TabPage4.Controls.Add(Me.chk_Set_Arial_Font_on_Display)
        Me.TabPage4.Controls.Add(Me.chk_Set_Display_Color_On_SlipEntry)
        Me.TabPage4.Controls.Add(Me.cmbBg_Color)
        Me.TabPage4.Controls.Add(Me.chk_Disable_Net_Weight_Negative_Indication)
        Me.TabPage4.Controls.Add(Me.chk_Gross_Tare_Disable)
        Me.TabPage4.Controls.Add(Me.chk_All_Field_Disable_In_second_Entry)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(964, 542)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Text = "Page 2"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkDisable_Right_For_All_User)
        Me.GroupBox2.Controls.Add(Me.chk_Disable_Slip_edit_Right)
        Me.GroupBox2.Controls.Add(Me.chk_Disable_Slip_Delete_Right)
        Me.GroupBox2.Controls.Add(Me.chk_Disable_Slip_RePrint)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(310, 138)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.Text = "User Rights"
        '
        'chkDisable_Right_For_All_User
        '
        Me.chkDisable_Right_For_All_User.Location = New System.Drawing.Point(8, 20)
        Me.chkDisable_Right_For_All_User.Name = "chkDisable_Right_For_All_User"
        Me.chkDisable_Right_For_All_User.Size = New System.Drawing.Size(294, 24)
        Me.chkDisable_Right_For_All_User.TabIndex = 0
        Me.chkDisable_Right_For_All_User.Text = "Disable Right For All User"
        Me.chkDisable_Right_For_All_User.UseVisualStyleBackColor = True
        '
        'chk_Disable_Slip_edit_Right
        '
        Me.chk_Disable_Slip_edit_Right.Location = New System.Drawing.Point(8, 48)
        Me.chk_Disable_Slip_edit_Right.Name = "chk_Disable_Slip_edit_Right"
        Me.chk_Disable_Slip_edit_Right.Size = New System.Drawing.Size(294, 24)
        Me.chk_Disable_Slip_edit_Right.TabIndex = 1
        Me.chk_Disable_Slip_edit_Right.Text = "Disable Slip Edit Rights"
        Me.chk_Disable_Slip_edit_Right.UseVisualStyleBackColor = True
        '
        'chk_Disable_Slip_Delete_Right
        '
        Me.chk_Disable_Slip_Delete_Right.Location = New System.Drawing.Point(8, 76)
        Me.chk_Disable_Slip_Delete_Right.Name = "chk_Disable_Slip_Delete_Right"
        Me.chk_Disable_Slip_Delete_Right.Size = New System.Drawing.Size(294, 24)
        Me.chk_Disable_Slip_Delete_Right.TabIndex = 2
        Me.chk_Disable_Slip_Delete_Right.Text = "Disable Slip Delete Rights"
        Me.chk_Disable_Slip_Delete_Right.UseVisualStyleBackColor = True
        '
        'chk_Disable_Slip_RePrint
        '
        Me.chk_Disable_Slip_RePrint.Location = New System.Drawing.Point(8, 104)
        Me.chk_Disable_Slip_RePrint.Name = "chk_Disable_Slip_RePrint"
        Me.chk_Disable_Slip_RePrint.Size = New System.Drawing.Size(294, 24)
        Me.chk_Disable_Slip_RePrint.TabIndex = 3
        Me.chk_Disable_Slip_RePrint.Text = "Disable Slip RePrint"
        Me.chk_Disable_Slip_RePrint.UseVisualStyleBackColor = True
        '
        'chk_Last_slip_No_Hide
        '
        Me.chk_Last_slip_No_Hide.Location = New System.Drawing.Point(8, 150)
        Me.chk_Last_slip_No_Hide.Name = "chk_Last_slip_No_Hide"
        Me.chk_Last_slip_No_Hide.Size = New System.Drawing.Size(310, 24)
        Me.chk_Last_slip_No_Hide.TabIndex = 1
        Me.chk_Last_slip_No_Hide.Text = "Hide : Last Slip No."
        Me.chk_Last_slip_No_Hide.UseVisualStyleBackColor = True
        '
        'chk_Slip_No_Hide
        '
        Me.chk_Slip_No_Hide.Location = New System.Drawing.Point(8, 178)
        Me.chk_Slip_No_Hide.Name = "chk_Slip_No_Hide"
        Me.chk_Slip_No_Hide.Size = New System.Drawing.Size(310, 24)
        Me.chk_Slip_No_Hide.TabIndex = 2
        Me.chk_Slip_No_Hide.Text = "Hide : Slip No."
        Me.chk_Slip_No_Hide.UseVisualStyleBackColor = True
        '
        'chk_Slip_No_Disable
        '
        Me.chk_Slip_No_Disable.Location = New System.Drawing.Point(8, 206)
        Me.chk_Slip_No_Disable.Name = "chk_Slip_No_Disable"
        Me.chk_Slip_No_Disable.Size = New System.Drawing.Size(310, 24)
        Me.chk_Slip_No_Disable.TabIndex = 3
        Me.chk_Slip_No_Disable.Text = "Disable Slip No."
        Me.chk_Slip_No_Disable.UseVisualStyleBackColor = True
        '
        'chk_Disable_Payment_Mode
        '
        Me.chk_Disable_Payment_Mode.Location = New System.Drawing.Point(8, 234)
        Me.chk_Disable_Payment_Mode.Name = "chk_Disable_Payment_Mode"
        Me.chk_Disable_Payment_Mode.Size = New System.Drawing.Size(310, 24)
        Me.chk_Disable_Payment_Mode.TabIndex = 4
        Me.chk_Disable_Payment_Mode.Text = "Disable Payment Mode"
        Me.chk_Disable_Payment_Mode.UseVisualStyleBackColor = True
        '
        'chk_Set_Arial_Font_on_Display
        '
        Me.chk_Set_Arial_Font_on_Display.Location = New System.Drawing.Point(8, 262)
        Me.chk_Set_Arial_Font_on_Display.Name = "chk_Set_Arial_Font_on_Display"
        Me.chk_Set_Arial_Font_on_Display.Size = New System.Drawing.Size(310, 24)
        Me.chk_Set_Arial_Font_on_Display.TabIndex = 5
        Me.chk_Set_Arial_Font_on_Display.Text = "Set Arial Font on Display"
        Me.chk_Set_Arial_Font_on_Display.UseVisualStyleBackColor = True
        '
        'chk_Set_Display_Color_On_SlipEntry
        '
        Me.chk_Set_Display_Color_On_SlipEntry.Location = New System.Drawing.Point(8, 290)
        Me.chk_Set_Display_Color_On_SlipEntry.Name = "chk_Set_Display_Color_On_SlipEntry"
        Me.chk_Set_Display_Color_On_SlipEntry.Size = New System.Drawing.Size(216, 24)
        Me.chk_Set_Display_Color_On_SlipEntry.TabIndex = 6
        Me.chk_Set_Display_Color_On_SlipEntry.Text = "Set Display Color On Slip Entry"
        Me.chk_Set_Display_Color_On_SlipEntry.UseVisualStyleBackColor = True
        '
        'cmbBg_Color
        '
        Me.cmbBg_Color.Items.AddRange(New Object() {"None", "White", "Red", "Green", "Gray"})
        Me.cmbBg_Color.Location = New System.Drawing.Point(228, 290)
        Me.cmbBg_Color.Name = "cmbBg_Color"
        Me.cmbBg_Color.Size = New System.Drawing.Size(90, 22)
        Me.cmbBg_Color.TabIndex = 7
        '
        'chk_Disable_Net_Weight_Negative_Indication
        '
        Me.chk_Disable_Net_Weight_Negative_Indication.Location = New System.Drawing.Point(8, 318)
        Me.chk_Disable_Net_Weight_Negative_Indication.Name = "chk_Disable_Net_Weight_Negative_Indication"
        Me.chk_Disable_Net_Weight_Negative_Indication.Size = New System.Drawing.Size(310, 24)
        Me.chk_Disable_Net_Weight_Negative_Indication.TabIndex = 8
        Me.chk_Disable_Net_Weight_Negative_Indication.Text = "Disable Negative Net Weight Indication"
        Me.chk_Disable_Net_Weight_Negative_Indication.UseVisualStyleBackColor = True
        '
        'chk_Gross_Tare_Disable
        '
        Me.chk_Gross_Tare_Disable.Location = New System.Drawing.Point(8, 346)
        Me.chk_Gross_Tare_Disable.Name = "chk_Gross_Tare_Disable"
        Me.chk_Gross_Tare_Disable.Size = New System.Drawing.Size(310, 24)
        Me.chk_Gross_Tare_Disable.TabIndex = 9
        Me.chk_Gross_Tare_Disable.Text = "Disable Gross And Tare Weight Option"
        Me.chk_Gross_Tare_Disable.UseVisualStyleBackColor = True
        '
        'chk_All_Field_Disable_In_second_Entry
        '
        Me.chk_All_Field_Disable_In_second_Entry.Location = New System.Drawing.Point(8, 374)
        Me.chk_All_Field_Disable_In_second_Entry.Name = "chk_All_Field_Disable_In_second_Entry"
        Me.chk_All_Field_Disable_In_second_Entry.Size = New System.Drawing.Size(310, 24)
        Me.chk_All_Field_Disable_In_second_Entry.TabIndex = 10
        Me.chk_All_Field_Disable_In_second_Entry.Text = "Disable All Field In Second Entry"
        Me.chk_All_Field_Disable_In_second_Entry.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.chkActive_Focus_Require_On_Gross_Tare_Option)
        Me.TabPage6.Controls.Add(Me.chkActive_Reset_Vehicle_Tare_Weight_Every_24_Hours)
        Me.TabPage6.Controls.Add(Me.txtReset_Vehicle_Tare_Weight_Every_24_Hours)
        Me.TabPage6.Controls.Add(Me.chkActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master)
        Me.TabPage6.Controls.Add(Me.chk_Select_Tare_Date_Automatic_From_Vehicle_Master)
        Me.TabPage6.Controls.Add(Me.chkActive_Help_Code_Facility)
        Me.TabPage6.Controls.Add(Me.chkActive_Update_Tare_Weight_in_Vehicle_Master)
        Me.TabPage6.Controls.Add(Me.chk_Active_Text_Field_Auto_Complete)
        Me.TabPage6.Controls.Add(Me.chkDisable_Print_Slip_Massage)
        Me.TabPage6.Controls.Add(Me.chkDisable_Save_Slip_Massage)
        Me.TabPage6.Controls.Add(Me.chkDisable_Port_Open_Massage)
        Me.TabPage6.Controls.Add(Me.chkIs_Ticket_Complete)
        Me.TabPage6.Controls.Add(Me.chk_Disable_Password_Protection)
        Me.TabPage6.Controls.Add(Me.chk_Select_Tare_Weight_From_Product_Master)
        Me.TabPage6.Controls.Add(Me.chkActive_Manual_Entry_Indication_In_Reports)
        Me.TabPage6.Controls.Add(Me.chk_Active_Disable_Geoss_Tare_Selection_Option)
        Me.TabPage6.Controls.Add(Me.chkDirectNettWeightVisibleInSlipEntry)
        Me.TabPage6.Controls.Add(Me.chk_Select_Tare_Weight_Automatic)
        Me.TabPage6.Controls.Add(Me.chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time)
        Me.TabPage6.Controls.Add(Me.chk_Default_Gross_Weight_Select_Firat_Time)
        Me.TabPage6.Controls.Add(Me.chk_Use_Single_Entry)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(964, 542)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.Text = "Page 3"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'chkActive_Focus_Require_On_Gross_Tare_Option
        '
        Me.chkActive_Focus_Require_On_Gross_Tare_Option.Location = New System.Drawing.Point(8, 8)
        Me.chkActive_Focus_Require_On_Gross_Tare_Option.Name = "chkActive_Focus_Require_On_Gross_Tare_Option"
        Me.chkActive_Focus_Require_On_Gross_Tare_Option.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Focus_Require_On_Gross_Tare_Option.TabIndex = 0
        Me.chkActive_Focus_Require_On_Gross_Tare_Option.Text = "Active Focus Require On Gross Tare Option"
        Me.chkActive_Focus_Require_On_Gross_Tare_Option.UseVisualStyleBackColor = True
        '
        'chkActive_Reset_Vehicle_Tare_Weight_Every_24_Hours
        '
        Me.chkActive_Reset_Vehicle_Tare_Weight_Every_24_Hours.Location = New System.Drawing.Point(8, 36)
        Me.chkActive_Reset_Vehicle_Tare_Weight_Every_24_Hours.Name = "chkActive_Reset_Vehicle_Tare_Weight_Every_24_Hours"
        Me.chkActive_Reset_Vehicle_Tare_Weight_Every_24_Hours.Size = New System.Drawing.Size(216, 36)
        Me.chkActive_Reset_Vehicle_Tare_Weight_Every_24_Hours.TabIndex = 1
        Me.chkActive_Reset_Vehicle_Tare_Weight_Every_24_Hours.Text = "Active Reset Vehicle Tare Weight Every (Hours) :"
        Me.chkActive_Reset_Vehicle_Tare_Weight_Every_24_Hours.UseVisualStyleBackColor = True
        '
        'txtReset_Vehicle_Tare_Weight_Every_24_Hours
        '
        Me.txtReset_Vehicle_Tare_Weight_Every_24_Hours.Location = New System.Drawing.Point(228, 36)
        Me.txtReset_Vehicle_Tare_Weight_Every_24_Hours.Name = "txtReset_Vehicle_Tare_Weight_Every_24_Hours"
        Me.txtReset_Vehicle_Tare_Weight_Every_24_Hours.Size = New System.Drawing.Size(90, 22)
        Me.txtReset_Vehicle_Tare_Weight_Every_24_Hours.TabIndex = 2
        '
        'chkActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master
        '
        Me.chkActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master.Location = New System.Drawing.Point(8, 76)
        Me.chkActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master.Name = "chkActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master"
        Me.chkActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master.Size = New System.Drawing.Size(310, 36)
        Me.chkActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master.TabIndex = 3
        Me.chkActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master.Text = "Active Single Entry Button for Direct Capture Tare From Master"
        Me.chkActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master.UseVisualStyleBackColor = True
        '
        'chk_Select_Tare_Date_Automatic_From_Vehicle_Master
        '
        Me.chk_Select_Tare_Date_Automatic_From_Vehicle_Master.Location = New System.Drawing.Point(8, 116)
        Me.chk_Select_Tare_Date_Automatic_From_Vehicle_Master.Name = "chk_Select_Tare_Date_Automatic_From_Vehicle_Master"
        Me.chk_Select_Tare_Date_Automatic_From_Vehicle_Master.Size = New System.Drawing.Size(310, 36)
        Me.chk_Select_Tare_Date_Automatic_From_Vehicle_Master.TabIndex = 4
        Me.chk_Select_Tare_Date_Automatic_From_Vehicle_Master.Text = "Select Tare Date Automatic From Vehicle Master"
        Me.chk_Select_Tare_Date_Automatic_From_Vehicle_Master.UseVisualStyleBackColor = True
        '
        'chkActive_Help_Code_Facility
        '
        Me.chkActive_Help_Code_Facility.Location = New System.Drawing.Point(8, 156)
        Me.chkActive_Help_Code_Facility.Name = "chkActive_Help_Code_Facility"
        Me.chkActive_Help_Code_Facility.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Help_Code_Facility.TabIndex = 5
        Me.chkActive_Help_Code_Facility.Text = "Active Help Code Facility"
        Me.chkActive_Help_Code_Facility.UseVisualStyleBackColor = True
        '
        'chkActive_Update_Tare_Weight_in_Vehicle_Master
        '
        Me.chkActive_Update_Tare_Weight_in_Vehicle_Master.Location = New System.Drawing.Point(8, 184)
        Me.chkActive_Update_Tare_Weight_in_Vehicle_Master.Name = "chkActive_Update_Tare_Weight_in_Vehicle_Master"
        Me.chkActive_Update_Tare_Weight_in_Vehicle_Master.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Update_Tare_Weight_in_Vehicle_Master.TabIndex = 6
        Me.chkActive_Update_Tare_Weight_in_Vehicle_Master.Text = "Active Update Tare Weight in Vehicle Master"
        Me.chkActive_Update_Tare_Weight_in_Vehicle_Master.UseVisualStyleBackColor = True
        '
        'chk_Active_Text_Field_Auto_Complete
        '
        Me.chk_Active_Text_Field_Auto_Complete.Location = New System.Drawing.Point(8, 212)
        Me.chk_Active_Text_Field_Auto_Complete.Name = "chk_Active_Text_Field_Auto_Complete"
        Me.chk_Active_Text_Field_Auto_Complete.Size = New System.Drawing.Size(310, 24)
        Me.chk_Active_Text_Field_Auto_Complete.TabIndex = 7
        Me.chk_Active_Text_Field_Auto_Complete.Text = "Active Text Field Auto Complete"
        Me.chk_Active_Text_Field_Auto_Complete.UseVisualStyleBackColor = True
        '
        'chkDisable_Print_Slip_Massage
        '
        Me.chkDisable_Print_Slip_Massage.Location = New System.Drawing.Point(8, 240)
        Me.chkDisable_Print_Slip_Massage.Name = "chkDisable_Print_Slip_Massage"
        Me.chkDisable_Print_Slip_Massage.Size = New System.Drawing.Size(310, 24)
        Me.chkDisable_Print_Slip_Massage.TabIndex = 8
        Me.chkDisable_Print_Slip_Massage.Text = "Disable Print Slip Massage"
        Me.chkDisable_Print_Slip_Massage.UseVisualStyleBackColor = True
        '
        'chkDisable_Save_Slip_Massage
        '
        Me.chkDisable_Save_Slip_Massage.Location = New System.Drawing.Point(8, 268)
        Me.chkDisable_Save_Slip_Massage.Name = "chkDisable_Save_Slip_Massage"
        Me.chkDisable_Save_Slip_Massage.Size = New System.Drawing.Size(310, 24)
        Me.chkDisable_Save_Slip_Massage.TabIndex = 9
        Me.chkDisable_Save_Slip_Massage.Text = "Disable Save Slip Massage"
        Me.chkDisable_Save_Slip_Massage.UseVisualStyleBackColor = True
        '
        'chkDisable_Port_Open_Massage
        '
        Me.chkDisable_Port_Open_Massage.Location = New System.Drawing.Point(8, 296)
        Me.chkDisable_Port_Open_Massage.Name = "chkDisable_Port_Open_Massage"
        Me.chkDisable_Port_Open_Massage.Size = New System.Drawing.Size(310, 24)
        Me.chkDisable_Port_Open_Massage.TabIndex = 10
        Me.chkDisable_Port_Open_Massage.Text = "Disable Port Open Massage"
        Me.chkDisable_Port_Open_Massage.UseVisualStyleBackColor = True
        '
        'chkIs_Ticket_Complete
        '
        Me.chkIs_Ticket_Complete.Location = New System.Drawing.Point(8, 324)
        Me.chkIs_Ticket_Complete.Name = "chkIs_Ticket_Complete"
        Me.chkIs_Ticket_Complete.Size = New System.Drawing.Size(310, 24)
        Me.chkIs_Ticket_Complete.TabIndex = 11
        Me.chkIs_Ticket_Complete.Text = "Is Ticket Complete"
        Me.chkIs_Ticket_Complete.UseVisualStyleBackColor = True
        '
        'chk_Disable_Password_Protection
        '
        Me.chk_Disable_Password_Protection.Location = New System.Drawing.Point(8, 352)
        Me.chk_Disable_Password_Protection.Name = "chk_Disable_Password_Protection"
        Me.chk_Disable_Password_Protection.Size = New System.Drawing.Size(310, 24)
        Me.chk_Disable_Password_Protection.TabIndex = 12
        Me.chk_Disable_Password_Protection.Text = "Disable Password Protection"
        Me.chk_Disable_Password_Protection.UseVisualStyleBackColor = True
        '
        'chk_Select_Tare_Weight_From_Product_Master
        '
        Me.chk_Select_Tare_Weight_From_Product_Master.Location = New System.Drawing.Point(8, 380)
        Me.chk_Select_Tare_Weight_From_Product_Master.Name = "chk_Select_Tare_Weight_From_Product_Master"
        Me.chk_Select_Tare_Weight_From_Product_Master.Size = New System.Drawing.Size(310, 24)
        Me.chk_Select_Tare_Weight_From_Product_Master.TabIndex = 13
        Me.chk_Select_Tare_Weight_From_Product_Master.Text = "Select Tare Weight From Product Master"
        Me.chk_Select_Tare_Weight_From_Product_Master.UseVisualStyleBackColor = True
        '
        'chkActive_Manual_Entry_Indication_In_Reports
        '
        Me.chkActive_Manual_Entry_Indication_In_Reports.Location = New System.Drawing.Point(8, 408)
        Me.chkActive_Manual_Entry_Indication_In_Reports.Name = "chkActive_Manual_Entry_Indication_In_Reports"
        Me.chkActive_Manual_Entry_Indication_In_Reports.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Manual_Entry_Indication_In_Reports.TabIndex = 14
        Me.chkActive_Manual_Entry_Indication_In_Reports.Text = "Active Manual Entry Indication In Reports"
        Me.chkActive_Manual_Entry_Indication_In_Reports.UseVisualStyleBackColor = True
        '
        'chk_Active_Disable_Geoss_Tare_Selection_Option
        '
        Me.chk_Active_Disable_Geoss_Tare_Selection_Option.Location = New System.Drawing.Point(8, 436)
        Me.chk_Active_Disable_Geoss_Tare_Selection_Option.Name = "chk_Active_Disable_Geoss_Tare_Selection_Option"
        Me.chk_Active_Disable_Geoss_Tare_Selection_Option.Size = New System.Drawing.Size(310, 24)
        Me.chk_Active_Disable_Geoss_Tare_Selection_Option.TabIndex = 15
        Me.chk_Active_Disable_Geoss_Tare_Selection_Option.Text = "Active : Disable Gross/Tare Selection Option"
        Me.chk_Active_Disable_Geoss_Tare_Selection_Option.UseVisualStyleBackColor = True
        '
        'chkDirectNettWeightVisibleInSlipEntry
        '
        Me.chkDirectNettWeightVisibleInSlipEntry.Location = New System.Drawing.Point(8, 464)
        Me.chkDirectNettWeightVisibleInSlipEntry.Name = "chkDirectNettWeightVisibleInSlipEntry"
        Me.chkDirectNettWeightVisibleInSlipEntry.Size = New System.Drawing.Size(310, 36)
        Me.chkDirectNettWeightVisibleInSlipEntry.TabIndex = 16
        Me.chkDirectNettWeightVisibleInSlipEntry.Text = "Active Direct Net Weight Visible In Slip Entry"
        Me.chkDirectNettWeightVisibleInSlipEntry.UseVisualStyleBackColor = True
        '
        'chk_Select_Tare_Weight_Automatic
        '
        Me.chk_Select_Tare_Weight_Automatic.Location = New System.Drawing.Point(326, 8)
        Me.chk_Select_Tare_Weight_Automatic.Name = "chk_Select_Tare_Weight_Automatic"
        Me.chk_Select_Tare_Weight_Automatic.Size = New System.Drawing.Size(310, 36)
        Me.chk_Select_Tare_Weight_Automatic.TabIndex = 17
        Me.chk_Select_Tare_Weight_Automatic.Text = "Select Tare Weight Automatic From Vehicle Master"
        Me.chk_Select_Tare_Weight_Automatic.UseVisualStyleBackColor = True
        '
        'chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time
        '
        Me.chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time.Location = New System.Drawing.Point(326, 48)
        Me.chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time.Name = "chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time"
        Me.chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time.Size = New System.Drawing.Size(310, 36)
        Me.chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time.TabIndex = 18
        Me.chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time.Text = "Active : Auto Weight Capture in Ticket Saving Time"
        Me.chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time.UseVisualStyleBackColor = True
        '
        'chk_Default_Gross_Weight_Select_Firat_Time
        '
        Me.chk_Default_Gross_Weight_Select_Firat_Time.Location = New System.Drawing.Point(326, 88)
        Me.chk_Default_Gross_Weight_Select_Firat_Time.Name = "chk_Default_Gross_Weight_Select_Firat_Time"
        Me.chk_Default_Gross_Weight_Select_Firat_Time.Size = New System.Drawing.Size(310, 24)
        Me.chk_Default_Gross_Weight_Select_Firat_Time.TabIndex = 19
        Me.chk_Default_Gross_Weight_Select_Firat_Time.Text = "Active : Default Select Gross Weight"
        Me.chk_Default_Gross_Weight_Select_Firat_Time.UseVisualStyleBackColor = True
        '
        'chk_Use_Single_Entry
        '
        Me.chk_Use_Single_Entry.Location = New System.Drawing.Point(326, 116)
        Me.chk_Use_Single_Entry.Name = "chk_Use_Single_Entry"
        Me.chk_Use_Single_Entry.Size = New System.Drawing.Size(310, 24)
        Me.chk_Use_Single_Entry.TabIndex = 20
        Me.chk_Use_Single_Entry.Text = "Active : Single Entry System"
        Me.chk_Use_Single_Entry.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.chkCheckTareWeightDiffrent)
        Me.TabPage9.Controls.Add(Me.txtTareWeightDifrent)
        Me.TabPage9.Controls.Add(Me.chkActive_Bardan_Weight_Deduction_Facility)
        Me.TabPage9.Controls.Add(Me.chkActive_Bardan_Qty_Per_Bardan_Wt)
        Me.TabPage9.Controls.Add(Me.chkActive_Per_For_Bardan_Weight_Deduction_Facility)
        Me.TabPage9.Controls.Add(Me.chkActive_Carton_Weight_Deduction_Facility)
        Me.TabPage9.Controls.Add(Me.chkActive_Tea_Leaf_Deduction_Rain_Red_Long)
        Me.TabPage9.Controls.Add(Me.chkActive_LxBxH_SFT_Calculation)
        Me.TabPage9.Controls.Add(Me.chkActive_No_Of_Bag_And_Average_Weight_Facility)
        Me.TabPage9.Controls.Add(Me.chkActive_Add_Other_Charges_In_Amount)
        Me.TabPage9.Controls.Add(Me.chkActive_Price_And_Amount_Facility)
        Me.TabPage9.Controls.Add(Me.chkActive_Round_Deduction)
        Me.TabPage9.Controls.Add(Me.cmbRound_Deduction_Weight)
        Me.TabPage9.Controls.Add(Me.txtDed_Wt_Format)
        Me.TabPage9.Controls.Add(Me.txtDed_Default_Per)
        Me.TabPage9.Controls.Add(Me.chkActive_Auto_Delete_Ticket_on_First_Weight)
        Me.TabPage9.Controls.Add(Me.chkActive_Auto_Save_Current_Date_And_Time_In_Slip_Entry)
        Me.TabPage9.Controls.Add(Me.chkActive_Make_Net_Weight_Always_Positive)
        Me.TabPage9.Controls.Add(Me.chkActive_New_Weighment_Start_After_Weight_Zero)
        Me.TabPage9.Controls.Add(Me.chkActive_Check_Vehicle_Previous_Weighment_Completed)
        Me.TabPage9.Controls.Add(Me.chkActive_Delete_Weighment_Entry_Permanently)
        Me.TabPage9.Controls.Add(Me.chkActive_Time_Filter)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(964, 542)
        Me.TabPage9.TabIndex = 3
        Me.TabPage9.AutoScroll = True
        Me.TabPage9.Text = "Page 4"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'chkCheckTareWeightDiffrent
        '
        Me.chkCheckTareWeightDiffrent.Location = New System.Drawing.Point(8, 8)
        Me.chkCheckTareWeightDiffrent.Name = "chkCheckTareWeightDiffrent"
        Me.chkCheckTareWeightDiffrent.Size = New System.Drawing.Size(216, 36)
        Me.chkCheckTareWeightDiffrent.TabIndex = 0
        Me.chkCheckTareWeightDiffrent.Text = "Active Check Tare Weight Different Indication :"
        Me.chkCheckTareWeightDiffrent.UseVisualStyleBackColor = True
        '
        'txtTareWeightDifrent
        '
        Me.txtTareWeightDifrent.Location = New System.Drawing.Point(228, 8)
        Me.txtTareWeightDifrent.Name = "txtTareWeightDifrent"
        Me.txtTareWeightDifrent.Size = New System.Drawing.Size(90, 22)
        Me.txtTareWeightDifrent.TabIndex = 1
        '
        'chkActive_Bardan_Weight_Deduction_Facility
        '
        Me.chkActive_Bardan_Weight_Deduction_Facility.Location = New System.Drawing.Point(8, 48)
        Me.chkActive_Bardan_Weight_Deduction_Facility.Name = "chkActive_Bardan_Weight_Deduction_Facility"
        Me.chkActive_Bardan_Weight_Deduction_Facility.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Bardan_Weight_Deduction_Facility.TabIndex = 2
        Me.chkActive_Bardan_Weight_Deduction_Facility.Text = "Active Bardan Weight Deduction Facility"
        Me.chkActive_Bardan_Weight_Deduction_Facility.UseVisualStyleBackColor = True
        '
        'chkActive_Bardan_Qty_Per_Bardan_Wt
        '
        Me.chkActive_Bardan_Qty_Per_Bardan_Wt.Location = New System.Drawing.Point(8, 76)
        Me.chkActive_Bardan_Qty_Per_Bardan_Wt.Name = "chkActive_Bardan_Qty_Per_Bardan_Wt"
        Me.chkActive_Bardan_Qty_Per_Bardan_Wt.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Bardan_Qty_Per_Bardan_Wt.TabIndex = 3
        Me.chkActive_Bardan_Qty_Per_Bardan_Wt.Text = "Active Bardan Qty Per Bardan Wt"
        Me.chkActive_Bardan_Qty_Per_Bardan_Wt.UseVisualStyleBackColor = True
        '
        'chkActive_Per_For_Bardan_Weight_Deduction_Facility
        '
        Me.chkActive_Per_For_Bardan_Weight_Deduction_Facility.Location = New System.Drawing.Point(8, 104)
        Me.chkActive_Per_For_Bardan_Weight_Deduction_Facility.Name = "chkActive_Per_For_Bardan_Weight_Deduction_Facility"
        Me.chkActive_Per_For_Bardan_Weight_Deduction_Facility.Size = New System.Drawing.Size(310, 36)
        Me.chkActive_Per_For_Bardan_Weight_Deduction_Facility.TabIndex = 4
        Me.chkActive_Per_For_Bardan_Weight_Deduction_Facility.Text = "Active Per For Bardan Weight Deduction Facility"
        Me.chkActive_Per_For_Bardan_Weight_Deduction_Facility.UseVisualStyleBackColor = True
        '
        'chkActive_Carton_Weight_Deduction_Facility
        '
        Me.chkActive_Carton_Weight_Deduction_Facility.Location = New System.Drawing.Point(8, 144)
        Me.chkActive_Carton_Weight_Deduction_Facility.Name = "chkActive_Carton_Weight_Deduction_Facility"
        Me.chkActive_Carton_Weight_Deduction_Facility.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Carton_Weight_Deduction_Facility.TabIndex = 5
        Me.chkActive_Carton_Weight_Deduction_Facility.Text = "Active Carton Weight Deduction Facility"
        Me.chkActive_Carton_Weight_Deduction_Facility.UseVisualStyleBackColor = True
        '
        'chkActive_Tea_Leaf_Deduction_Rain_Red_Long
        '
        Me.chkActive_Tea_Leaf_Deduction_Rain_Red_Long.Location = New System.Drawing.Point(8, 172)
        Me.chkActive_Tea_Leaf_Deduction_Rain_Red_Long.Name = "chkActive_Tea_Leaf_Deduction_Rain_Red_Long"
        Me.chkActive_Tea_Leaf_Deduction_Rain_Red_Long.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Tea_Leaf_Deduction_Rain_Red_Long.TabIndex = 6
        Me.chkActive_Tea_Leaf_Deduction_Rain_Red_Long.Text = "Active Tea Leaf Deduction Rain Red Long"
        Me.chkActive_Tea_Leaf_Deduction_Rain_Red_Long.UseVisualStyleBackColor = True
        '
        'chkActive_LxBxH_SFT_Calculation
        '
        Me.chkActive_LxBxH_SFT_Calculation.Location = New System.Drawing.Point(8, 200)
        Me.chkActive_LxBxH_SFT_Calculation.Name = "chkActive_LxBxH_SFT_Calculation"
        Me.chkActive_LxBxH_SFT_Calculation.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_LxBxH_SFT_Calculation.TabIndex = 7
        Me.chkActive_LxBxH_SFT_Calculation.Text = "Active Lx Bx H SFT Calculation"
        Me.chkActive_LxBxH_SFT_Calculation.UseVisualStyleBackColor = True
        '
        'chkActive_No_Of_Bag_And_Average_Weight_Facility
        '
        Me.chkActive_No_Of_Bag_And_Average_Weight_Facility.Location = New System.Drawing.Point(8, 228)
        Me.chkActive_No_Of_Bag_And_Average_Weight_Facility.Name = "chkActive_No_Of_Bag_And_Average_Weight_Facility"
        Me.chkActive_No_Of_Bag_And_Average_Weight_Facility.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_No_Of_Bag_And_Average_Weight_Facility.TabIndex = 8
        Me.chkActive_No_Of_Bag_And_Average_Weight_Facility.Text = "Active No Of Bag And Average Weight Facility"
        Me.chkActive_No_Of_Bag_And_Average_Weight_Facility.UseVisualStyleBackColor = True
        '
        'chkActive_Add_Other_Charges_In_Amount
        '
        Me.chkActive_Add_Other_Charges_In_Amount.Location = New System.Drawing.Point(8, 256)
        Me.chkActive_Add_Other_Charges_In_Amount.Name = "chkActive_Add_Other_Charges_In_Amount"
        Me.chkActive_Add_Other_Charges_In_Amount.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Add_Other_Charges_In_Amount.TabIndex = 9
        Me.chkActive_Add_Other_Charges_In_Amount.Text = "Active Add Other Charges In Amount"
        Me.chkActive_Add_Other_Charges_In_Amount.UseVisualStyleBackColor = True
        '
        'chkActive_Price_And_Amount_Facility
        '
        Me.chkActive_Price_And_Amount_Facility.Location = New System.Drawing.Point(8, 284)
        Me.chkActive_Price_And_Amount_Facility.Name = "chkActive_Price_And_Amount_Facility"
        Me.chkActive_Price_And_Amount_Facility.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Price_And_Amount_Facility.TabIndex = 10
        Me.chkActive_Price_And_Amount_Facility.Text = "Active Price And Amount Facility"
        Me.chkActive_Price_And_Amount_Facility.UseVisualStyleBackColor = True
        '
        'chkActive_Round_Deduction
        '
        Me.chkActive_Round_Deduction.Location = New System.Drawing.Point(8, 312)
        Me.chkActive_Round_Deduction.Name = "chkActive_Round_Deduction"
        Me.chkActive_Round_Deduction.Size = New System.Drawing.Size(216, 24)
        Me.chkActive_Round_Deduction.TabIndex = 11
        Me.chkActive_Round_Deduction.Text = "Active Round Deduction Weight :"
        Me.chkActive_Round_Deduction.UseVisualStyleBackColor = True
        '
        'cmbRound_Deduction_Weight
        '
        Me.cmbRound_Deduction_Weight.Items.AddRange(New Object() {"0", "1", "2", "5", "10"})
        Me.cmbRound_Deduction_Weight.Location = New System.Drawing.Point(228, 312)
        Me.cmbRound_Deduction_Weight.Name = "cmbRound_Deduction_Weight"
        Me.cmbRound_Deduction_Weight.Size = New System.Drawing.Size(90, 22)
        Me.cmbRound_Deduction_Weight.TabIndex = 12
        '
        'txtDed_Wt_Format
        '
        Me.txtDed_Wt_Format.Location = New System.Drawing.Point(8, 340)
        Me.txtDed_Wt_Format.Name = "txtDed_Wt_Format"
        Me.txtDed_Wt_Format.Size = New System.Drawing.Size(310, 22)
        Me.txtDed_Wt_Format.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.txtDed_Wt_Format, "Deduction Weight Format :")
        '
        'txtDed_Default_Per
        '
        Me.txtDed_Default_Per.Location = New System.Drawing.Point(8, 368)
        Me.txtDed_Default_Per.Name = "txtDed_Default_Per"
        Me.txtDed_Default_Per.Size = New System.Drawing.Size(310, 22)
        Me.txtDed_Default_Per.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.txtDed_Default_Per, "Default Deduction (%) :")
        '
        'chkActive_Auto_Delete_Ticket_on_First_Weight
        '
        Me.chkActive_Auto_Delete_Ticket_on_First_Weight.Location = New System.Drawing.Point(8, 396)
        Me.chkActive_Auto_Delete_Ticket_on_First_Weight.Name = "chkActive_Auto_Delete_Ticket_on_First_Weight"
        Me.chkActive_Auto_Delete_Ticket_on_First_Weight.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Auto_Delete_Ticket_on_First_Weight.TabIndex = 15
        Me.chkActive_Auto_Delete_Ticket_on_First_Weight.Text = "Active Auto Delete Ticket on First Weight"
        Me.chkActive_Auto_Delete_Ticket_on_First_Weight.UseVisualStyleBackColor = True
        '
        'chkActive_Auto_Save_Current_Date_And_Time_In_Slip_Entry
        '
        Me.chkActive_Auto_Save_Current_Date_And_Time_In_Slip_Entry.Location = New System.Drawing.Point(8, 424)
        Me.chkActive_Auto_Save_Current_Date_And_Time_In_Slip_Entry.Name = "chkActive_Auto_Save_Current_Date_And_Time_In_Slip_Entry"
        Me.chkActive_Auto_Save_Current_Date_And_Time_In_Slip_Entry.Size = New System.Drawing.Size(310, 36)
        Me.chkActive_Auto_Save_Current_Date_And_Time_In_Slip_Entry.TabIndex = 16
        Me.chkActive_Auto_Save_Current_Date_And_Time_In_Slip_Entry.Text = "Active Auto Save Current Date And Time In Slip Entry"
        Me.chkActive_Auto_Save_Current_Date_And_Time_In_Slip_Entry.UseVisualStyleBackColor = True
        '
        'chkActive_Make_Net_Weight_Always_Positive
        '
        Me.chkActive_Make_Net_Weight_Always_Positive.Location = New System.Drawing.Point(8, 464)
        Me.chkActive_Make_Net_Weight_Always_Positive.Name = "chkActive_Make_Net_Weight_Always_Positive"
        Me.chkActive_Make_Net_Weight_Always_Positive.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Make_Net_Weight_Always_Positive.TabIndex = 17
        Me.chkActive_Make_Net_Weight_Always_Positive.Text = "Active Make Net Weight Always Positive"
        Me.chkActive_Make_Net_Weight_Always_Positive.UseVisualStyleBackColor = True
        '
        'chkActive_New_Weighment_Start_After_Weight_Zero
        '
        Me.chkActive_New_Weighment_Start_After_Weight_Zero.Location = New System.Drawing.Point(8, 492)
        Me.chkActive_New_Weighment_Start_After_Weight_Zero.Name = "chkActive_New_Weighment_Start_After_Weight_Zero"
        Me.chkActive_New_Weighment_Start_After_Weight_Zero.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_New_Weighment_Start_After_Weight_Zero.TabIndex = 18
        Me.chkActive_New_Weighment_Start_After_Weight_Zero.Text = "Active New Weighment Start After Weight Zero"
        Me.chkActive_New_Weighment_Start_After_Weight_Zero.UseVisualStyleBackColor = True
        '
        'chkActive_Check_Vehicle_Previous_Weighment_Completed
        '
        Me.chkActive_Check_Vehicle_Previous_Weighment_Completed.Location = New System.Drawing.Point(326, 8)
        Me.chkActive_Check_Vehicle_Previous_Weighment_Completed.Name = "chkActive_Check_Vehicle_Previous_Weighment_Completed"
        Me.chkActive_Check_Vehicle_Previous_Weighment_Completed.Size = New System.Drawing.Size(310, 36)
        Me.chkActive_Check_Vehicle_Previous_Weighment_Completed.TabIndex = 19
        Me.chkActive_Check_Vehicle_Previous_Weighment_Completed.Text = "Active Check Vehicle Previous Weighment Completed"
        Me.chkActive_Check_Vehicle_Previous_Weighment_Completed.UseVisualStyleBackColor = True
        '
        'chkActive_Delete_Weighment_Entry_Permanently
        '
        Me.chkActive_Delete_Weighment_Entry_Permanently.Location = New System.Drawing.Point(326, 48)
        Me.chkActive_Delete_Weighment_Entry_Permanently.Name = "chkActive_Delete_Weighment_Entry_Permanently"
        Me.chkActive_Delete_Weighment_Entry_Permanently.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Delete_Weighment_Entry_Permanently.TabIndex = 20
        Me.chkActive_Delete_Weighment_Entry_Permanently.Text = "Active Delete Weighment Entry Permanently"
        Me.chkActive_Delete_Weighment_Entry_Permanently.UseVisualStyleBackColor = True
        '
        'chkActive_Time_Filter
        '
        Me.chkActive_Time_Filter.Location = New System.Drawing.Point(326, 76)
        Me.chkActive_Time_Filter.Name = "chkActive_Time_Filter"
        Me.chkActive_Time_Filter.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Time_Filter.TabIndex = 21
        Me.chkActive_Time_Filter.Text = "Active Time Filter"
        Me.chkActive_Time_Filter.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.grpWeighbridge_Capacity)
        Me.TabPage7.Controls.Add(Me.GroupBox15)
        Me.TabPage7.Controls.Add(Me.GroupBox1)
        Me.TabPage7.Controls.Add(Me.chkActive_Supp_Wt_Deduction_Facility)
        Me.TabPage7.Controls.Add(Me.lblSupplier_Weight_Deduction_From)
        Me.TabPage7.Controls.Add(Me.cmbSupp_Wt_Deduction_From)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(964, 542)
        Me.TabPage7.TabIndex = 4
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.Text = "Page 5"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'grpWeighbridge_Capacity
        '
        Me.grpWeighbridge_Capacity.Controls.Add(Me.chkActive_Weighbridge_Capacity)
        Me.grpWeighbridge_Capacity.Controls.Add(Me.txtWB_Max_Capacity)
        Me.grpWeighbridge_Capacity.Location = New System.Drawing.Point(8, 8)
        Me.grpWeighbridge_Capacity.Name = "grpWeighbridge_Capacity"
        Me.grpWeighbridge_Capacity.Size = New System.Drawing.Size(310, 54)
        Me.grpWeighbridge_Capacity.TabIndex = 0
        Me.grpWeighbridge_Capacity.Text = "Weighbridge Capacity"
        '
        'chkActive_Weighbridge_Capacity
        '
        Me.chkActive_Weighbridge_Capacity.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Weighbridge_Capacity.Name = "chkActive_Weighbridge_Capacity"
        Me.chkActive_Weighbridge_Capacity.Size = New System.Drawing.Size(200, 24)
        Me.chkActive_Weighbridge_Capacity.TabIndex = 0
        Me.chkActive_Weighbridge_Capacity.Text = "Active Weighbridge Max Capacity :"
        Me.chkActive_Weighbridge_Capacity.UseVisualStyleBackColor = True
        '
        'txtWB_Max_Capacity
        '
        Me.txtWB_Max_Capacity.Location = New System.Drawing.Point(212, 20)
        Me.txtWB_Max_Capacity.Name = "txtWB_Max_Capacity"
        Me.txtWB_Max_Capacity.Size = New System.Drawing.Size(90, 22)
        Me.txtWB_Max_Capacity.TabIndex = 1
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.chkActive_ANPR_Read_Vehicle_No_From_File)
        Me.GroupBox15.Controls.Add(Me.Label36)
        Me.GroupBox15.Controls.Add(Me.txtANPR_Read_Vehicle_No_File_Path)
        Me.GroupBox15.Controls.Add(Me.btnBrowse_ANPR_Read_Vehicle_No)
        Me.GroupBox15.Location = New System.Drawing.Point(8, 66)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(310, 142)
        Me.GroupBox15.TabIndex = 1
        Me.GroupBox15.Text = "ANPR"
        '
        'chkActive_ANPR_Read_Vehicle_No_From_File
        '
        Me.chkActive_ANPR_Read_Vehicle_No_From_File.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_ANPR_Read_Vehicle_No_From_File.Name = "chkActive_ANPR_Read_Vehicle_No_From_File"
        Me.chkActive_ANPR_Read_Vehicle_No_From_File.Size = New System.Drawing.Size(294, 24)
        Me.chkActive_ANPR_Read_Vehicle_No_From_File.TabIndex = 0
        Me.chkActive_ANPR_Read_Vehicle_No_From_File.Text = "Active ANPR Read Vehicle No From File"
        Me.chkActive_ANPR_Read_Vehicle_No_From_File.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(8, 48)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(294, 24)
        Me.Label36.TabIndex = 1
        Me.Label36.Text = "ANPR File Path :"
        '
        'txtANPR_Read_Vehicle_No_File_Path
        '
        Me.txtANPR_Read_Vehicle_No_File_Path.Location = New System.Drawing.Point(8, 76)
        Me.txtANPR_Read_Vehicle_No_File_Path.Name = "txtANPR_Read_Vehicle_No_File_Path"
        Me.txtANPR_Read_Vehicle_No_File_Path.Size = New System.Drawing.Size(294, 22)
        Me.txtANPR_Read_Vehicle_No_File_Path.TabIndex = 2
        '
        'btnBrowse_ANPR_Read_Vehicle_No
        '
        Me.btnBrowse_ANPR_Read_Vehicle_No.Location = New System.Drawing.Point(8, 104)
        Me.btnBrowse_ANPR_Read_Vehicle_No.Name = "btnBrowse_ANPR_Read_Vehicle_No"
        Me.btnBrowse_ANPR_Read_Vehicle_No.Size = New System.Drawing.Size(200, 28)
        Me.btnBrowse_ANPR_Read_Vehicle_No.TabIndex = 3
        Me.btnBrowse_ANPR_Read_Vehicle_No.Text = "Browse"
        Me.btnBrowse_ANPR_Read_Vehicle_No.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.lblGross_Label)
        Me.GroupBox1.Controls.Add(Me.txt_Gross_Label)
        Me.GroupBox1.Controls.Add(Me.lbl_Tare_Label)
        Me.GroupBox1.Controls.Add(Me.txt_Tare_Label)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 212)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(310, 110)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.Text = "Gross / Tare Label"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(294, 24)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Change Gross And Tare Caption"
        '
        'lblGross_Label
        '
        Me.lblGross_Label.Location = New System.Drawing.Point(8, 48)
        Me.lblGross_Label.Name = "lblGross_Label"
        Me.lblGross_Label.Size = New System.Drawing.Size(143, 24)
        Me.lblGross_Label.TabIndex = 1
        Me.lblGross_Label.Text = "Gross Label :"
        '
        'txt_Gross_Label
        '
        Me.txt_Gross_Label.Location = New System.Drawing.Point(155, 48)
        Me.txt_Gross_Label.Name = "txt_Gross_Label"
        Me.txt_Gross_Label.Size = New System.Drawing.Size(147, 22)
        Me.txt_Gross_Label.TabIndex = 2
        '
        'lbl_Tare_Label
        '
        Me.lbl_Tare_Label.Location = New System.Drawing.Point(8, 76)
        Me.lbl_Tare_Label.Name = "lbl_Tare_Label"
        Me.lbl_Tare_Label.Size = New System.Drawing.Size(143, 24)
        Me.lbl_Tare_Label.TabIndex = 3
        Me.lbl_Tare_Label.Text = "Tare Label :"
        '
        'txt_Tare_Label
        '
        Me.txt_Tare_Label.Location = New System.Drawing.Point(155, 76)
        Me.txt_Tare_Label.Name = "txt_Tare_Label"
        Me.txt_Tare_Label.Size = New System.Drawing.Size(147, 22)
        Me.txt_Tare_Label.TabIndex = 4
        '
        'chkActive_Supp_Wt_Deduction_Facility
        '
        Me.chkActive_Supp_Wt_Deduction_Facility.Location = New System.Drawing.Point(8, 326)
        Me.chkActive_Supp_Wt_Deduction_Facility.Name = "chkActive_Supp_Wt_Deduction_Facility"
        Me.chkActive_Supp_Wt_Deduction_Facility.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Supp_Wt_Deduction_Facility.TabIndex = 3
        Me.chkActive_Supp_Wt_Deduction_Facility.Text = "Active Supp Wt Deduction Facility"
        Me.chkActive_Supp_Wt_Deduction_Facility.UseVisualStyleBackColor = True
        '
        'lblSupplier_Weight_Deduction_From
        '
        Me.lblSupplier_Weight_Deduction_From.Location = New System.Drawing.Point(8, 354)
        Me.lblSupplier_Weight_Deduction_From.Name = "lblSupplier_Weight_Deduction_From"
        Me.lblSupplier_Weight_Deduction_From.Size = New System.Drawing.Size(156, 24)
        Me.lblSupplier_Weight_Deduction_From.TabIndex = 4
        Me.lblSupplier_Weight_Deduction_From.Text = "Supplier Weight Deduction From :"
        '
        'cmbSupp_Wt_Deduction_From
        '
        Me.cmbSupp_Wt_Deduction_From.Items.AddRange(New Object() {"Gross Wt", "Net Wt", "Final Wt After Deduction", "Devide By Net Wt"})
        Me.cmbSupp_Wt_Deduction_From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSupp_Wt_Deduction_From.Location = New System.Drawing.Point(168, 354)
        Me.cmbSupp_Wt_Deduction_From.Name = "cmbSupp_Wt_Deduction_From"
        Me.cmbSupp_Wt_Deduction_From.Size = New System.Drawing.Size(150, 22)
        Me.cmbSupp_Wt_Deduction_From.TabIndex = 5
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.chkActive_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges)
        Me.TabPage8.Controls.Add(Me.chkDisable_Charge_Field)
        Me.TabPage8.Controls.Add(Me.chkActive_Calculate_Pieces_From_Weight)
        Me.TabPage8.Controls.Add(Me.chkActive_Check_Vehicle_Tare_Tolerance)
        Me.TabPage8.Controls.Add(Me.chkSelect_Price_From_Product_Master)
        Me.TabPage8.Controls.Add(Me.chkActive_Calculate_NET_Weight_Before_Save_And_Display)
        Me.TabPage8.Controls.Add(Me.chkActive_Charges_Pick_From_Field01)
        Me.TabPage8.Controls.Add(Me.chkActive_Hide_Weight_Display_on_Slip_Entry)
        Me.TabPage8.Controls.Add(Me.chkActive_Ticket_Navigation_In_Slip_Entry)
        Me.TabPage8.Controls.Add(Me.chkActive_Report_Filter_Fill_From_Slip_Entry)
        Me.TabPage8.Controls.Add(Me.chkActive_Malty_Filter_In_Reports)
        Me.TabPage8.Controls.Add(Me.chkSet_New_Password_For_Manual_Weight_Entry)
        Me.TabPage8.Controls.Add(Me.txtNew_Password_For_Manual_Weight_Entry)
        Me.TabPage8.Controls.Add(Me.Panel3)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(964, 542)
        Me.TabPage8.TabIndex = 5
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.Text = "Page 6"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'chkActive_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges
        '
        Me.chkActive_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges.Location = New System.Drawing.Point(8, 8)
        Me.chkActive_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges.Name = "chkActive_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges"
        Me.chkActive_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges.Size = New System.Drawing.Size(310, 36)
        Me.chkActive_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges.TabIndex = 0
        Me.chkActive_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges.Text = "Active Second Weight Less Charges Not Allow Then First Weight Charges"
        Me.chkActive_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges.UseVisualStyleBackColor = True
        '
        'chkDisable_Charge_Field
        '
        Me.chkDisable_Charge_Field.Location = New System.Drawing.Point(8, 48)
        Me.chkDisable_Charge_Field.Name = "chkDisable_Charge_Field"
        Me.chkDisable_Charge_Field.Size = New System.Drawing.Size(310, 24)
        Me.chkDisable_Charge_Field.TabIndex = 1
        Me.chkDisable_Charge_Field.Text = "Disable Charge Field"
        Me.chkDisable_Charge_Field.UseVisualStyleBackColor = True
        '
        'chkActive_Calculate_Pieces_From_Weight
        '
        Me.chkActive_Calculate_Pieces_From_Weight.Location = New System.Drawing.Point(8, 76)
        Me.chkActive_Calculate_Pieces_From_Weight.Name = "chkActive_Calculate_Pieces_From_Weight"
        Me.chkActive_Calculate_Pieces_From_Weight.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Calculate_Pieces_From_Weight.TabIndex = 2
        Me.chkActive_Calculate_Pieces_From_Weight.Text = "Active Calculate Pieces From Weight"
        Me.chkActive_Calculate_Pieces_From_Weight.UseVisualStyleBackColor = True
        '
        'chkActive_Check_Vehicle_Tare_Tolerance
        '
        Me.chkActive_Check_Vehicle_Tare_Tolerance.Location = New System.Drawing.Point(8, 104)
        Me.chkActive_Check_Vehicle_Tare_Tolerance.Name = "chkActive_Check_Vehicle_Tare_Tolerance"
        Me.chkActive_Check_Vehicle_Tare_Tolerance.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Check_Vehicle_Tare_Tolerance.TabIndex = 3
        Me.chkActive_Check_Vehicle_Tare_Tolerance.Text = "Active Check Vehicle Tare Tolerance"
        Me.chkActive_Check_Vehicle_Tare_Tolerance.UseVisualStyleBackColor = True
        '
        'chkSelect_Price_From_Product_Master
        '
        Me.chkSelect_Price_From_Product_Master.Location = New System.Drawing.Point(8, 132)
        Me.chkSelect_Price_From_Product_Master.Name = "chkSelect_Price_From_Product_Master"
        Me.chkSelect_Price_From_Product_Master.Size = New System.Drawing.Size(310, 24)
        Me.chkSelect_Price_From_Product_Master.TabIndex = 4
        Me.chkSelect_Price_From_Product_Master.Text = "Select Price From Product Master"
        Me.chkSelect_Price_From_Product_Master.UseVisualStyleBackColor = True
        '
        'chkActive_Calculate_NET_Weight_Before_Save_And_Display
        '
        Me.chkActive_Calculate_NET_Weight_Before_Save_And_Display.Location = New System.Drawing.Point(8, 160)
        Me.chkActive_Calculate_NET_Weight_Before_Save_And_Display.Name = "chkActive_Calculate_NET_Weight_Before_Save_And_Display"
        Me.chkActive_Calculate_NET_Weight_Before_Save_And_Display.Size = New System.Drawing.Size(310, 36)
        Me.chkActive_Calculate_NET_Weight_Before_Save_And_Display.TabIndex = 5
        Me.chkActive_Calculate_NET_Weight_Before_Save_And_Display.Text = "Active Calculate NET Weight Before Save And Display"
        Me.chkActive_Calculate_NET_Weight_Before_Save_And_Display.UseVisualStyleBackColor = True
        '
        'chkActive_Charges_Pick_From_Field01
        '
        Me.chkActive_Charges_Pick_From_Field01.Location = New System.Drawing.Point(8, 200)
        Me.chkActive_Charges_Pick_From_Field01.Name = "chkActive_Charges_Pick_From_Field01"
        Me.chkActive_Charges_Pick_From_Field01.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Charges_Pick_From_Field01.TabIndex = 6
        Me.chkActive_Charges_Pick_From_Field01.Text = "Active Charges Pick From Field01"
        Me.chkActive_Charges_Pick_From_Field01.UseVisualStyleBackColor = True
        '
        'chkActive_Hide_Weight_Display_on_Slip_Entry
        '
        Me.chkActive_Hide_Weight_Display_on_Slip_Entry.Location = New System.Drawing.Point(8, 228)
        Me.chkActive_Hide_Weight_Display_on_Slip_Entry.Name = "chkActive_Hide_Weight_Display_on_Slip_Entry"
        Me.chkActive_Hide_Weight_Display_on_Slip_Entry.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Hide_Weight_Display_on_Slip_Entry.TabIndex = 7
        Me.chkActive_Hide_Weight_Display_on_Slip_Entry.Text = "Active Hide Weight Display on Slip Entry"
        Me.chkActive_Hide_Weight_Display_on_Slip_Entry.UseVisualStyleBackColor = True
        '
        'chkActive_Ticket_Navigation_In_Slip_Entry
        '
        Me.chkActive_Ticket_Navigation_In_Slip_Entry.Location = New System.Drawing.Point(8, 256)
        Me.chkActive_Ticket_Navigation_In_Slip_Entry.Name = "chkActive_Ticket_Navigation_In_Slip_Entry"
        Me.chkActive_Ticket_Navigation_In_Slip_Entry.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Ticket_Navigation_In_Slip_Entry.TabIndex = 8
        Me.chkActive_Ticket_Navigation_In_Slip_Entry.Text = "Active Ticket Navigation In Slip Entry"
        Me.chkActive_Ticket_Navigation_In_Slip_Entry.UseVisualStyleBackColor = True
        '
        'chkActive_Report_Filter_Fill_From_Slip_Entry
        '
        Me.chkActive_Report_Filter_Fill_From_Slip_Entry.Location = New System.Drawing.Point(8, 284)
        Me.chkActive_Report_Filter_Fill_From_Slip_Entry.Name = "chkActive_Report_Filter_Fill_From_Slip_Entry"
        Me.chkActive_Report_Filter_Fill_From_Slip_Entry.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Report_Filter_Fill_From_Slip_Entry.TabIndex = 9
        Me.chkActive_Report_Filter_Fill_From_Slip_Entry.Text = "Active Report Filter Fill From Slip Entry"
        Me.chkActive_Report_Filter_Fill_From_Slip_Entry.UseVisualStyleBackColor = True
        '
        'chkActive_Malty_Filter_In_Reports
        '
        Me.chkActive_Malty_Filter_In_Reports.Location = New System.Drawing.Point(8, 312)
        Me.chkActive_Malty_Filter_In_Reports.Name = "chkActive_Malty_Filter_In_Reports"
        Me.chkActive_Malty_Filter_In_Reports.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Malty_Filter_In_Reports.TabIndex = 10
        Me.chkActive_Malty_Filter_In_Reports.Text = "Active Multi Filter In Reports"
        Me.chkActive_Malty_Filter_In_Reports.UseVisualStyleBackColor = True
        '
        'chkSet_New_Password_For_Manual_Weight_Entry
        '
        Me.chkSet_New_Password_For_Manual_Weight_Entry.Location = New System.Drawing.Point(8, 340)
        Me.chkSet_New_Password_For_Manual_Weight_Entry.Name = "chkSet_New_Password_For_Manual_Weight_Entry"
        Me.chkSet_New_Password_For_Manual_Weight_Entry.Size = New System.Drawing.Size(216, 24)
        Me.chkSet_New_Password_For_Manual_Weight_Entry.TabIndex = 11
        Me.chkSet_New_Password_For_Manual_Weight_Entry.Text = "Set New Password For Manual Weight Entry :"
        Me.chkSet_New_Password_For_Manual_Weight_Entry.UseVisualStyleBackColor = True
        '
        'txtNew_Password_For_Manual_Weight_Entry
        '
        Me.txtNew_Password_For_Manual_Weight_Entry.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNew_Password_For_Manual_Weight_Entry.Location = New System.Drawing.Point(228, 340)
        Me.txtNew_Password_For_Manual_Weight_Entry.Name = "txtNew_Password_For_Manual_Weight_Entry"
        Me.txtNew_Password_For_Manual_Weight_Entry.Size = New System.Drawing.Size(90, 22)
        Me.txtNew_Password_For_Manual_Weight_Entry.TabIndex = 12
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.chk_Set_New_Pass_For_Edit_Delete_Option)
        Me.Panel3.Controls.Add(Me.lblPassword_For_Print)
        Me.Panel3.Controls.Add(Me.txtPassword_For_Print)
        Me.Panel3.Controls.Add(Me.lblPassword_For_Edit)
        Me.Panel3.Controls.Add(Me.txtPassword_For_Edit)
        Me.Panel3.Controls.Add(Me.lblPassword_Delete)
        Me.Panel3.Controls.Add(Me.txtPassword_For_Delete)
        Me.Panel3.Location = New System.Drawing.Point(8, 368)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(310, 138)
        Me.Panel3.TabIndex = 13
        Me.Panel3.AutoScroll = True
        '
        'chk_Set_New_Pass_For_Edit_Delete_Option
        '
        Me.chk_Set_New_Pass_For_Edit_Delete_Option.Location = New System.Drawing.Point(8, 8)
        Me.chk_Set_New_Pass_For_Edit_Delete_Option.Name = "chk_Set_New_Pass_For_Edit_Delete_Option"
        Me.chk_Set_New_Pass_For_Edit_Delete_Option.Size = New System.Drawing.Size(294, 36)
        Me.chk_Set_New_Pass_For_Edit_Delete_Option.TabIndex = 0
        Me.chk_Set_New_Pass_For_Edit_Delete_Option.Text = "Set New Password For Print, Edit And Delete Option"
        Me.chk_Set_New_Pass_For_Edit_Delete_Option.UseVisualStyleBackColor = True
        '
        'lblPassword_For_Print
        '
        Me.lblPassword_For_Print.Location = New System.Drawing.Point(8, 48)
        Me.lblPassword_For_Print.Name = "lblPassword_For_Print"
        Me.lblPassword_For_Print.Size = New System.Drawing.Size(143, 24)
        Me.lblPassword_For_Print.TabIndex = 1
        Me.lblPassword_For_Print.Text = "Password For Print :"
        '
        'txtPassword_For_Print
        '
        Me.txtPassword_For_Print.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword_For_Print.Location = New System.Drawing.Point(155, 48)
        Me.txtPassword_For_Print.Name = "txtPassword_For_Print"
        Me.txtPassword_For_Print.Size = New System.Drawing.Size(147, 22)
        Me.txtPassword_For_Print.TabIndex = 2
        '
        'lblPassword_For_Edit
        '
        Me.lblPassword_For_Edit.Location = New System.Drawing.Point(8, 76)
        Me.lblPassword_For_Edit.Name = "lblPassword_For_Edit"
        Me.lblPassword_For_Edit.Size = New System.Drawing.Size(143, 24)
        Me.lblPassword_For_Edit.TabIndex = 3
        Me.lblPassword_For_Edit.Text = "Password For Edit :"
        '
        'txtPassword_For_Edit
        '
        Me.txtPassword_For_Edit.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword_For_Edit.Location = New System.Drawing.Point(155, 76)
        Me.txtPassword_For_Edit.Name = "txtPassword_For_Edit"
        Me.txtPassword_For_Edit.Size = New System.Drawing.Size(147, 22)
        Me.txtPassword_For_Edit.TabIndex = 4
        '
        'lblPassword_Delete
        '
        Me.lblPassword_Delete.Location = New System.Drawing.Point(8, 104)
        Me.lblPassword_Delete.Name = "lblPassword_Delete"
        Me.lblPassword_Delete.Size = New System.Drawing.Size(143, 24)
        Me.lblPassword_Delete.TabIndex = 5
        Me.lblPassword_Delete.Text = "Password For Delete :"
        '
        'txtPassword_For_Delete
        '
        Me.txtPassword_For_Delete.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword_For_Delete.Location = New System.Drawing.Point(155, 104)
        Me.txtPassword_For_Delete.Name = "txtPassword_For_Delete"
        Me.txtPassword_For_Delete.Size = New System.Drawing.Size(147, 22)
        Me.txtPassword_For_Delete.TabIndex = 6
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.GroupBox20)
        Me.TabPage11.Controls.Add(Me.GroupBox10)
        Me.TabPage11.Controls.Add(Me.GroupBox9)
        Me.TabPage11.Controls.Add(Me.GroupBox8)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(964, 542)
        Me.TabPage11.TabIndex = 6
        Me.TabPage11.AutoScroll = True
        Me.TabPage11.Text = "Page 7"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.chkActive_Generate_Ticket_Referance_No)
        Me.GroupBox20.Controls.Add(Me.Label43)
        Me.GroupBox20.Controls.Add(Me.txtReferance_Ticket_No_Perfix)
        Me.GroupBox20.Controls.Add(Me.Label44)
        Me.GroupBox20.Controls.Add(Me.txtReferance_Ticket_No_Padding_Digit)
        Me.GroupBox20.Controls.Add(Me.Label45)
        Me.GroupBox20.Controls.Add(Me.cmbReferance_Ticket_No_Generate_On)
        Me.GroupBox20.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(310, 138)
        Me.GroupBox20.TabIndex = 0
        Me.GroupBox20.Text = "Reference Ticket No"
        '
        'chkActive_Generate_Ticket_Referance_No
        '
        Me.chkActive_Generate_Ticket_Referance_No.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Generate_Ticket_Referance_No.Name = "chkActive_Generate_Ticket_Referance_No"
        Me.chkActive_Generate_Ticket_Referance_No.Size = New System.Drawing.Size(294, 24)
        Me.chkActive_Generate_Ticket_Referance_No.TabIndex = 0
        Me.chkActive_Generate_Ticket_Referance_No.Text = "Active Generate Ticket Reference No"
        Me.chkActive_Generate_Ticket_Referance_No.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(8, 48)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(143, 24)
        Me.Label43.TabIndex = 1
        Me.Label43.Text = "Prefix :"
        '
        'txtReferance_Ticket_No_Perfix
        '
        Me.txtReferance_Ticket_No_Perfix.Location = New System.Drawing.Point(155, 48)
        Me.txtReferance_Ticket_No_Perfix.Name = "txtReferance_Ticket_No_Perfix"
        Me.txtReferance_Ticket_No_Perfix.Size = New System.Drawing.Size(147, 22)
        Me.txtReferance_Ticket_No_Perfix.TabIndex = 2
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(8, 76)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(143, 24)
        Me.Label44.TabIndex = 3
        Me.Label44.Text = "Padding Digit :"
        '
        'txtReferance_Ticket_No_Padding_Digit
        '
        Me.txtReferance_Ticket_No_Padding_Digit.Location = New System.Drawing.Point(155, 76)
        Me.txtReferance_Ticket_No_Padding_Digit.Name = "txtReferance_Ticket_No_Padding_Digit"
        Me.txtReferance_Ticket_No_Padding_Digit.Size = New System.Drawing.Size(147, 22)
        Me.txtReferance_Ticket_No_Padding_Digit.TabIndex = 4
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(8, 104)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(143, 24)
        Me.Label45.TabIndex = 5
        Me.Label45.Text = "Generate On :"
        '
        'cmbReferance_Ticket_No_Generate_On
        '
        Me.cmbReferance_Ticket_No_Generate_On.Items.AddRange(New Object() {"First Weight", "Second Weight"})
        Me.cmbReferance_Ticket_No_Generate_On.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReferance_Ticket_No_Generate_On.Location = New System.Drawing.Point(155, 104)
        Me.cmbReferance_Ticket_No_Generate_On.Name = "cmbReferance_Ticket_No_Generate_On"
        Me.cmbReferance_Ticket_No_Generate_On.Size = New System.Drawing.Size(147, 22)
        Me.cmbReferance_Ticket_No_Generate_On.TabIndex = 6
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label26)
        Me.GroupBox10.Controls.Add(Me.btnDelete_ALL_Ticket)
        Me.GroupBox10.Location = New System.Drawing.Point(8, 150)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(310, 86)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.Text = "Delete Tickets"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 20)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(294, 24)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Delete All Tickets And Start New Ticket No."
        '
        'btnDelete_ALL_Ticket
        '
        Me.btnDelete_ALL_Ticket.Location = New System.Drawing.Point(8, 48)
        Me.btnDelete_ALL_Ticket.Name = "btnDelete_ALL_Ticket"
        Me.btnDelete_ALL_Ticket.Size = New System.Drawing.Size(200, 28)
        Me.btnDelete_ALL_Ticket.TabIndex = 1
        Me.btnDelete_ALL_Ticket.Text = "Delete All Ticket"
        Me.btnDelete_ALL_Ticket.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label25)
        Me.GroupBox9.Controls.Add(Me.chkActive_Essay_Indicator)
        Me.GroupBox9.Location = New System.Drawing.Point(8, 240)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(310, 82)
        Me.GroupBox9.TabIndex = 2
        Me.GroupBox9.Text = "Indicator"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(8, 20)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(294, 24)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Essay Indicator Frame"
        '
        'chkActive_Essay_Indicator
        '
        Me.chkActive_Essay_Indicator.Location = New System.Drawing.Point(8, 48)
        Me.chkActive_Essay_Indicator.Name = "chkActive_Essay_Indicator"
        Me.chkActive_Essay_Indicator.Size = New System.Drawing.Size(294, 24)
        Me.chkActive_Essay_Indicator.TabIndex = 1
        Me.chkActive_Essay_Indicator.Text = "Active Essay Indicator"
        Me.chkActive_Essay_Indicator.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.chkActive_Add_Dummy_Zero)
        Me.GroupBox8.Controls.Add(Me.txtAdd_Dummy_Zero)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 326)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(310, 54)
        Me.GroupBox8.TabIndex = 3
        Me.GroupBox8.Text = "Dummy Zero"
        '
        'chkActive_Add_Dummy_Zero
        '
        Me.chkActive_Add_Dummy_Zero.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Add_Dummy_Zero.Name = "chkActive_Add_Dummy_Zero"
        Me.chkActive_Add_Dummy_Zero.Size = New System.Drawing.Size(200, 24)
        Me.chkActive_Add_Dummy_Zero.TabIndex = 0
        Me.chkActive_Add_Dummy_Zero.Text = "Active Add Dummy Zero :"
        Me.chkActive_Add_Dummy_Zero.UseVisualStyleBackColor = True
        '
        'txtAdd_Dummy_Zero
        '
        Me.txtAdd_Dummy_Zero.Location = New System.Drawing.Point(212, 20)
        Me.txtAdd_Dummy_Zero.Name = "txtAdd_Dummy_Zero"
        Me.txtAdd_Dummy_Zero.Size = New System.Drawing.Size(90, 22)
        Me.txtAdd_Dummy_Zero.TabIndex = 1
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.GroupBox11)
        Me.TabPage13.Controls.Add(Me.chkActive_Disable_Gross_Tare_Selection_Option_Second_Wt)
        Me.TabPage13.Controls.Add(Me.chkActive_Check_Avg_Tare_Tolerance)
        Me.TabPage13.Controls.Add(Me.txtTare_Tolerance_Diff_Check_WT)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(964, 542)
        Me.TabPage13.TabIndex = 7
        Me.TabPage13.AutoScroll = True
        Me.TabPage13.Text = "Page 8"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.chkActive_Auto_Master_Entry_On_Ticket_Saving_Time)
        Me.GroupBox11.Controls.Add(Me.chkActive_For_Customer_Auto_Save_In_Master)
        Me.GroupBox11.Controls.Add(Me.chkActive_For_Supplier_Auto_Save_In_Master)
        Me.GroupBox11.Controls.Add(Me.chkActive_For_Item_Auto_Save_In_Master)
        Me.GroupBox11.Controls.Add(Me.chkActive_For_Vehicle_Auto_Save_In_Master)
        Me.GroupBox11.Controls.Add(Me.chkActive_For_Field01_Auto_Save_In_Master)
        Me.GroupBox11.Controls.Add(Me.chkActive_For_Field02_Auto_Save_In_Master)
        Me.GroupBox11.Controls.Add(Me.chkActive_For_Field03_Auto_Save_In_Master)
        Me.GroupBox11.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(310, 262)
        Me.GroupBox11.TabIndex = 0
        Me.GroupBox11.Text = "Auto Master Entry"
        '
        'chkActive_Auto_Master_Entry_On_Ticket_Saving_Time
        '
        Me.chkActive_Auto_Master_Entry_On_Ticket_Saving_Time.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Auto_Master_Entry_On_Ticket_Saving_Time.Name = "chkActive_Auto_Master_Entry_On_Ticket_Saving_Time"
        Me.chkActive_Auto_Master_Entry_On_Ticket_Saving_Time.Size = New System.Drawing.Size(294, 36)
        Me.chkActive_Auto_Master_Entry_On_Ticket_Saving_Time.TabIndex = 0
        Me.chkActive_Auto_Master_Entry_On_Ticket_Saving_Time.Text = "Active Auto Master Entry On Ticket Saving Time"
        Me.chkActive_Auto_Master_Entry_On_Ticket_Saving_Time.UseVisualStyleBackColor = True
        '
        'chkActive_For_Customer_Auto_Save_In_Master
        '
        Me.chkActive_For_Customer_Auto_Save_In_Master.Location = New System.Drawing.Point(8, 60)
        Me.chkActive_For_Customer_Auto_Save_In_Master.Name = "chkActive_For_Customer_Auto_Save_In_Master"
        Me.chkActive_For_Customer_Auto_Save_In_Master.Size = New System.Drawing.Size(294, 24)
        Me.chkActive_For_Customer_Auto_Save_In_Master.TabIndex = 1
        Me.chkActive_For_Customer_Auto_Save_In_Master.Text = "Active For Customer Auto Save In Master"
        Me.chkActive_For_Customer_Auto_Save_In_Master.UseVisualStyleBackColor = True
        '
        'chkActive_For_Supplier_Auto_Save_In_Master
        '
        Me.chkActive_For_Supplier_Auto_Save_In_Master.Location = New System.Drawing.Point(8, 88)
        Me.chkActive_For_Supplier_Auto_Save_In_Master.Name = "chkActive_For_Supplier_Auto_Save_In_Master"
        Me.chkActive_For_Supplier_Auto_Save_In_Master.Size = New System.Drawing.Size(294, 24)
        Me.chkActive_For_Supplier_Auto_Save_In_Master.TabIndex = 2
        Me.chkActive_For_Supplier_Auto_Save_In_Master.Text = "Active For Supplier Auto Save In Master"
        Me.chkActive_For_Supplier_Auto_Save_In_Master.UseVisualStyleBackColor = True
        '
        'chkActive_For_Item_Auto_Save_In_Master
        '
        Me.chkActive_For_Item_Auto_Save_In_Master.Location = New System.Drawing.Point(8, 116)
        Me.chkActive_For_Item_Auto_Save_In_Master.Name = "chkActive_For_Item_Auto_Save_In_Master"
        Me.chkActive_For_Item_Auto_Save_In_Master.Size = New System.Drawing.Size(294, 24)
        Me.chkActive_For_Item_Auto_Save_In_Master.TabIndex = 3
        Me.chkActive_For_Item_Auto_Save_In_Master.Text = "Active For Item Auto Save In Master"
        Me.chkActive_For_Item_Auto_Save_In_Master.UseVisualStyleBackColor = True
        '
        'chkActive_For_Vehicle_Auto_Save_In_Master
        '
        Me.chkActive_For_Vehicle_Auto_Save_In_Master.Location = New System.Drawing.Point(8, 144)
        Me.chkActive_For_Vehicle_Auto_Save_In_Master.Name = "chkActive_For_Vehicle_Auto_Save_In_Master"
        Me.chkActive_For_Vehicle_Auto_Save_In_Master.Size = New System.Drawing.Size(294, 24)
        Me.chkActive_For_Vehicle_Auto_Save_In_Master.TabIndex = 4
        Me.chkActive_For_Vehicle_Auto_Save_In_Master.Text = "Active For Vehicle Auto Save In Master"
        Me.chkActive_For_Vehicle_Auto_Save_In_Master.UseVisualStyleBackColor = True
        '
        'chkActive_For_Field01_Auto_Save_In_Master
        '
        Me.chkActive_For_Field01_Auto_Save_In_Master.Location = New System.Drawing.Point(8, 172)
        Me.chkActive_For_Field01_Auto_Save_In_Master.Name = "chkActive_For_Field01_Auto_Save_In_Master"
        Me.chkActive_For_Field01_Auto_Save_In_Master.Size = New System.Drawing.Size(294, 24)
        Me.chkActive_For_Field01_Auto_Save_In_Master.TabIndex = 5
        Me.chkActive_For_Field01_Auto_Save_In_Master.Text = "Active For Field01 Auto Save In Master"
        Me.chkActive_For_Field01_Auto_Save_In_Master.UseVisualStyleBackColor = True
        '
        'chkActive_For_Field02_Auto_Save_In_Master
        '
        Me.chkActive_For_Field02_Auto_Save_In_Master.Location = New System.Drawing.Point(8, 200)
        Me.chkActive_For_Field02_Auto_Save_In_Master.Name = "chkActive_For_Field02_Auto_Save_In_Master"
        Me.chkActive_For_Field02_Auto_Save_In_Master.Size = New System.Drawing.Size(294, 24)
        Me.chkActive_For_Field02_Auto_Save_In_Master.TabIndex = 6
        Me.chkActive_For_Field02_Auto_Save_In_Master.Text = "Active For Field02 Auto Save In Master"
        Me.chkActive_For_Field02_Auto_Save_In_Master.UseVisualStyleBackColor = True
        '
        'chkActive_For_Field03_Auto_Save_In_Master
        '
        Me.chkActive_For_Field03_Auto_Save_In_Master.Location = New System.Drawing.Point(8, 228)
        Me.chkActive_For_Field03_Auto_Save_In_Master.Name = "chkActive_For_Field03_Auto_Save_In_Master"
        Me.chkActive_For_Field03_Auto_Save_In_Master.Size = New System.Drawing.Size(294, 24)
        Me.chkActive_For_Field03_Auto_Save_In_Master.TabIndex = 7
        Me.chkActive_For_Field03_Auto_Save_In_Master.Text = "Active For Field03 Auto Save In Master"
        Me.chkActive_For_Field03_Auto_Save_In_Master.UseVisualStyleBackColor = True
        '
        'chkActive_Disable_Gross_Tare_Selection_Option_Second_Wt
        '
        Me.chkActive_Disable_Gross_Tare_Selection_Option_Second_Wt.Location = New System.Drawing.Point(8, 274)
        Me.chkActive_Disable_Gross_Tare_Selection_Option_Second_Wt.Name = "chkActive_Disable_Gross_Tare_Selection_Option_Second_Wt"
        Me.chkActive_Disable_Gross_Tare_Selection_Option_Second_Wt.Size = New System.Drawing.Size(310, 36)
        Me.chkActive_Disable_Gross_Tare_Selection_Option_Second_Wt.TabIndex = 1
        Me.chkActive_Disable_Gross_Tare_Selection_Option_Second_Wt.Text = "Active Disable Gross Tare Selection Option Second Wt"
        Me.chkActive_Disable_Gross_Tare_Selection_Option_Second_Wt.UseVisualStyleBackColor = True
        '
        'chkActive_Check_Avg_Tare_Tolerance
        '
        Me.chkActive_Check_Avg_Tare_Tolerance.Location = New System.Drawing.Point(8, 314)
        Me.chkActive_Check_Avg_Tare_Tolerance.Name = "chkActive_Check_Avg_Tare_Tolerance"
        Me.chkActive_Check_Avg_Tare_Tolerance.Size = New System.Drawing.Size(216, 24)
        Me.chkActive_Check_Avg_Tare_Tolerance.TabIndex = 2
        Me.chkActive_Check_Avg_Tare_Tolerance.Text = "Active Check Average Tare Tolerance (Wt) :"
        Me.chkActive_Check_Avg_Tare_Tolerance.UseVisualStyleBackColor = True
        '
        'txtTare_Tolerance_Diff_Check_WT
        '
        Me.txtTare_Tolerance_Diff_Check_WT.Location = New System.Drawing.Point(228, 314)
        Me.txtTare_Tolerance_Diff_Check_WT.Name = "txtTare_Tolerance_Diff_Check_WT"
        Me.txtTare_Tolerance_Diff_Check_WT.Size = New System.Drawing.Size(90, 22)
        Me.txtTare_Tolerance_Diff_Check_WT.TabIndex = 3
        '
        'GrpPrintingSetting
        '
        Me.GrpPrintingSetting.Controls.Add(Me.lblPrinting_Type)
        Me.GrpPrintingSetting.Controls.Add(Me.cmbPrinting_Type)
        Me.GrpPrintingSetting.Controls.Add(Me.TabPrintSetting)
        Me.GrpPrintingSetting.Location = New System.Drawing.Point(206, 56)
        Me.GrpPrintingSetting.Name = "GrpPrintingSetting"
        Me.GrpPrintingSetting.Size = New System.Drawing.Size(988, 596)
        Me.GrpPrintingSetting.TabIndex = 6
        Me.GrpPrintingSetting.Text = "Printing Setting"
        Me.GrpPrintingSetting.Visible = False
        '
        'lblPrinting_Type
        '
        Me.lblPrinting_Type.Location = New System.Drawing.Point(8, 20)
        Me.lblPrinting_Type.Name = "lblPrinting_Type"
        Me.lblPrinting_Type.Size = New System.Drawing.Size(164, 24)
        Me.lblPrinting_Type.TabIndex = 0
        Me.lblPrinting_Type.Text = "Printing Type :"
        '
        'cmbPrinting_Type
        '
        Me.cmbPrinting_Type.Items.AddRange(New Object() {"Cr85 Printing", "DRAFT Printing", "CCTV IMAGE Printing", "Net Printing", "Frx Printing", "Dotmatrix DOS Printing"})
        Me.cmbPrinting_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrinting_Type.Location = New System.Drawing.Point(176, 20)
        Me.cmbPrinting_Type.Name = "cmbPrinting_Type"
        Me.cmbPrinting_Type.Size = New System.Drawing.Size(150, 22)
        Me.cmbPrinting_Type.TabIndex = 1
        '
        'TabPrintSetting
        '
        Me.TabPrintSetting.Controls.Add(Me.TabPage16)
        Me.TabPrintSetting.Controls.Add(Me.TabPage17)
        Me.TabPrintSetting.Location = New System.Drawing.Point(8, 48)
        Me.TabPrintSetting.Name = "TabPrintSetting"
        Me.TabPrintSetting.Size = New System.Drawing.Size(972, 540)
        Me.TabPrintSetting.TabIndex = 2
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.GrpPrintingSetting_sub)
        Me.TabPage16.Controls.Add(Me.pnlWin_Print_Sub_Setting)
        Me.TabPage16.Controls.Add(Me.pnlPrinter_Type)
        Me.TabPage16.Controls.Add(Me.pnlTest_Print)
        Me.TabPage16.Controls.Add(Me.btnDesign_Print)
        Me.TabPage16.Controls.Add(Me.Label24)
        Me.TabPage16.Controls.Add(Me.txtFeed_Blank_Line)
        Me.TabPage16.Controls.Add(Me.chkTicket_Print_Not_Require)
        Me.TabPage16.Controls.Add(Me.chkTicket_First_Print_Not_Require)
        Me.TabPage16.Controls.Add(Me.chk_Print_User_Name)
        Me.TabPage16.Controls.Add(Me.chkRestrict_Copy)
        Me.TabPage16.Location = New System.Drawing.Point(4, 22)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(964, 514)
        Me.TabPage16.TabIndex = 0
        Me.TabPage16.AutoScroll = True
        Me.TabPage16.Text = "Printing"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'GrpPrintingSetting_sub
        '
        Me.GrpPrintingSetting_sub.Controls.Add(Me.Grp_Sub_DRAFT_Printing)
        Me.GrpPrintingSetting_sub.Controls.Add(Me.Grp_Sub_Windows_Printing)
        Me.GrpPrintingSetting_sub.Controls.Add(Me.Grp_Sub_Net_Printing)
        Me.GrpPrintingSetting_sub.Controls.Add(Me.grpSub_Dotmatrix_DOS_Printing_Setup)
        Me.GrpPrintingSetting_sub.Location = New System.Drawing.Point(8, 8)
        Me.GrpPrintingSetting_sub.Name = "GrpPrintingSetting_sub"
        Me.GrpPrintingSetting_sub.Size = New System.Drawing.Size(628, 500)
        Me.GrpPrintingSetting_sub.TabIndex = 0
        Me.GrpPrintingSetting_sub.Text = "Printing Type Setting"
        '
        'Grp_Sub_DRAFT_Printing
        '
        Me.Grp_Sub_DRAFT_Printing.Controls.Add(Me.grpSub_Normal_Draf_Print)
        Me.Grp_Sub_DRAFT_Printing.Location = New System.Drawing.Point(8, 20)
        Me.Grp_Sub_DRAFT_Printing.Name = "Grp_Sub_DRAFT_Printing"
        Me.Grp_Sub_DRAFT_Printing.Size = New System.Drawing.Size(612, 470)
        Me.Grp_Sub_DRAFT_Printing.TabIndex = 0
        Me.Grp_Sub_DRAFT_Printing.Text = "Draft Printing"
        Me.Grp_Sub_DRAFT_Printing.Visible = False
        '
        'grpSub_Normal_Draf_Print
        '
        Me.grpSub_Normal_Draf_Print.Controls.Add(Me.chk_Use_Generic_Printer)
        Me.grpSub_Normal_Draf_Print.Controls.Add(Me.Tab_Dos_Print_Setting)
        Me.grpSub_Normal_Draf_Print.Location = New System.Drawing.Point(8, 20)
        Me.grpSub_Normal_Draf_Print.Name = "grpSub_Normal_Draf_Print"
        Me.grpSub_Normal_Draf_Print.Size = New System.Drawing.Size(596, 440)
        Me.grpSub_Normal_Draf_Print.TabIndex = 0
        Me.grpSub_Normal_Draf_Print.Text = "Normal Draft Print"
        '
        'chk_Use_Generic_Printer
        '
        Me.chk_Use_Generic_Printer.Location = New System.Drawing.Point(8, 20)
        Me.chk_Use_Generic_Printer.Name = "chk_Use_Generic_Printer"
        Me.chk_Use_Generic_Printer.Size = New System.Drawing.Size(286, 24)
        Me.chk_Use_Generic_Printer.TabIndex = 0
        Me.chk_Use_Generic_Printer.Text = "Use Generic Printer"
        Me.chk_Use_Generic_Printer.UseVisualStyleBackColor = True
        '
        'Tab_Dos_Print_Setting
        '
        Me.Tab_Dos_Print_Setting.Controls.Add(Me.TabPage1)
        Me.Tab_Dos_Print_Setting.Controls.Add(Me.TabPage2)
        Me.Tab_Dos_Print_Setting.Controls.Add(Me.TabPage5)
        Me.Tab_Dos_Print_Setting.Controls.Add(Me.TabPage10)
        Me.Tab_Dos_Print_Setting.Location = New System.Drawing.Point(8, 48)
        Me.Tab_Dos_Print_Setting.Name = "Tab_Dos_Print_Setting"
        Me.Tab_Dos_Print_Setting.Size = New System.Drawing.Size(580, 380)
        Me.Tab_Dos_Print_Setting.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Comp_Name)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Address1)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Address2)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Gross_Wt)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Tare_Wt)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Net_Wt)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Gross_Date)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Tare_Date)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Date)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Time)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_User)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Charge)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Op_sign)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_Wt_Seprate_line)
        Me.TabPage1.Controls.Add(Me.chk_Dos_Print_end_Line)
        Me.TabPage1.Controls.Add(Me.chk_Print_Continue)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(572, 354)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Text = "Page 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Comp_Name
        '
        Me.chk_Dos_Print_Comp_Name.Location = New System.Drawing.Point(8, 8)
        Me.chk_Dos_Print_Comp_Name.Name = "chk_Dos_Print_Comp_Name"
        Me.chk_Dos_Print_Comp_Name.Size = New System.Drawing.Size(274, 24)
        Me.chk_Dos_Print_Comp_Name.TabIndex = 0
        Me.chk_Dos_Print_Comp_Name.Text = "Print Company Name"
        Me.chk_Dos_Print_Comp_Name.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Address1
        '
        Me.chk_Dos_Print_Address1.Location = New System.Drawing.Point(8, 36)
        Me.chk_Dos_Print_Address1.Name = "chk_Dos_Print_Address1"
        Me.chk_Dos_Print_Address1.Size = New System.Drawing.Size(274, 24)
        Me.chk_Dos_Print_Address1.TabIndex = 1
        Me.chk_Dos_Print_Address1.Text = "Print Address1"
        Me.chk_Dos_Print_Address1.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Address2
        '
        Me.chk_Dos_Print_Address2.Location = New System.Drawing.Point(8, 64)
        Me.chk_Dos_Print_Address2.Name = "chk_Dos_Print_Address2"
        Me.chk_Dos_Print_Address2.Size = New System.Drawing.Size(274, 24)
        Me.chk_Dos_Print_Address2.TabIndex = 2
        Me.chk_Dos_Print_Address2.Text = "Print Address2"
        Me.chk_Dos_Print_Address2.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Gross_Wt
        '
        Me.chk_Dos_Print_Gross_Wt.Location = New System.Drawing.Point(8, 92)
        Me.chk_Dos_Print_Gross_Wt.Name = "chk_Dos_Print_Gross_Wt"
        Me.chk_Dos_Print_Gross_Wt.Size = New System.Drawing.Size(274, 24)
        Me.chk_Dos_Print_Gross_Wt.TabIndex = 3
        Me.chk_Dos_Print_Gross_Wt.Text = "Print Gross Wt."
        Me.chk_Dos_Print_Gross_Wt.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Tare_Wt
        '
        Me.chk_Dos_Print_Tare_Wt.Location = New System.Drawing.Point(8, 120)
        Me.chk_Dos_Print_Tare_Wt.Name = "chk_Dos_Print_Tare_Wt"
        Me.chk_Dos_Print_Tare_Wt.Size = New System.Drawing.Size(274, 24)
        Me.chk_Dos_Print_Tare_Wt.TabIndex = 4
        Me.chk_Dos_Print_Tare_Wt.Text = "Print Tare Wt."
        Me.chk_Dos_Print_Tare_Wt.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Net_Wt
        '
        Me.chk_Dos_Print_Net_Wt.Location = New System.Drawing.Point(8, 148)
        Me.chk_Dos_Print_Net_Wt.Name = "chk_Dos_Print_Net_Wt"
        Me.chk_Dos_Print_Net_Wt.Size = New System.Drawing.Size(274, 24)
        Me.chk_Dos_Print_Net_Wt.TabIndex = 5
        Me.chk_Dos_Print_Net_Wt.Text = "Print Net Wt."
        Me.chk_Dos_Print_Net_Wt.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Gross_Date
        '
        Me.chk_Dos_Print_Gross_Date.Location = New System.Drawing.Point(8, 176)
        Me.chk_Dos_Print_Gross_Date.Name = "chk_Dos_Print_Gross_Date"
        Me.chk_Dos_Print_Gross_Date.Size = New System.Drawing.Size(274, 24)
        Me.chk_Dos_Print_Gross_Date.TabIndex = 6
        Me.chk_Dos_Print_Gross_Date.Text = "Print Gross Date"
        Me.chk_Dos_Print_Gross_Date.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Tare_Date
        '
        Me.chk_Dos_Print_Tare_Date.Location = New System.Drawing.Point(8, 204)
        Me.chk_Dos_Print_Tare_Date.Name = "chk_Dos_Print_Tare_Date"
        Me.chk_Dos_Print_Tare_Date.Size = New System.Drawing.Size(274, 24)
        Me.chk_Dos_Print_Tare_Date.TabIndex = 7
        Me.chk_Dos_Print_Tare_Date.Text = "Print Tare Date"
        Me.chk_Dos_Print_Tare_Date.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Date
        '
        Me.chk_Dos_Print_Date.Location = New System.Drawing.Point(8, 232)
        Me.chk_Dos_Print_Date.Name = "chk_Dos_Print_Date"
        Me.chk_Dos_Print_Date.Size = New System.Drawing.Size(274, 24)
        Me.chk_Dos_Print_Date.TabIndex = 8
        Me.chk_Dos_Print_Date.Text = "Print Date"
        Me.chk_Dos_Print_Date.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Time
        '
        Me.chk_Dos_Print_Time.Location = New System.Drawing.Point(8, 260)
        Me.chk_Dos_Print_Time.Name = "chk_Dos_Print_Time"
        Me.chk_Dos_Print_Time.Size = New System.Drawing.Size(274, 24)
        Me.chk_Dos_Print_Time.TabIndex = 9
        Me.chk_Dos_Print_Time.Text = "Print Time"
        Me.chk_Dos_Print_Time.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_User
        '
        Me.chk_Dos_Print_User.Location = New System.Drawing.Point(8, 288)
        Me.chk_Dos_Print_User.Name = "chk_Dos_Print_User"
        Me.chk_Dos_Print_User.Size = New System.Drawing.Size(274, 24)
        Me.chk_Dos_Print_User.TabIndex = 10
        Me.chk_Dos_Print_User.Text = "Print User Name"
        Me.chk_Dos_Print_User.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Charge
        '
        Me.chk_Dos_Print_Charge.Location = New System.Drawing.Point(8, 316)
        Me.chk_Dos_Print_Charge.Name = "chk_Dos_Print_Charge"
        Me.chk_Dos_Print_Charge.Size = New System.Drawing.Size(274, 24)
        Me.chk_Dos_Print_Charge.TabIndex = 11
        Me.chk_Dos_Print_Charge.Text = "Print Charge"
        Me.chk_Dos_Print_Charge.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Op_sign
        '
        Me.chk_Dos_Print_Op_sign.Location = New System.Drawing.Point(290, 8)
        Me.chk_Dos_Print_Op_sign.Name = "chk_Dos_Print_Op_sign"
        Me.chk_Dos_Print_Op_sign.Size = New System.Drawing.Size(274, 24)
        Me.chk_Dos_Print_Op_sign.TabIndex = 12
        Me.chk_Dos_Print_Op_sign.Text = "Print Operator Sign"
        Me.chk_Dos_Print_Op_sign.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Wt_Seprate_line
        '
        Me.chk_Dos_Print_Wt_Seprate_line.Location = New System.Drawing.Point(290, 36)
        Me.chk_Dos_Print_Wt_Seprate_line.Name = "chk_Dos_Print_Wt_Seprate_line"
        Me.chk_Dos_Print_Wt_Seprate_line.Size = New System.Drawing.Size(274, 24)
        Me.chk_Dos_Print_Wt_Seprate_line.TabIndex = 13
        Me.chk_Dos_Print_Wt_Seprate_line.Text = "Print Weight Seprat Line"
        Me.chk_Dos_Print_Wt_Seprate_line.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_end_Line
        '
        Me.chk_Dos_Print_end_Line.Location = New System.Drawing.Point(290, 64)
        Me.chk_Dos_Print_end_Line.Name = "chk_Dos_Print_end_Line"
        Me.chk_Dos_Print_end_Line.Size = New System.Drawing.Size(274, 24)
        Me.chk_Dos_Print_end_Line.TabIndex = 14
        Me.chk_Dos_Print_end_Line.Text = "Print  End Line"
        Me.chk_Dos_Print_end_Line.UseVisualStyleBackColor = True
        '
        'chk_Print_Continue
        '
        Me.chk_Print_Continue.Location = New System.Drawing.Point(290, 92)
        Me.chk_Print_Continue.Name = "chk_Print_Continue"
        Me.chk_Print_Continue.Size = New System.Drawing.Size(274, 24)
        Me.chk_Print_Continue.TabIndex = 15
        Me.chk_Print_Continue.Text = "Print Continue"
        Me.chk_Print_Continue.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chk_Dos_Print_Footer)
        Me.Panel1.Controls.Add(Me.txt_Dos_Footer_Text)
        Me.Panel1.Location = New System.Drawing.Point(290, 120)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(274, 42)
        Me.Panel1.TabIndex = 16
        Me.Panel1.AutoScroll = True
        '
        'chk_Dos_Print_Footer
        '
        Me.chk_Dos_Print_Footer.Location = New System.Drawing.Point(8, 8)
        Me.chk_Dos_Print_Footer.Name = "chk_Dos_Print_Footer"
        Me.chk_Dos_Print_Footer.Size = New System.Drawing.Size(164, 24)
        Me.chk_Dos_Print_Footer.TabIndex = 0
        Me.chk_Dos_Print_Footer.Text = "Print Footer :"
        Me.chk_Dos_Print_Footer.UseVisualStyleBackColor = True
        '
        'txt_Dos_Footer_Text
        '
        Me.txt_Dos_Footer_Text.Location = New System.Drawing.Point(176, 8)
        Me.txt_Dos_Footer_Text.Name = "txt_Dos_Footer_Text"
        Me.txt_Dos_Footer_Text.Size = New System.Drawing.Size(90, 22)
        Me.txt_Dos_Footer_Text.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(572, 354)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Text = "Page 2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblSlip_Column)
        Me.Panel2.Controls.Add(Me.cmb_Dos_Slip_Column)
        Me.Panel2.Controls.Add(Me.lblTotal_Width)
        Me.Panel2.Controls.Add(Me.txt_Dos_Total_Width)
        Me.Panel2.Controls.Add(Me.lblWeight_Char)
        Me.Panel2.Controls.Add(Me.txt_Dos_Weight_Char)
        Me.Panel2.Controls.Add(Me.lblLeft_Space)
        Me.Panel2.Controls.Add(Me.txt_Dos_Left_Space)
        Me.Panel2.Controls.Add(Me.lblMid_Space)
        Me.Panel2.Controls.Add(Me.txt_Dos_Mid_Space)
        Me.Panel2.Controls.Add(Me.lblRight_space)
        Me.Panel2.Controls.Add(Me.txt_Dos_Right_space)
        Me.Panel2.Controls.Add(Me.lblColumn_Header_Width)
        Me.Panel2.Controls.Add(Me.txt_Dos_Column_Header_Width)
        Me.Panel2.Controls.Add(Me.lblColumn_Header_Value)
        Me.Panel2.Controls.Add(Me.txt_Dos_Column_Value_width)
        Me.Panel2.Controls.Add(Me.lblFeed_Bottom_line)
        Me.Panel2.Controls.Add(Me.txt_Dos_Bottom_space)
        Me.Panel2.Location = New System.Drawing.Point(8, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(274, 266)
        Me.Panel2.TabIndex = 0
        Me.Panel2.AutoScroll = True
        '
        'lblSlip_Column
        '
        Me.lblSlip_Column.Location = New System.Drawing.Point(8, 8)
        Me.lblSlip_Column.Name = "lblSlip_Column"
        Me.lblSlip_Column.Size = New System.Drawing.Size(125, 24)
        Me.lblSlip_Column.TabIndex = 0
        Me.lblSlip_Column.Text = "Slip Column :"
        '
        'cmb_Dos_Slip_Column
        '
        Me.cmb_Dos_Slip_Column.Items.AddRange(New Object() {"1", "2"})
        Me.cmb_Dos_Slip_Column.Location = New System.Drawing.Point(137, 8)
        Me.cmb_Dos_Slip_Column.Name = "cmb_Dos_Slip_Column"
        Me.cmb_Dos_Slip_Column.Size = New System.Drawing.Size(129, 22)
        Me.cmb_Dos_Slip_Column.TabIndex = 1
        '
        'lblTotal_Width
        '
        Me.lblTotal_Width.Location = New System.Drawing.Point(8, 36)
        Me.lblTotal_Width.Name = "lblTotal_Width"
        Me.lblTotal_Width.Size = New System.Drawing.Size(125, 24)
        Me.lblTotal_Width.TabIndex = 2
        Me.lblTotal_Width.Text = "Total Width :"
        '
        'txt_Dos_Total_Width
        '
        Me.txt_Dos_Total_Width.Location = New System.Drawing.Point(137, 36)
        Me.txt_Dos_Total_Width.Name = "txt_Dos_Total_Width"
        Me.txt_Dos_Total_Width.Size = New System.Drawing.Size(129, 22)
        Me.txt_Dos_Total_Width.TabIndex = 3
        '
        'lblWeight_Char
        '
        Me.lblWeight_Char.Location = New System.Drawing.Point(8, 64)
        Me.lblWeight_Char.Name = "lblWeight_Char"
        Me.lblWeight_Char.Size = New System.Drawing.Size(125, 24)
        Me.lblWeight_Char.TabIndex = 4
        Me.lblWeight_Char.Text = "Weight Char :"
        '
        'txt_Dos_Weight_Char
        '
        Me.txt_Dos_Weight_Char.Location = New System.Drawing.Point(137, 64)
        Me.txt_Dos_Weight_Char.Name = "txt_Dos_Weight_Char"
        Me.txt_Dos_Weight_Char.Size = New System.Drawing.Size(129, 22)
        Me.txt_Dos_Weight_Char.TabIndex = 5
        '
        'lblLeft_Space
        '
        Me.lblLeft_Space.Location = New System.Drawing.Point(8, 92)
        Me.lblLeft_Space.Name = "lblLeft_Space"
        Me.lblLeft_Space.Size = New System.Drawing.Size(125, 24)
        Me.lblLeft_Space.TabIndex = 6
        Me.lblLeft_Space.Text = "Left Space :"
        '
        'txt_Dos_Left_Space
        '
        Me.txt_Dos_Left_Space.Location = New System.Drawing.Point(137, 92)
        Me.txt_Dos_Left_Space.Name = "txt_Dos_Left_Space"
        Me.txt_Dos_Left_Space.Size = New System.Drawing.Size(129, 22)
        Me.txt_Dos_Left_Space.TabIndex = 7
        '
        'lblMid_Space
        '
        Me.lblMid_Space.Location = New System.Drawing.Point(8, 120)
        Me.lblMid_Space.Name = "lblMid_Space"
        Me.lblMid_Space.Size = New System.Drawing.Size(125, 24)
        Me.lblMid_Space.TabIndex = 8
        Me.lblMid_Space.Text = "Mid Space (Column 2 ):"
        '
        'txt_Dos_Mid_Space
        '
        Me.txt_Dos_Mid_Space.Location = New System.Drawing.Point(137, 120)
        Me.txt_Dos_Mid_Space.Name = "txt_Dos_Mid_Space"
        Me.txt_Dos_Mid_Space.Size = New System.Drawing.Size(129, 22)
        Me.txt_Dos_Mid_Space.TabIndex = 9
        '
        'lblRight_space
        '
        Me.lblRight_space.Location = New System.Drawing.Point(8, 148)
        Me.lblRight_space.Name = "lblRight_space"
        Me.lblRight_space.Size = New System.Drawing.Size(125, 24)
        Me.lblRight_space.TabIndex = 10
        Me.lblRight_space.Text = "Right Space :"
        '
        'txt_Dos_Right_space
        '
        Me.txt_Dos_Right_space.Location = New System.Drawing.Point(137, 148)
        Me.txt_Dos_Right_space.Name = "txt_Dos_Right_space"
        Me.txt_Dos_Right_space.Size = New System.Drawing.Size(129, 22)
        Me.txt_Dos_Right_space.TabIndex = 11
        '
        'lblColumn_Header_Width
        '
        Me.lblColumn_Header_Width.Location = New System.Drawing.Point(8, 176)
        Me.lblColumn_Header_Width.Name = "lblColumn_Header_Width"
        Me.lblColumn_Header_Width.Size = New System.Drawing.Size(125, 24)
        Me.lblColumn_Header_Width.TabIndex = 12
        Me.lblColumn_Header_Width.Text = "Column Header Width :"
        '
        'txt_Dos_Column_Header_Width
        '
        Me.txt_Dos_Column_Header_Width.Location = New System.Drawing.Point(137, 176)
        Me.txt_Dos_Column_Header_Width.Name = "txt_Dos_Column_Header_Width"
        Me.txt_Dos_Column_Header_Width.Size = New System.Drawing.Size(129, 22)
        Me.txt_Dos_Column_Header_Width.TabIndex = 13
        '
        'lblColumn_Header_Value
        '
        Me.lblColumn_Header_Value.Location = New System.Drawing.Point(8, 204)
        Me.lblColumn_Header_Value.Name = "lblColumn_Header_Value"
        Me.lblColumn_Header_Value.Size = New System.Drawing.Size(125, 24)
        Me.lblColumn_Header_Value.TabIndex = 14
        Me.lblColumn_Header_Value.Text = "Column Value Width :"
        '
        'txt_Dos_Column_Value_width
        '
        Me.txt_Dos_Column_Value_width.Location = New System.Drawing.Point(137, 204)
        Me.txt_Dos_Column_Value_width.Name = "txt_Dos_Column_Value_width"
        Me.txt_Dos_Column_Value_width.Size = New System.Drawing.Size(129, 22)
        Me.txt_Dos_Column_Value_width.TabIndex = 15
        '
        'lblFeed_Bottom_line
        '
        Me.lblFeed_Bottom_line.Location = New System.Drawing.Point(8, 232)
        Me.lblFeed_Bottom_line.Name = "lblFeed_Bottom_line"
        Me.lblFeed_Bottom_line.Size = New System.Drawing.Size(125, 24)
        Me.lblFeed_Bottom_line.TabIndex = 16
        Me.lblFeed_Bottom_line.Text = "Bottom Space :"
        '
        'txt_Dos_Bottom_space
        '
        Me.txt_Dos_Bottom_space.Location = New System.Drawing.Point(137, 232)
        Me.txt_Dos_Bottom_space.Name = "txt_Dos_Bottom_space"
        Me.txt_Dos_Bottom_space.Size = New System.Drawing.Size(129, 22)
        Me.txt_Dos_Bottom_space.TabIndex = 17
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.lblDos_Slip_Caption)
        Me.TabPage5.Controls.Add(Me.txtDos_Slip_No_Caption)
        Me.TabPage5.Controls.Add(Me.lblNet_weight_Text)
        Me.TabPage5.Controls.Add(Me.txt_Dos_Net_Wt_Caption)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(572, 354)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.Text = "Page 3"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'lblDos_Slip_Caption
        '
        Me.lblDos_Slip_Caption.Location = New System.Drawing.Point(8, 8)
        Me.lblDos_Slip_Caption.Name = "lblDos_Slip_Caption"
        Me.lblDos_Slip_Caption.Size = New System.Drawing.Size(133, 24)
        Me.lblDos_Slip_Caption.TabIndex = 0
        Me.lblDos_Slip_Caption.Text = "Lable Slip No :"
        '
        'txtDos_Slip_No_Caption
        '
        Me.txtDos_Slip_No_Caption.Location = New System.Drawing.Point(145, 8)
        Me.txtDos_Slip_No_Caption.Name = "txtDos_Slip_No_Caption"
        Me.txtDos_Slip_No_Caption.Size = New System.Drawing.Size(137, 22)
        Me.txtDos_Slip_No_Caption.TabIndex = 1
        '
        'lblNet_weight_Text
        '
        Me.lblNet_weight_Text.Location = New System.Drawing.Point(8, 36)
        Me.lblNet_weight_Text.Name = "lblNet_weight_Text"
        Me.lblNet_weight_Text.Size = New System.Drawing.Size(133, 24)
        Me.lblNet_weight_Text.TabIndex = 2
        Me.lblNet_weight_Text.Text = "Lable Net Wt :"
        '
        'txt_Dos_Net_Wt_Caption
        '
        Me.txt_Dos_Net_Wt_Caption.Location = New System.Drawing.Point(145, 36)
        Me.txt_Dos_Net_Wt_Caption.Name = "txt_Dos_Net_Wt_Caption"
        Me.txt_Dos_Net_Wt_Caption.Size = New System.Drawing.Size(137, 22)
        Me.txt_Dos_Net_Wt_Caption.TabIndex = 3
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.chk_Dos_Print_Price)
        Me.TabPage10.Controls.Add(Me.chk_Dos_Print_Amount)
        Me.TabPage10.Controls.Add(Me.chk_Dos_Print_Deduction)
        Me.TabPage10.Controls.Add(Me.chk_Dos_Print_Final_Wt)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(572, 354)
        Me.TabPage10.TabIndex = 3
        Me.TabPage10.AutoScroll = True
        Me.TabPage10.Text = "Page 4"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Price
        '
        Me.chk_Dos_Print_Price.Location = New System.Drawing.Point(8, 8)
        Me.chk_Dos_Print_Price.Name = "chk_Dos_Print_Price"
        Me.chk_Dos_Print_Price.Size = New System.Drawing.Size(274, 24)
        Me.chk_Dos_Print_Price.TabIndex = 0
        Me.chk_Dos_Print_Price.Text = "Dos Print Price"
        Me.chk_Dos_Print_Price.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Amount
        '
        Me.chk_Dos_Print_Amount.Location = New System.Drawing.Point(8, 36)
        Me.chk_Dos_Print_Amount.Name = "chk_Dos_Print_Amount"
        Me.chk_Dos_Print_Amount.Size = New System.Drawing.Size(274, 24)
        Me.chk_Dos_Print_Amount.TabIndex = 1
        Me.chk_Dos_Print_Amount.Text = "Dos Print Amount"
        Me.chk_Dos_Print_Amount.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Deduction
        '
        Me.chk_Dos_Print_Deduction.Location = New System.Drawing.Point(8, 64)
        Me.chk_Dos_Print_Deduction.Name = "chk_Dos_Print_Deduction"
        Me.chk_Dos_Print_Deduction.Size = New System.Drawing.Size(274, 24)
        Me.chk_Dos_Print_Deduction.TabIndex = 2
        Me.chk_Dos_Print_Deduction.Text = "Dos Print Deduction"
        Me.chk_Dos_Print_Deduction.UseVisualStyleBackColor = True
        '
        'chk_Dos_Print_Final_Wt
        '
        Me.chk_Dos_Print_Final_Wt.Location = New System.Drawing.Point(8, 92)
        Me.chk_Dos_Print_Final_Wt.Name = "chk_Dos_Print_Final_Wt"
        Me.chk_Dos_Print_Final_Wt.Size = New System.Drawing.Size(274, 24)
        Me.chk_Dos_Print_Final_Wt.TabIndex = 3
        Me.chk_Dos_Print_Final_Wt.Text = "Dos Print Final Wt"
        Me.chk_Dos_Print_Final_Wt.UseVisualStyleBackColor = True
        '
        'Grp_Sub_Windows_Printing
        '
        Me.Grp_Sub_Windows_Printing.Controls.Add(Me.GroupBox13)
        Me.Grp_Sub_Windows_Printing.Controls.Add(Me.GroupBox14)
        Me.Grp_Sub_Windows_Printing.Location = New System.Drawing.Point(8, 20)
        Me.Grp_Sub_Windows_Printing.Name = "Grp_Sub_Windows_Printing"
        Me.Grp_Sub_Windows_Printing.Size = New System.Drawing.Size(612, 470)
        Me.Grp_Sub_Windows_Printing.TabIndex = 1
        Me.Grp_Sub_Windows_Printing.Text = "Report Printing"
        Me.Grp_Sub_Windows_Printing.Visible = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label18)
        Me.GroupBox13.Controls.Add(Me.cmbPrint_Report_Name)
        Me.GroupBox13.Controls.Add(Me.btnBrowse_Report_Name)
        Me.GroupBox13.Location = New System.Drawing.Point(8, 20)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(294, 86)
        Me.GroupBox13.TabIndex = 0
        Me.GroupBox13.Text = "Print Report"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(8, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(135, 24)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Print Report Name :"
        '
        'cmbPrint_Report_Name
        '
        Me.cmbPrint_Report_Name.Location = New System.Drawing.Point(147, 20)
        Me.cmbPrint_Report_Name.Name = "cmbPrint_Report_Name"
        Me.cmbPrint_Report_Name.Size = New System.Drawing.Size(139, 22)
        Me.cmbPrint_Report_Name.TabIndex = 1
        '
        'btnBrowse_Report_Name
        '
        Me.btnBrowse_Report_Name.Location = New System.Drawing.Point(8, 48)
        Me.btnBrowse_Report_Name.Name = "btnBrowse_Report_Name"
        Me.btnBrowse_Report_Name.Size = New System.Drawing.Size(200, 28)
        Me.btnBrowse_Report_Name.TabIndex = 2
        Me.btnBrowse_Report_Name.Text = "Browse"
        Me.btnBrowse_Report_Name.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Label32)
        Me.GroupBox14.Controls.Add(Me.cmbExport_Report_Name)
        Me.GroupBox14.Controls.Add(Me.Button1)
        Me.GroupBox14.Location = New System.Drawing.Point(8, 110)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(294, 86)
        Me.GroupBox14.TabIndex = 1
        Me.GroupBox14.Text = "Export Report"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(8, 20)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(135, 24)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Export Report Name :"
        '
        'cmbExport_Report_Name
        '
        Me.cmbExport_Report_Name.Location = New System.Drawing.Point(147, 20)
        Me.cmbExport_Report_Name.Name = "cmbExport_Report_Name"
        Me.cmbExport_Report_Name.Size = New System.Drawing.Size(139, 22)
        Me.cmbExport_Report_Name.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 48)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(200, 28)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Refresh Report List"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Grp_Sub_Net_Printing
        '
        Me.Grp_Sub_Net_Printing.Controls.Add(Me.BtnNetPrintSetting)
        Me.Grp_Sub_Net_Printing.Location = New System.Drawing.Point(8, 20)
        Me.Grp_Sub_Net_Printing.Name = "Grp_Sub_Net_Printing"
        Me.Grp_Sub_Net_Printing.Size = New System.Drawing.Size(612, 470)
        Me.Grp_Sub_Net_Printing.TabIndex = 2
        Me.Grp_Sub_Net_Printing.Text = "Net Printing"
        Me.Grp_Sub_Net_Printing.Visible = False
        '
        'BtnNetPrintSetting
        '
        Me.BtnNetPrintSetting.Location = New System.Drawing.Point(8, 20)
        Me.BtnNetPrintSetting.Name = "BtnNetPrintSetting"
        Me.BtnNetPrintSetting.Size = New System.Drawing.Size(200, 28)
        Me.BtnNetPrintSetting.TabIndex = 0
        Me.BtnNetPrintSetting.Text = "Net Print Setting"
        Me.BtnNetPrintSetting.UseVisualStyleBackColor = True
        '
        'grpSub_Dotmatrix_DOS_Printing_Setup
        '
        Me.grpSub_Dotmatrix_DOS_Printing_Setup.Controls.Add(Me.btnDotmatrix_DOS_Printing_Setup)
        Me.grpSub_Dotmatrix_DOS_Printing_Setup.Location = New System.Drawing.Point(8, 20)
        Me.grpSub_Dotmatrix_DOS_Printing_Setup.Name = "grpSub_Dotmatrix_DOS_Printing_Setup"
        Me.grpSub_Dotmatrix_DOS_Printing_Setup.Size = New System.Drawing.Size(612, 470)
        Me.grpSub_Dotmatrix_DOS_Printing_Setup.TabIndex = 3
        Me.grpSub_Dotmatrix_DOS_Printing_Setup.Text = "Dotmatrix DOS Printing"
        Me.grpSub_Dotmatrix_DOS_Printing_Setup.Visible = False
        '
        'btnDotmatrix_DOS_Printing_Setup
        '
        Me.btnDotmatrix_DOS_Printing_Setup.Location = New System.Drawing.Point(8, 20)
        Me.btnDotmatrix_DOS_Printing_Setup.Name = "btnDotmatrix_DOS_Printing_Setup"
        Me.btnDotmatrix_DOS_Printing_Setup.Size = New System.Drawing.Size(200, 28)
        Me.btnDotmatrix_DOS_Printing_Setup.TabIndex = 0
        Me.btnDotmatrix_DOS_Printing_Setup.Text = "Dotmatrix DOS Printing Setup"
        Me.btnDotmatrix_DOS_Printing_Setup.UseVisualStyleBackColor = True
        '
        'pnlWin_Print_Sub_Setting
        '
        Me.pnlWin_Print_Sub_Setting.Location = New System.Drawing.Point(8, 8)
        Me.pnlWin_Print_Sub_Setting.Name = "pnlWin_Print_Sub_Setting"
        Me.pnlWin_Print_Sub_Setting.Size = New System.Drawing.Size(628, 500)
        Me.pnlWin_Print_Sub_Setting.TabIndex = 1
        Me.pnlWin_Print_Sub_Setting.Visible = False
        '
        'pnlPrinter_Type
        '
        Me.pnlPrinter_Type.Controls.Add(Me.Label8)
        Me.pnlPrinter_Type.Controls.Add(Me.cmbPaperSize)
        Me.pnlPrinter_Type.Controls.Add(Me.txtCustome_Paper_Size)
        Me.pnlPrinter_Type.Controls.Add(Me.btnCreate_Paper_Size)
        Me.pnlPrinter_Type.Controls.Add(Me.pr_paper)
        Me.pnlPrinter_Type.Controls.Add(Me.chk_Select_Automatically_Default_Printer_Paper_Size)
        Me.pnlPrinter_Type.Controls.Add(Me.GroupBox7)
        Me.pnlPrinter_Type.Location = New System.Drawing.Point(644, 8)
        Me.pnlPrinter_Type.Name = "pnlPrinter_Type"
        Me.pnlPrinter_Type.Size = New System.Drawing.Size(310, 278)
        Me.pnlPrinter_Type.TabIndex = 2
        Me.pnlPrinter_Type.AutoScroll = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(143, 24)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Paper Size :"
        '
        'cmbPaperSize
        '
        Me.cmbPaperSize.Items.AddRange(New Object() {"Default", "8x4", "8x5", "8x6", "8x7", "8x8", "8x9", "9x4", "9x5", "9x6", "9x7", "9x8", "9x9", "A4", "A5", "A6", "Letter", "Legal", "Label 56x75 mm (2.2x3.0 in)", "2x2", "2x3", "2x4", "2x5", "2x6", "3x2", "3x3", "3x4", "3x5", "3x6", "Custome_Paper_Size"})
        Me.cmbPaperSize.Location = New System.Drawing.Point(155, 8)
        Me.cmbPaperSize.Name = "cmbPaperSize"
        Me.cmbPaperSize.Size = New System.Drawing.Size(147, 22)
        Me.cmbPaperSize.TabIndex = 1
        '
        'txtCustome_Paper_Size
        '
        Me.txtCustome_Paper_Size.Location = New System.Drawing.Point(8, 36)
        Me.txtCustome_Paper_Size.Name = "txtCustome_Paper_Size"
        Me.txtCustome_Paper_Size.Size = New System.Drawing.Size(294, 22)
        Me.txtCustome_Paper_Size.TabIndex = 2
        Me.txtCustome_Paper_Size.Visible = False
        '
        'btnCreate_Paper_Size
        '
        Me.btnCreate_Paper_Size.Location = New System.Drawing.Point(8, 64)
        Me.btnCreate_Paper_Size.Name = "btnCreate_Paper_Size"
        Me.btnCreate_Paper_Size.Size = New System.Drawing.Size(200, 28)
        Me.btnCreate_Paper_Size.TabIndex = 3
        Me.btnCreate_Paper_Size.Text = "Create Paper Size"
        Me.btnCreate_Paper_Size.UseVisualStyleBackColor = True
        '
        'pr_paper
        '
        Me.pr_paper.Location = New System.Drawing.Point(8, 96)
        Me.pr_paper.Name = "pr_paper"
        Me.pr_paper.Size = New System.Drawing.Size(294, 18)
        Me.pr_paper.TabIndex = 4
        Me.pr_paper.Visible = False
        '
        'chk_Select_Automatically_Default_Printer_Paper_Size
        '
        Me.chk_Select_Automatically_Default_Printer_Paper_Size.Location = New System.Drawing.Point(8, 118)
        Me.chk_Select_Automatically_Default_Printer_Paper_Size.Name = "chk_Select_Automatically_Default_Printer_Paper_Size"
        Me.chk_Select_Automatically_Default_Printer_Paper_Size.Size = New System.Drawing.Size(294, 36)
        Me.chk_Select_Automatically_Default_Printer_Paper_Size.TabIndex = 5
        Me.chk_Select_Automatically_Default_Printer_Paper_Size.Text = "Select Automatically Default Printer Paper Size"
        Me.chk_Select_Automatically_Default_Printer_Paper_Size.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Controls.Add(Me.cmbPrinter_Name_FirstWt)
        Me.GroupBox7.Controls.Add(Me.Label5)
        Me.GroupBox7.Controls.Add(Me.cmbPrinter_Name_SecondWt)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.CmbPrinter)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 158)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(294, 110)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.Text = "Printer"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(135, 24)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Printer First Weight :"
        '
        'cmbPrinter_Name_FirstWt
        '
        Me.cmbPrinter_Name_FirstWt.Location = New System.Drawing.Point(147, 20)
        Me.cmbPrinter_Name_FirstWt.Name = "cmbPrinter_Name_FirstWt"
        Me.cmbPrinter_Name_FirstWt.Size = New System.Drawing.Size(139, 22)
        Me.cmbPrinter_Name_FirstWt.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(135, 24)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Printer Second Weight :"
        '
        'cmbPrinter_Name_SecondWt
        '
        Me.cmbPrinter_Name_SecondWt.Location = New System.Drawing.Point(147, 48)
        Me.cmbPrinter_Name_SecondWt.Name = "cmbPrinter_Name_SecondWt"
        Me.cmbPrinter_Name_SecondWt.Size = New System.Drawing.Size(139, 22)
        Me.cmbPrinter_Name_SecondWt.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(135, 24)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Printer :"
        Me.Label2.Visible = False
        '
        'CmbPrinter
        '
        Me.CmbPrinter.Items.AddRange(New Object() {"Default"})
        Me.CmbPrinter.Location = New System.Drawing.Point(147, 76)
        Me.CmbPrinter.Name = "CmbPrinter"
        Me.CmbPrinter.Size = New System.Drawing.Size(139, 22)
        Me.CmbPrinter.TabIndex = 5
        Me.CmbPrinter.Visible = False
        '
        'pnlTest_Print
        '
        Me.pnlTest_Print.Controls.Add(Me.btnPrint)
        Me.pnlTest_Print.Location = New System.Drawing.Point(644, 290)
        Me.pnlTest_Print.Name = "pnlTest_Print"
        Me.pnlTest_Print.Size = New System.Drawing.Size(310, 46)
        Me.pnlTest_Print.TabIndex = 3
        Me.pnlTest_Print.AutoScroll = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(8, 8)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(200, 28)
        Me.btnPrint.TabIndex = 0
        Me.btnPrint.Text = "Test Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnDesign_Print
        '
        Me.btnDesign_Print.Location = New System.Drawing.Point(644, 340)
        Me.btnDesign_Print.Name = "btnDesign_Print"
        Me.btnDesign_Print.Size = New System.Drawing.Size(200, 28)
        Me.btnDesign_Print.TabIndex = 4
        Me.btnDesign_Print.Text = "Design Print"
        Me.btnDesign_Print.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(644, 372)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(156, 24)
        Me.Label24.TabIndex = 5
        Me.Label24.Text = "Feed Blank Line :"
        '
        'txtFeed_Blank_Line
        '
        Me.txtFeed_Blank_Line.Location = New System.Drawing.Point(804, 372)
        Me.txtFeed_Blank_Line.Name = "txtFeed_Blank_Line"
        Me.txtFeed_Blank_Line.Size = New System.Drawing.Size(150, 22)
        Me.txtFeed_Blank_Line.TabIndex = 6
        '
        'chkTicket_Print_Not_Require
        '
        Me.chkTicket_Print_Not_Require.Location = New System.Drawing.Point(644, 400)
        Me.chkTicket_Print_Not_Require.Name = "chkTicket_Print_Not_Require"
        Me.chkTicket_Print_Not_Require.Size = New System.Drawing.Size(310, 24)
        Me.chkTicket_Print_Not_Require.TabIndex = 7
        Me.chkTicket_Print_Not_Require.Text = "Ticket Print Not Require"
        Me.chkTicket_Print_Not_Require.UseVisualStyleBackColor = True
        '
        'chkTicket_First_Print_Not_Require
        '
        Me.chkTicket_First_Print_Not_Require.Location = New System.Drawing.Point(644, 428)
        Me.chkTicket_First_Print_Not_Require.Name = "chkTicket_First_Print_Not_Require"
        Me.chkTicket_First_Print_Not_Require.Size = New System.Drawing.Size(310, 24)
        Me.chkTicket_First_Print_Not_Require.TabIndex = 8
        Me.chkTicket_First_Print_Not_Require.Text = "Ticket First Print Not Require"
        Me.chkTicket_First_Print_Not_Require.UseVisualStyleBackColor = True
        '
        'chk_Print_User_Name
        '
        Me.chk_Print_User_Name.Location = New System.Drawing.Point(644, 456)
        Me.chk_Print_User_Name.Name = "chk_Print_User_Name"
        Me.chk_Print_User_Name.Size = New System.Drawing.Size(310, 24)
        Me.chk_Print_User_Name.TabIndex = 9
        Me.chk_Print_User_Name.Text = "Print User Name"
        Me.chk_Print_User_Name.UseVisualStyleBackColor = True
        '
        'chkRestrict_Copy
        '
        Me.chkRestrict_Copy.Location = New System.Drawing.Point(644, 484)
        Me.chkRestrict_Copy.Name = "chkRestrict_Copy"
        Me.chkRestrict_Copy.Size = New System.Drawing.Size(310, 24)
        Me.chkRestrict_Copy.TabIndex = 10
        Me.chkRestrict_Copy.Text = "Restrict Copy"
        Me.chkRestrict_Copy.UseVisualStyleBackColor = True
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.GroupBox19)
        Me.TabPage17.Controls.Add(Me.chk_Print_Duplicate_Lable_On_Re_Printing)
        Me.TabPage17.Controls.Add(Me.txtLable_On_Duplicate_Print)
        Me.TabPage17.Controls.Add(Me.chkActive_Second_Weight_Print_in_Same_Paper_Dordarel)
        Me.TabPage17.Location = New System.Drawing.Point(4, 22)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Size = New System.Drawing.Size(964, 514)
        Me.TabPage17.TabIndex = 1
        Me.TabPage17.AutoScroll = True
        Me.TabPage17.Text = "Print Copy"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.chkAsk_To_User_For_Print_Another_Copy)
        Me.GroupBox19.Controls.Add(Me.chkAsk_To_User_For_Print_1st_2nd_Wt_Copy)
        Me.GroupBox19.Controls.Add(Me.chkAsk_To_User_For_Enter_No_Of_Print_Copy)
        Me.GroupBox19.Controls.Add(Me.Label40)
        Me.GroupBox19.Controls.Add(Me.txtFirst_Wt_Print_No_Of_Copy)
        Me.GroupBox19.Controls.Add(Me.Label41)
        Me.GroupBox19.Controls.Add(Me.txtSecond_Wt_Print_No_Of_Copy)
        Me.GroupBox19.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(310, 166)
        Me.GroupBox19.TabIndex = 0
        Me.GroupBox19.Text = "Print Copy"
        '
        'chkAsk_To_User_For_Print_Another_Copy
        '
        Me.chkAsk_To_User_For_Print_Another_Copy.Location = New System.Drawing.Point(8, 20)
        Me.chkAsk_To_User_For_Print_Another_Copy.Name = "chkAsk_To_User_For_Print_Another_Copy"
        Me.chkAsk_To_User_For_Print_Another_Copy.Size = New System.Drawing.Size(294, 24)
        Me.chkAsk_To_User_For_Print_Another_Copy.TabIndex = 0
        Me.chkAsk_To_User_For_Print_Another_Copy.Text = "Ask To User For Print Another Copy"
        Me.chkAsk_To_User_For_Print_Another_Copy.UseVisualStyleBackColor = True
        '
        'chkAsk_To_User_For_Print_1st_2nd_Wt_Copy
        '
        Me.chkAsk_To_User_For_Print_1st_2nd_Wt_Copy.Location = New System.Drawing.Point(8, 48)
        Me.chkAsk_To_User_For_Print_1st_2nd_Wt_Copy.Name = "chkAsk_To_User_For_Print_1st_2nd_Wt_Copy"
        Me.chkAsk_To_User_For_Print_1st_2nd_Wt_Copy.Size = New System.Drawing.Size(294, 24)
        Me.chkAsk_To_User_For_Print_1st_2nd_Wt_Copy.TabIndex = 1
        Me.chkAsk_To_User_For_Print_1st_2nd_Wt_Copy.Text = "Ask To User For Print 1st 2nd Wt Copy"
        Me.chkAsk_To_User_For_Print_1st_2nd_Wt_Copy.UseVisualStyleBackColor = True
        '
        'chkAsk_To_User_For_Enter_No_Of_Print_Copy
        '
        Me.chkAsk_To_User_For_Enter_No_Of_Print_Copy.Location = New System.Drawing.Point(8, 76)
        Me.chkAsk_To_User_For_Enter_No_Of_Print_Copy.Name = "chkAsk_To_User_For_Enter_No_Of_Print_Copy"
        Me.chkAsk_To_User_For_Enter_No_Of_Print_Copy.Size = New System.Drawing.Size(294, 24)
        Me.chkAsk_To_User_For_Enter_No_Of_Print_Copy.TabIndex = 2
        Me.chkAsk_To_User_For_Enter_No_Of_Print_Copy.Text = "Ask To User For Enter No Of Print Copy"
        Me.chkAsk_To_User_For_Enter_No_Of_Print_Copy.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(8, 104)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(143, 24)
        Me.Label40.TabIndex = 3
        Me.Label40.Text = "First Weight No Of Copy :"
        '
        'txtFirst_Wt_Print_No_Of_Copy
        '
        Me.txtFirst_Wt_Print_No_Of_Copy.Location = New System.Drawing.Point(155, 104)
        Me.txtFirst_Wt_Print_No_Of_Copy.Name = "txtFirst_Wt_Print_No_Of_Copy"
        Me.txtFirst_Wt_Print_No_Of_Copy.Size = New System.Drawing.Size(147, 22)
        Me.txtFirst_Wt_Print_No_Of_Copy.TabIndex = 4
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(8, 132)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(143, 24)
        Me.Label41.TabIndex = 5
        Me.Label41.Text = "Second Weight No Of Copy :"
        '
        'txtSecond_Wt_Print_No_Of_Copy
        '
        Me.txtSecond_Wt_Print_No_Of_Copy.Location = New System.Drawing.Point(155, 132)
        Me.txtSecond_Wt_Print_No_Of_Copy.Name = "txtSecond_Wt_Print_No_Of_Copy"
        Me.txtSecond_Wt_Print_No_Of_Copy.Size = New System.Drawing.Size(147, 22)
        Me.txtSecond_Wt_Print_No_Of_Copy.TabIndex = 6
        '
        'chk_Print_Duplicate_Lable_On_Re_Printing
        '
        Me.chk_Print_Duplicate_Lable_On_Re_Printing.Location = New System.Drawing.Point(8, 178)
        Me.chk_Print_Duplicate_Lable_On_Re_Printing.Name = "chk_Print_Duplicate_Lable_On_Re_Printing"
        Me.chk_Print_Duplicate_Lable_On_Re_Printing.Size = New System.Drawing.Size(216, 24)
        Me.chk_Print_Duplicate_Lable_On_Re_Printing.TabIndex = 1
        Me.chk_Print_Duplicate_Lable_On_Re_Printing.Text = "Print Duplicate Label On Re-Printing :"
        Me.chk_Print_Duplicate_Lable_On_Re_Printing.UseVisualStyleBackColor = True
        '
        'txtLable_On_Duplicate_Print
        '
        Me.txtLable_On_Duplicate_Print.Location = New System.Drawing.Point(228, 178)
        Me.txtLable_On_Duplicate_Print.Name = "txtLable_On_Duplicate_Print"
        Me.txtLable_On_Duplicate_Print.Size = New System.Drawing.Size(90, 22)
        Me.txtLable_On_Duplicate_Print.TabIndex = 2
        '
        'chkActive_Second_Weight_Print_in_Same_Paper_Dordarel
        '
        Me.chkActive_Second_Weight_Print_in_Same_Paper_Dordarel.Location = New System.Drawing.Point(8, 206)
        Me.chkActive_Second_Weight_Print_in_Same_Paper_Dordarel.Name = "chkActive_Second_Weight_Print_in_Same_Paper_Dordarel"
        Me.chkActive_Second_Weight_Print_in_Same_Paper_Dordarel.Size = New System.Drawing.Size(310, 24)
        Me.chkActive_Second_Weight_Print_in_Same_Paper_Dordarel.TabIndex = 3
        Me.chkActive_Second_Weight_Print_in_Same_Paper_Dordarel.Text = "Active Second Weight Print In Same Paper"
        Me.chkActive_Second_Weight_Print_in_Same_Paper_Dordarel.UseVisualStyleBackColor = True
        '
        'Grp_Auto_Backup
        '
        Me.Grp_Auto_Backup.Controls.Add(Me.chk_Auto_Backup_Database_Facility)
        Me.Grp_Auto_Backup.Controls.Add(Me.lbl_Source_Path)
        Me.Grp_Auto_Backup.Controls.Add(Me.txt_Auto_Backup_Source_Path)
        Me.Grp_Auto_Backup.Controls.Add(Me.lbl_Destination_Path)
        Me.Grp_Auto_Backup.Controls.Add(Me.txt_Auto_Backup_Destination_Path)
        Me.Grp_Auto_Backup.Controls.Add(Me.btn_Destination_Path)
        Me.Grp_Auto_Backup.Controls.Add(Me.pnl_Sub_Access_Backup)
        Me.Grp_Auto_Backup.Location = New System.Drawing.Point(206, 56)
        Me.Grp_Auto_Backup.Name = "Grp_Auto_Backup"
        Me.Grp_Auto_Backup.Size = New System.Drawing.Size(988, 596)
        Me.Grp_Auto_Backup.TabIndex = 7
        Me.Grp_Auto_Backup.Text = "Auto Backup"
        Me.Grp_Auto_Backup.Visible = False
        '
        'chk_Auto_Backup_Database_Facility
        '
        Me.chk_Auto_Backup_Database_Facility.Location = New System.Drawing.Point(8, 20)
        Me.chk_Auto_Backup_Database_Facility.Name = "chk_Auto_Backup_Database_Facility"
        Me.chk_Auto_Backup_Database_Facility.Size = New System.Drawing.Size(318, 24)
        Me.chk_Auto_Backup_Database_Facility.TabIndex = 0
        Me.chk_Auto_Backup_Database_Facility.Text = "Active Auto Backup DataBase Facility"
        Me.chk_Auto_Backup_Database_Facility.UseVisualStyleBackColor = True
        '
        'lbl_Source_Path
        '
        Me.lbl_Source_Path.Location = New System.Drawing.Point(8, 48)
        Me.lbl_Source_Path.Name = "lbl_Source_Path"
        Me.lbl_Source_Path.Size = New System.Drawing.Size(318, 24)
        Me.lbl_Source_Path.TabIndex = 1
        Me.lbl_Source_Path.Text = "Source Path :"
        '
        'txt_Auto_Backup_Source_Path
        '
        Me.txt_Auto_Backup_Source_Path.Location = New System.Drawing.Point(8, 76)
        Me.txt_Auto_Backup_Source_Path.Name = "txt_Auto_Backup_Source_Path"
        Me.txt_Auto_Backup_Source_Path.Size = New System.Drawing.Size(318, 22)
        Me.txt_Auto_Backup_Source_Path.TabIndex = 2
        '
        'lbl_Destination_Path
        '
        Me.lbl_Destination_Path.Location = New System.Drawing.Point(8, 104)
        Me.lbl_Destination_Path.Name = "lbl_Destination_Path"
        Me.lbl_Destination_Path.Size = New System.Drawing.Size(318, 24)
        Me.lbl_Destination_Path.TabIndex = 3
        Me.lbl_Destination_Path.Text = "Destination Path :"
        '
        'txt_Auto_Backup_Destination_Path
        '
        Me.txt_Auto_Backup_Destination_Path.Location = New System.Drawing.Point(8, 132)
        Me.txt_Auto_Backup_Destination_Path.Name = "txt_Auto_Backup_Destination_Path"
        Me.txt_Auto_Backup_Destination_Path.Size = New System.Drawing.Size(318, 22)
        Me.txt_Auto_Backup_Destination_Path.TabIndex = 4
        '
        'btn_Destination_Path
        '
        Me.btn_Destination_Path.Location = New System.Drawing.Point(8, 160)
        Me.btn_Destination_Path.Name = "btn_Destination_Path"
        Me.btn_Destination_Path.Size = New System.Drawing.Size(200, 28)
        Me.btn_Destination_Path.TabIndex = 5
        Me.btn_Destination_Path.Text = "Browse"
        Me.btn_Destination_Path.UseVisualStyleBackColor = True
        '
        'pnl_Sub_Access_Backup
        '
        Me.pnl_Sub_Access_Backup.Controls.Add(Me.Label13)
        Me.pnl_Sub_Access_Backup.Location = New System.Drawing.Point(8, 192)
        Me.pnl_Sub_Access_Backup.Name = "pnl_Sub_Access_Backup"
        Me.pnl_Sub_Access_Backup.Size = New System.Drawing.Size(318, 42)
        Me.pnl_Sub_Access_Backup.TabIndex = 6
        Me.pnl_Sub_Access_Backup.AutoScroll = True
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(302, 24)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Access Database Backup"
        '
        'GrpSystem
        '
        Me.GrpSystem.Controls.Add(Me.Grp_Sub_Admin_Setting)
        Me.GrpSystem.Controls.Add(Me.Grp_Sub_LAN_Setting)
        Me.GrpSystem.Controls.Add(Me.GroupBox3)
        Me.GrpSystem.Controls.Add(Me.GroupBox4)
        Me.GrpSystem.Controls.Add(Me.lblExe_Vesrion)
        Me.GrpSystem.Location = New System.Drawing.Point(206, 56)
        Me.GrpSystem.Name = "GrpSystem"
        Me.GrpSystem.Size = New System.Drawing.Size(988, 596)
        Me.GrpSystem.TabIndex = 8
        Me.GrpSystem.Text = "System"
        Me.GrpSystem.Visible = False
        '
        'Grp_Sub_Admin_Setting
        '
        Me.Grp_Sub_Admin_Setting.Controls.Add(Me.chkApplication_Initialize)
        Me.Grp_Sub_Admin_Setting.Controls.Add(Me.btnReset)
        Me.Grp_Sub_Admin_Setting.Controls.Add(Me.btnReset_Field)
        Me.Grp_Sub_Admin_Setting.Controls.Add(Me.btnImport)
        Me.Grp_Sub_Admin_Setting.Controls.Add(Me.btnImport_Data)
        Me.Grp_Sub_Admin_Setting.Controls.Add(Me.btnDEP_Off_ForWin7)
        Me.Grp_Sub_Admin_Setting.Location = New System.Drawing.Point(8, 20)
        Me.Grp_Sub_Admin_Setting.Name = "Grp_Sub_Admin_Setting"
        Me.Grp_Sub_Admin_Setting.Size = New System.Drawing.Size(318, 214)
        Me.Grp_Sub_Admin_Setting.TabIndex = 0
        Me.Grp_Sub_Admin_Setting.Text = "Admin Setting"
        '
        'chkApplication_Initialize
        '
        Me.chkApplication_Initialize.Location = New System.Drawing.Point(8, 20)
        Me.chkApplication_Initialize.Name = "chkApplication_Initialize"
        Me.chkApplication_Initialize.Size = New System.Drawing.Size(302, 24)
        Me.chkApplication_Initialize.TabIndex = 0
        Me.chkApplication_Initialize.Text = "Application Initialize Require"
        Me.chkApplication_Initialize.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(8, 48)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(200, 28)
        Me.btnReset.TabIndex = 1
        Me.btnReset.Text = "&Reset Menu"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'btnReset_Field
        '
        Me.btnReset_Field.Location = New System.Drawing.Point(8, 80)
        Me.btnReset_Field.Name = "btnReset_Field"
        Me.btnReset_Field.Size = New System.Drawing.Size(200, 28)
        Me.btnReset_Field.TabIndex = 2
        Me.btnReset_Field.Text = "&Reset Field Setting"
        Me.btnReset_Field.UseVisualStyleBackColor = True
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(8, 112)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(200, 28)
        Me.btnImport.TabIndex = 3
        Me.btnImport.Text = "Import Indicator Setting"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'btnImport_Data
        '
        Me.btnImport_Data.Location = New System.Drawing.Point(8, 144)
        Me.btnImport_Data.Name = "btnImport_Data"
        Me.btnImport_Data.Size = New System.Drawing.Size(200, 28)
        Me.btnImport_Data.TabIndex = 4
        Me.btnImport_Data.Text = "Import Data"
        Me.btnImport_Data.UseVisualStyleBackColor = True
        '
        'btnDEP_Off_ForWin7
        '
        Me.btnDEP_Off_ForWin7.Location = New System.Drawing.Point(8, 176)
        Me.btnDEP_Off_ForWin7.Name = "btnDEP_Off_ForWin7"
        Me.btnDEP_Off_ForWin7.Size = New System.Drawing.Size(200, 28)
        Me.btnDEP_Off_ForWin7.TabIndex = 5
        Me.btnDEP_Off_ForWin7.Text = "DEP Off For Win7"
        Me.btnDEP_Off_ForWin7.UseVisualStyleBackColor = True
        '
        'Grp_Sub_LAN_Setting
        '
        Me.Grp_Sub_LAN_Setting.Controls.Add(Me.lblWeighbridge_Name)
        Me.Grp_Sub_LAN_Setting.Controls.Add(Me.cmbWeighbridge_Name)
        Me.Grp_Sub_LAN_Setting.Controls.Add(Me.btnSave_Name)
        Me.Grp_Sub_LAN_Setting.Controls.Add(Me.lblIndicatore_Name)
        Me.Grp_Sub_LAN_Setting.Controls.Add(Me.cmbLocal_Indicator_Name)
        Me.Grp_Sub_LAN_Setting.Controls.Add(Me.btnSave_Indicator_Name)
        Me.Grp_Sub_LAN_Setting.Location = New System.Drawing.Point(8, 238)
        Me.Grp_Sub_LAN_Setting.Name = "Grp_Sub_LAN_Setting"
        Me.Grp_Sub_LAN_Setting.Size = New System.Drawing.Size(318, 146)
        Me.Grp_Sub_LAN_Setting.TabIndex = 1
        Me.Grp_Sub_LAN_Setting.Text = "LAN Setting"
        '
        'lblWeighbridge_Name
        '
        Me.lblWeighbridge_Name.Location = New System.Drawing.Point(8, 20)
        Me.lblWeighbridge_Name.Name = "lblWeighbridge_Name"
        Me.lblWeighbridge_Name.Size = New System.Drawing.Size(148, 24)
        Me.lblWeighbridge_Name.TabIndex = 0
        Me.lblWeighbridge_Name.Text = "Weighbridge Name:"
        '
        'cmbWeighbridge_Name
        '
        Me.cmbWeighbridge_Name.Location = New System.Drawing.Point(160, 20)
        Me.cmbWeighbridge_Name.Name = "cmbWeighbridge_Name"
        Me.cmbWeighbridge_Name.Size = New System.Drawing.Size(150, 22)
        Me.cmbWeighbridge_Name.TabIndex = 1
        '
        'btnSave_Name
        '
        Me.btnSave_Name.Location = New System.Drawing.Point(8, 48)
        Me.btnSave_Name.Name = "btnSave_Name"
        Me.btnSave_Name.Size = New System.Drawing.Size(200, 28)
        Me.btnSave_Name.TabIndex = 2
        Me.btnSave_Name.Text = "Ok"
        Me.btnSave_Name.UseVisualStyleBackColor = True
        '
        'lblIndicatore_Name
        '
        Me.lblIndicatore_Name.Location = New System.Drawing.Point(8, 80)
        Me.lblIndicatore_Name.Name = "lblIndicatore_Name"
        Me.lblIndicatore_Name.Size = New System.Drawing.Size(148, 24)
        Me.lblIndicatore_Name.TabIndex = 3
        Me.lblIndicatore_Name.Text = "Indicator Name :"
        '
        'cmbLocal_Indicator_Name
        '
        Me.cmbLocal_Indicator_Name.Location = New System.Drawing.Point(160, 80)
        Me.cmbLocal_Indicator_Name.Name = "cmbLocal_Indicator_Name"
        Me.cmbLocal_Indicator_Name.Size = New System.Drawing.Size(150, 22)
        Me.cmbLocal_Indicator_Name.TabIndex = 4
        '
        'btnSave_Indicator_Name
        '
        Me.btnSave_Indicator_Name.Location = New System.Drawing.Point(8, 108)
        Me.btnSave_Indicator_Name.Name = "btnSave_Indicator_Name"
        Me.btnSave_Indicator_Name.Size = New System.Drawing.Size(200, 28)
        Me.btnSave_Indicator_Name.TabIndex = 5
        Me.btnSave_Indicator_Name.Text = "Ok"
        Me.btnSave_Indicator_Name.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnSystem_Info)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 388)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(318, 58)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.Text = "System"
        '
        'btnSystem_Info
        '
        Me.btnSystem_Info.Location = New System.Drawing.Point(8, 20)
        Me.btnSystem_Info.Name = "btnSystem_Info"
        Me.btnSystem_Info.Size = New System.Drawing.Size(200, 28)
        Me.btnSystem_Info.TabIndex = 0
        Me.btnSystem_Info.Text = "System Info"
        Me.btnSystem_Info.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnBackup_All_Setting_In_XML)
        Me.GroupBox4.Controls.Add(Me.btnRestore_All_Setting_In_XML)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 450)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(318, 90)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.Text = "Setting Backup"
        '
        'btnBackup_All_Setting_In_XML
        '
        Me.btnBackup_All_Setting_In_XML.Location = New System.Drawing.Point(8, 20)
        Me.btnBackup_All_Setting_In_XML.Name = "btnBackup_All_Setting_In_XML"
        Me.btnBackup_All_Setting_In_XML.Size = New System.Drawing.Size(200, 28)
        Me.btnBackup_All_Setting_In_XML.TabIndex = 0
        Me.btnBackup_All_Setting_In_XML.Text = "Backup All Setting In XML"
        Me.btnBackup_All_Setting_In_XML.UseVisualStyleBackColor = True
        '
        'btnRestore_All_Setting_In_XML
        '
        Me.btnRestore_All_Setting_In_XML.Location = New System.Drawing.Point(8, 52)
        Me.btnRestore_All_Setting_In_XML.Name = "btnRestore_All_Setting_In_XML"
        Me.btnRestore_All_Setting_In_XML.Size = New System.Drawing.Size(200, 28)
        Me.btnRestore_All_Setting_In_XML.TabIndex = 1
        Me.btnRestore_All_Setting_In_XML.Text = "Restore All Setting From XML"
        Me.btnRestore_All_Setting_In_XML.UseVisualStyleBackColor = True
        '
        'lblExe_Vesrion
        '
        Me.lblExe_Vesrion.Location = New System.Drawing.Point(8, 544)
        Me.lblExe_Vesrion.Name = "lblExe_Vesrion"
        Me.lblExe_Vesrion.Size = New System.Drawing.Size(318, 24)
        Me.lblExe_Vesrion.TabIndex = 4
        Me.lblExe_Vesrion.Text = "Exe Version"
        '
        'GrpPDF_Export
        '
        Me.GrpPDF_Export.Controls.Add(Me.chkActive_Ticket_Export_In_PDF)
        Me.GrpPDF_Export.Controls.Add(Me.Label3)
        Me.GrpPDF_Export.Controls.Add(Me.txtExport_PDF_File_Path)
        Me.GrpPDF_Export.Controls.Add(Me.btnSelect_Export_PDF_File_Path)
        Me.GrpPDF_Export.Controls.Add(Me.chkActive_Auto_Store_PDF_File_in_Date_Wise_Folder)
        Me.GrpPDF_Export.Location = New System.Drawing.Point(206, 56)
        Me.GrpPDF_Export.Name = "GrpPDF_Export"
        Me.GrpPDF_Export.Size = New System.Drawing.Size(988, 596)
        Me.GrpPDF_Export.TabIndex = 9
        Me.GrpPDF_Export.Text = "PDF Export"
        Me.GrpPDF_Export.Visible = False
        '
        'chkActive_Ticket_Export_In_PDF
        '
        Me.chkActive_Ticket_Export_In_PDF.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Ticket_Export_In_PDF.Name = "chkActive_Ticket_Export_In_PDF"
        Me.chkActive_Ticket_Export_In_PDF.Size = New System.Drawing.Size(318, 24)
        Me.chkActive_Ticket_Export_In_PDF.TabIndex = 0
        Me.chkActive_Ticket_Export_In_PDF.Text = "Active Ticket Export In PDF"
        Me.chkActive_Ticket_Export_In_PDF.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(318, 24)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "PDF File Path :"
        '
        'txtExport_PDF_File_Path
        '
        Me.txtExport_PDF_File_Path.Location = New System.Drawing.Point(8, 76)
        Me.txtExport_PDF_File_Path.Name = "txtExport_PDF_File_Path"
        Me.txtExport_PDF_File_Path.Size = New System.Drawing.Size(318, 22)
        Me.txtExport_PDF_File_Path.TabIndex = 2
        '
        'btnSelect_Export_PDF_File_Path
        '
        Me.btnSelect_Export_PDF_File_Path.Location = New System.Drawing.Point(8, 104)
        Me.btnSelect_Export_PDF_File_Path.Name = "btnSelect_Export_PDF_File_Path"
        Me.btnSelect_Export_PDF_File_Path.Size = New System.Drawing.Size(200, 28)
        Me.btnSelect_Export_PDF_File_Path.TabIndex = 3
        Me.btnSelect_Export_PDF_File_Path.Text = "Browse"
        Me.btnSelect_Export_PDF_File_Path.UseVisualStyleBackColor = True
        '
        'chkActive_Auto_Store_PDF_File_in_Date_Wise_Folder
        '
        Me.chkActive_Auto_Store_PDF_File_in_Date_Wise_Folder.Location = New System.Drawing.Point(8, 136)
        Me.chkActive_Auto_Store_PDF_File_in_Date_Wise_Folder.Name = "chkActive_Auto_Store_PDF_File_in_Date_Wise_Folder"
        Me.chkActive_Auto_Store_PDF_File_in_Date_Wise_Folder.Size = New System.Drawing.Size(318, 36)
        Me.chkActive_Auto_Store_PDF_File_in_Date_Wise_Folder.TabIndex = 4
        Me.chkActive_Auto_Store_PDF_File_in_Date_Wise_Folder.Text = "Active Auto Store PDF File in Date Wise Folder"
        Me.chkActive_Auto_Store_PDF_File_in_Date_Wise_Folder.UseVisualStyleBackColor = True
        '
        'grpLicense_Detail
        '
        Me.grpLicense_Detail.Controls.Add(Me.lblLicense_Type)
        Me.grpLicense_Detail.Controls.Add(Me.LstLicense)
        Me.grpLicense_Detail.Controls.Add(Me.btnBtnRefresh_Lic_Detail)
        Me.grpLicense_Detail.Controls.Add(Me.btnRenew_License)
        Me.grpLicense_Detail.Controls.Add(Me.btnVerify_License)
        Me.grpLicense_Detail.Controls.Add(Me.btnAdd_Client)
        Me.grpLicense_Detail.Location = New System.Drawing.Point(206, 56)
        Me.grpLicense_Detail.Name = "grpLicense_Detail"
        Me.grpLicense_Detail.Size = New System.Drawing.Size(988, 596)
        Me.grpLicense_Detail.TabIndex = 10
        Me.grpLicense_Detail.Text = "License Detail"
        Me.grpLicense_Detail.Visible = False
        '
        'lblLicense_Type
        '
        Me.lblLicense_Type.Location = New System.Drawing.Point(8, 20)
        Me.lblLicense_Type.Name = "lblLicense_Type"
        Me.lblLicense_Type.Size = New System.Drawing.Size(318, 24)
        Me.lblLicense_Type.TabIndex = 0
        Me.lblLicense_Type.Text = "License Type"
        '
        'LstLicense
        '
        Me.LstLicense.Location = New System.Drawing.Point(8, 48)
        Me.LstLicense.Name = "LstLicense"
        Me.LstLicense.Size = New System.Drawing.Size(318, 160)
        Me.LstLicense.TabIndex = 1
        '
        'btnBtnRefresh_Lic_Detail
        '
        Me.btnBtnRefresh_Lic_Detail.Location = New System.Drawing.Point(8, 212)
        Me.btnBtnRefresh_Lic_Detail.Name = "btnBtnRefresh_Lic_Detail"
        Me.btnBtnRefresh_Lic_Detail.Size = New System.Drawing.Size(200, 28)
        Me.btnBtnRefresh_Lic_Detail.TabIndex = 2
        Me.btnBtnRefresh_Lic_Detail.Text = "Refresh"
        Me.btnBtnRefresh_Lic_Detail.UseVisualStyleBackColor = True
        '
        'btnRenew_License
        '
        Me.btnRenew_License.Location = New System.Drawing.Point(8, 244)
        Me.btnRenew_License.Name = "btnRenew_License"
        Me.btnRenew_License.Size = New System.Drawing.Size(200, 28)
        Me.btnRenew_License.TabIndex = 3
        Me.btnRenew_License.Text = "Renew License"
        Me.btnRenew_License.UseVisualStyleBackColor = True
        '
        'btnVerify_License
        '
        Me.btnVerify_License.Location = New System.Drawing.Point(8, 276)
        Me.btnVerify_License.Name = "btnVerify_License"
        Me.btnVerify_License.Size = New System.Drawing.Size(200, 28)
        Me.btnVerify_License.TabIndex = 4
        Me.btnVerify_License.Text = "Verify License"
        Me.btnVerify_License.UseVisualStyleBackColor = True
        '
        'btnAdd_Client
        '
        Me.btnAdd_Client.Location = New System.Drawing.Point(8, 308)
        Me.btnAdd_Client.Name = "btnAdd_Client"
        Me.btnAdd_Client.Size = New System.Drawing.Size(200, 28)
        Me.btnAdd_Client.TabIndex = 5
        Me.btnAdd_Client.Text = "Add Client"
        Me.btnAdd_Client.UseVisualStyleBackColor = True
        '
        'grpOEM_Setting
        '
        Me.grpOEM_Setting.Controls.Add(Me.grpOEM_Screens)
        Me.grpOEM_Setting.Controls.Add(Me.grpSub_Time_Interval)
        Me.grpOEM_Setting.Controls.Add(Me.btnReset_Ticket_No)
        Me.grpOEM_Setting.Controls.Add(Me.btnDelete_Slip)
        Me.grpOEM_Setting.Location = New System.Drawing.Point(206, 56)
        Me.grpOEM_Setting.Name = "grpOEM_Setting"
        Me.grpOEM_Setting.Size = New System.Drawing.Size(988, 596)
        Me.grpOEM_Setting.TabIndex = 11
        Me.grpOEM_Setting.Text = "OEM Setting"
        Me.grpOEM_Setting.Visible = False
        '
        'grpOEM_Screens
        '
        Me.grpOEM_Screens.Controls.Add(Me.lblScreen_Path)
        Me.grpOEM_Screens.Controls.Add(Me.txtMain_BG_Image_Path)
        Me.grpOEM_Screens.Controls.Add(Me.btnMain_BG_Image_Path)
        Me.grpOEM_Screens.Controls.Add(Me.Label16)
        Me.grpOEM_Screens.Controls.Add(Me.txtProvide_By)
        Me.grpOEM_Screens.Controls.Add(Me.chkRemove_Lable_From_Login_Screen)
        Me.grpOEM_Screens.Location = New System.Drawing.Point(8, 20)
        Me.grpOEM_Screens.Name = "grpOEM_Screens"
        Me.grpOEM_Screens.Size = New System.Drawing.Size(318, 170)
        Me.grpOEM_Screens.TabIndex = 0
        Me.grpOEM_Screens.Text = "OEM Screens"
        Me.grpOEM_Screens.Visible = False
        '
        'lblScreen_Path
        '
        Me.lblScreen_Path.Location = New System.Drawing.Point(8, 20)
        Me.lblScreen_Path.Name = "lblScreen_Path"
        Me.lblScreen_Path.Size = New System.Drawing.Size(302, 24)
        Me.lblScreen_Path.TabIndex = 0
        Me.lblScreen_Path.Text = "Main Background Image :"
        '
        'txtMain_BG_Image_Path
        '
        Me.txtMain_BG_Image_Path.Location = New System.Drawing.Point(8, 48)
        Me.txtMain_BG_Image_Path.Name = "txtMain_BG_Image_Path"
        Me.txtMain_BG_Image_Path.Size = New System.Drawing.Size(302, 22)
        Me.txtMain_BG_Image_Path.TabIndex = 1
        '
        'btnMain_BG_Image_Path
        '
        Me.btnMain_BG_Image_Path.Location = New System.Drawing.Point(8, 76)
        Me.btnMain_BG_Image_Path.Name = "btnMain_BG_Image_Path"
        Me.btnMain_BG_Image_Path.Size = New System.Drawing.Size(200, 28)
        Me.btnMain_BG_Image_Path.TabIndex = 2
        Me.btnMain_BG_Image_Path.Text = "Browse"
        Me.btnMain_BG_Image_Path.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 108)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(148, 24)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Provide By :"
        '
        'txtProvide_By
        '
        Me.txtProvide_By.Location = New System.Drawing.Point(160, 108)
        Me.txtProvide_By.Name = "txtProvide_By"
        Me.txtProvide_By.Size = New System.Drawing.Size(150, 22)
        Me.txtProvide_By.TabIndex = 4
        '
        'chkRemove_Lable_From_Login_Screen
        '
        Me.chkRemove_Lable_From_Login_Screen.Location = New System.Drawing.Point(8, 136)
        Me.chkRemove_Lable_From_Login_Screen.Name = "chkRemove_Lable_From_Login_Screen"
        Me.chkRemove_Lable_From_Login_Screen.Size = New System.Drawing.Size(302, 24)
        Me.chkRemove_Lable_From_Login_Screen.TabIndex = 5
        Me.chkRemove_Lable_From_Login_Screen.Text = "Remove Label From Login Screen"
        Me.chkRemove_Lable_From_Login_Screen.UseVisualStyleBackColor = True
        '
        'grpSub_Time_Interval
        '
        Me.grpSub_Time_Interval.Controls.Add(Me.chkActive_Time_Interval)
        Me.grpSub_Time_Interval.Controls.Add(Me.Label17)
        Me.grpSub_Time_Interval.Controls.Add(Me.DtpTimeInterval)
        Me.grpSub_Time_Interval.Location = New System.Drawing.Point(8, 194)
        Me.grpSub_Time_Interval.Name = "grpSub_Time_Interval"
        Me.grpSub_Time_Interval.Size = New System.Drawing.Size(318, 82)
        Me.grpSub_Time_Interval.TabIndex = 1
        Me.grpSub_Time_Interval.Text = "Time Interval"
        Me.grpSub_Time_Interval.Visible = False
        '
        'chkActive_Time_Interval
        '
        Me.chkActive_Time_Interval.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Time_Interval.Name = "chkActive_Time_Interval"
        Me.chkActive_Time_Interval.Size = New System.Drawing.Size(302, 24)
        Me.chkActive_Time_Interval.TabIndex = 0
        Me.chkActive_Time_Interval.Text = "Active Time Interval"
        Me.chkActive_Time_Interval.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(8, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(148, 24)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Date :"
        '
        'DtpTimeInterval
        '
        Me.DtpTimeInterval.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtpTimeInterval.Location = New System.Drawing.Point(160, 48)
        Me.DtpTimeInterval.Name = "DtpTimeInterval"
        Me.DtpTimeInterval.Size = New System.Drawing.Size(150, 22)
        Me.DtpTimeInterval.TabIndex = 2
        '
        'btnReset_Ticket_No
        '
        Me.btnReset_Ticket_No.Location = New System.Drawing.Point(8, 280)
        Me.btnReset_Ticket_No.Name = "btnReset_Ticket_No"
        Me.btnReset_Ticket_No.Size = New System.Drawing.Size(200, 28)
        Me.btnReset_Ticket_No.TabIndex = 2
        Me.btnReset_Ticket_No.Text = "Reset Ticket No"
        Me.btnReset_Ticket_No.UseVisualStyleBackColor = True
        '
        'btnDelete_Slip
        '
        Me.btnDelete_Slip.Location = New System.Drawing.Point(8, 312)
        Me.btnDelete_Slip.Name = "btnDelete_Slip"
        Me.btnDelete_Slip.Size = New System.Drawing.Size(200, 28)
        Me.btnDelete_Slip.TabIndex = 3
        Me.btnDelete_Slip.Text = "Delete Ticket Data"
        Me.btnDelete_Slip.UseVisualStyleBackColor = True
        '
        'grpSub_VPS
        '
        Me.grpSub_VPS.Controls.Add(Me.chkActive_VPS_Controller)
        Me.grpSub_VPS.Controls.Add(Me.grpSub_VPS_Port_Info)
        Me.grpSub_VPS.Controls.Add(Me.Label42)
        Me.grpSub_VPS.Controls.Add(Me.cmbVps_Controller_Type)
        Me.grpSub_VPS.Controls.Add(Me.chkActive_PA_System_For_Announcement)
        Me.grpSub_VPS.Controls.Add(Me.btnSave_VPS_Setting)
        Me.grpSub_VPS.Location = New System.Drawing.Point(206, 56)
        Me.grpSub_VPS.Name = "grpSub_VPS"
        Me.grpSub_VPS.Size = New System.Drawing.Size(988, 596)
        Me.grpSub_VPS.TabIndex = 12
        Me.grpSub_VPS.Text = "Sub VPS"
        Me.grpSub_VPS.Visible = False
        '
        'chkActive_VPS_Controller
        '
        Me.chkActive_VPS_Controller.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_VPS_Controller.Name = "chkActive_VPS_Controller"
        Me.chkActive_VPS_Controller.Size = New System.Drawing.Size(318, 24)
        Me.chkActive_VPS_Controller.TabIndex = 0
        Me.chkActive_VPS_Controller.Text = "Active VPS Controller"
        Me.chkActive_VPS_Controller.UseVisualStyleBackColor = True
        '
        'grpSub_VPS_Port_Info
        '
        Me.grpSub_VPS_Port_Info.Controls.Add(Me.lblComp_Port)
        Me.grpSub_VPS_Port_Info.Controls.Add(Me.cmbVPS_Comport)
        Me.grpSub_VPS_Port_Info.Controls.Add(Me.lblBuard_Rate)
        Me.grpSub_VPS_Port_Info.Controls.Add(Me.cmbVPS_Buard_Rate)
        Me.grpSub_VPS_Port_Info.Location = New System.Drawing.Point(8, 48)
        Me.grpSub_VPS_Port_Info.Name = "grpSub_VPS_Port_Info"
        Me.grpSub_VPS_Port_Info.Size = New System.Drawing.Size(318, 82)
        Me.grpSub_VPS_Port_Info.TabIndex = 1
        Me.grpSub_VPS_Port_Info.Text = "Port Info"
        '
        'lblComp_Port
        '
        Me.lblComp_Port.Location = New System.Drawing.Point(8, 20)
        Me.lblComp_Port.Name = "lblComp_Port"
        Me.lblComp_Port.Size = New System.Drawing.Size(148, 24)
        Me.lblComp_Port.TabIndex = 0
        Me.lblComp_Port.Text = "Com Port :"
        '
        'cmbVPS_Comport
        '
        Me.cmbVPS_Comport.Items.AddRange(New Object() {"COM1", "COM2", "COM3", "COM4", "COM5", "COM6", "COM7", "COM8", "COM9", "COM10"})
        Me.cmbVPS_Comport.Location = New System.Drawing.Point(160, 20)
        Me.cmbVPS_Comport.Name = "cmbVPS_Comport"
        Me.cmbVPS_Comport.Size = New System.Drawing.Size(150, 22)
        Me.cmbVPS_Comport.TabIndex = 1
        '
        'lblBuard_Rate
        '
        Me.lblBuard_Rate.Location = New System.Drawing.Point(8, 48)
        Me.lblBuard_Rate.Name = "lblBuard_Rate"
        Me.lblBuard_Rate.Size = New System.Drawing.Size(148, 24)
        Me.lblBuard_Rate.TabIndex = 2
        Me.lblBuard_Rate.Text = "Baud Rate :"
        '
        'cmbVPS_Buard_Rate
        '
        Me.cmbVPS_Buard_Rate.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.cmbVPS_Buard_Rate.Location = New System.Drawing.Point(160, 48)
        Me.cmbVPS_Buard_Rate.Name = "cmbVPS_Buard_Rate"
        Me.cmbVPS_Buard_Rate.Size = New System.Drawing.Size(150, 22)
        Me.cmbVPS_Buard_Rate.TabIndex = 3
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(8, 134)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(164, 24)
        Me.Label42.TabIndex = 2
        Me.Label42.Text = "Controller Type :"
        '
        'cmbVps_Controller_Type
        '
        Me.cmbVps_Controller_Type.Items.AddRange(New Object() {"Controller Type 0", "Controller Type 1", "Controller Type 2"})
        Me.cmbVps_Controller_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVps_Controller_Type.Location = New System.Drawing.Point(176, 134)
        Me.cmbVps_Controller_Type.Name = "cmbVps_Controller_Type"
        Me.cmbVps_Controller_Type.Size = New System.Drawing.Size(150, 22)
        Me.cmbVps_Controller_Type.TabIndex = 3
        '
        'chkActive_PA_System_For_Announcement
        '
        Me.chkActive_PA_System_For_Announcement.Location = New System.Drawing.Point(8, 162)
        Me.chkActive_PA_System_For_Announcement.Name = "chkActive_PA_System_For_Announcement"
        Me.chkActive_PA_System_For_Announcement.Size = New System.Drawing.Size(318, 24)
        Me.chkActive_PA_System_For_Announcement.TabIndex = 4
        Me.chkActive_PA_System_For_Announcement.Text = "Active PA System For Announcement"
        Me.chkActive_PA_System_For_Announcement.UseVisualStyleBackColor = True
        '
        'btnSave_VPS_Setting
        '
        Me.btnSave_VPS_Setting.Location = New System.Drawing.Point(8, 190)
        Me.btnSave_VPS_Setting.Name = "btnSave_VPS_Setting"
        Me.btnSave_VPS_Setting.Size = New System.Drawing.Size(200, 28)
        Me.btnSave_VPS_Setting.TabIndex = 5
        Me.btnSave_VPS_Setting.Text = "Save VPS Setting"
        Me.btnSave_VPS_Setting.UseVisualStyleBackColor = True
        '
        'grpMulti_WB
        '
        Me.grpMulti_WB.Controls.Add(Me.Label30)
        Me.grpMulti_WB.Controls.Add(Me.cmbMultiWB_Select_Type)
        Me.grpMulti_WB.Controls.Add(Me.pnlMultiWB_Two_WB)
        Me.grpMulti_WB.Controls.Add(Me.pnlMultiWB_Multi_WB)
        Me.grpMulti_WB.Location = New System.Drawing.Point(206, 56)
        Me.grpMulti_WB.Name = "grpMulti_WB"
        Me.grpMulti_WB.Size = New System.Drawing.Size(988, 596)
        Me.grpMulti_WB.TabIndex = 13
        Me.grpMulti_WB.Text = "Multi WB"
        Me.grpMulti_WB.Visible = False
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(8, 20)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(164, 24)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Multi WB Type :"
        '
        'cmbMultiWB_Select_Type
        '
        Me.cmbMultiWB_Select_Type.Items.AddRange(New Object() {"Two Weighbridge", "Multi Weighbridge"})
        Me.cmbMultiWB_Select_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMultiWB_Select_Type.Location = New System.Drawing.Point(176, 20)
        Me.cmbMultiWB_Select_Type.Name = "cmbMultiWB_Select_Type"
        Me.cmbMultiWB_Select_Type.Size = New System.Drawing.Size(150, 22)
        Me.cmbMultiWB_Select_Type.TabIndex = 1
        '
        'pnlMultiWB_Two_WB
        '
        Me.pnlMultiWB_Two_WB.Controls.Add(Me.chkActive_Weighbridge_Selection_Mandatory)
        Me.pnlMultiWB_Two_WB.Controls.Add(Me.chkActive_Cumulative_Both_Weighbridge_Weight)
        Me.pnlMultiWB_Two_WB.Controls.Add(Me.btnSave_Weighbridge_Name_Second)
        Me.pnlMultiWB_Two_WB.Controls.Add(Me.TabControl2)
        Me.pnlMultiWB_Two_WB.Location = New System.Drawing.Point(8, 48)
        Me.pnlMultiWB_Two_WB.Name = "pnlMultiWB_Two_WB"
        Me.pnlMultiWB_Two_WB.Size = New System.Drawing.Size(972, 330)
        Me.pnlMultiWB_Two_WB.TabIndex = 2
        Me.pnlMultiWB_Two_WB.AutoScroll = True
        '
        'chkActive_Weighbridge_Selection_Mandatory
        '
        Me.chkActive_Weighbridge_Selection_Mandatory.Location = New System.Drawing.Point(8, 8)
        Me.chkActive_Weighbridge_Selection_Mandatory.Name = "chkActive_Weighbridge_Selection_Mandatory"
        Me.chkActive_Weighbridge_Selection_Mandatory.Size = New System.Drawing.Size(313, 24)
        Me.chkActive_Weighbridge_Selection_Mandatory.TabIndex = 0
        Me.chkActive_Weighbridge_Selection_Mandatory.Text = "Active Weighbridge Selection Mandatory"
        Me.chkActive_Weighbridge_Selection_Mandatory.UseVisualStyleBackColor = True
        '
        'chkActive_Cumulative_Both_Weighbridge_Weight
        '
        Me.chkActive_Cumulative_Both_Weighbridge_Weight.Location = New System.Drawing.Point(8, 36)
        Me.chkActive_Cumulative_Both_Weighbridge_Weight.Name = "chkActive_Cumulative_Both_Weighbridge_Weight"
        Me.chkActive_Cumulative_Both_Weighbridge_Weight.Size = New System.Drawing.Size(313, 24)
        Me.chkActive_Cumulative_Both_Weighbridge_Weight.TabIndex = 1
        Me.chkActive_Cumulative_Both_Weighbridge_Weight.Text = "Active Cumulative Both Weighbridge Weight"
        Me.chkActive_Cumulative_Both_Weighbridge_Weight.UseVisualStyleBackColor = True
        '
        'btnSave_Weighbridge_Name_Second
        '
        Me.btnSave_Weighbridge_Name_Second.Location = New System.Drawing.Point(8, 64)
        Me.btnSave_Weighbridge_Name_Second.Name = "btnSave_Weighbridge_Name_Second"
        Me.btnSave_Weighbridge_Name_Second.Size = New System.Drawing.Size(200, 28)
        Me.btnSave_Weighbridge_Name_Second.TabIndex = 2
        Me.btnSave_Weighbridge_Name_Second.Text = "Save Weighbridge Setting"
        Me.btnSave_Weighbridge_Name_Second.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage14)
        Me.TabControl2.Controls.Add(Me.TabPage15)
        Me.TabControl2.Location = New System.Drawing.Point(8, 96)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.Size = New System.Drawing.Size(956, 200)
        Me.TabControl2.TabIndex = 3
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.GroupBox6)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(948, 174)
        Me.TabPage14.TabIndex = 0
        Me.TabPage14.AutoScroll = True
        Me.TabPage14.Text = "First Weighbridge"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkActive_First_Weighbridge_Facility)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.cmbWeighbridge_Name_First)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.cmbLocal_Indicator_Name_First)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(305, 110)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.Text = "First Weighbridge"
        '
        'chkActive_First_Weighbridge_Facility
        '
        Me.chkActive_First_Weighbridge_Facility.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_First_Weighbridge_Facility.Name = "chkActive_First_Weighbridge_Facility"
        Me.chkActive_First_Weighbridge_Facility.Size = New System.Drawing.Size(289, 24)
        Me.chkActive_First_Weighbridge_Facility.TabIndex = 0
        Me.chkActive_First_Weighbridge_Facility.Text = "Active First Weighbridge Facility"
        Me.chkActive_First_Weighbridge_Facility.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(141, 24)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Weighbridge Name :"
        '
        'cmbWeighbridge_Name_First
        '
        Me.cmbWeighbridge_Name_First.Location = New System.Drawing.Point(153, 48)
        Me.cmbWeighbridge_Name_First.Name = "cmbWeighbridge_Name_First"
        Me.cmbWeighbridge_Name_First.Size = New System.Drawing.Size(144, 22)
        Me.cmbWeighbridge_Name_First.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 76)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(141, 24)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Indicator Name :"
        '
        'cmbLocal_Indicator_Name_First
        '
        Me.cmbLocal_Indicator_Name_First.Location = New System.Drawing.Point(153, 76)
        Me.cmbLocal_Indicator_Name_First.Name = "cmbLocal_Indicator_Name_First"
        Me.cmbLocal_Indicator_Name_First.Size = New System.Drawing.Size(144, 22)
        Me.cmbLocal_Indicator_Name_First.TabIndex = 4
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.GroupBox5)
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(948, 174)
        Me.TabPage15.TabIndex = 1
        Me.TabPage15.AutoScroll = True
        Me.TabPage15.Text = "Second Weighbridge"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkActive_Second_Weighbridge_Facility)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.cmbWeighbridge_Name_Second)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.cmbLocal_Indicator_Name_Second)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(305, 110)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.Text = "Second Weighbridge"
        '
        'chkActive_Second_Weighbridge_Facility
        '
        Me.chkActive_Second_Weighbridge_Facility.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Second_Weighbridge_Facility.Name = "chkActive_Second_Weighbridge_Facility"
        Me.chkActive_Second_Weighbridge_Facility.Size = New System.Drawing.Size(289, 24)
        Me.chkActive_Second_Weighbridge_Facility.TabIndex = 0
        Me.chkActive_Second_Weighbridge_Facility.Text = "Active Second Weighbridge Facility"
        Me.chkActive_Second_Weighbridge_Facility.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(141, 24)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Weighbridge Name :"
        '
        'cmbWeighbridge_Name_Second
        '
        Me.cmbWeighbridge_Name_Second.Location = New System.Drawing.Point(153, 48)
        Me.cmbWeighbridge_Name_Second.Name = "cmbWeighbridge_Name_Second"
        Me.cmbWeighbridge_Name_Second.Size = New System.Drawing.Size(144, 22)
        Me.cmbWeighbridge_Name_Second.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 76)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(141, 24)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Indicator Name :"
        '
        'cmbLocal_Indicator_Name_Second
        '
        Me.cmbLocal_Indicator_Name_Second.Location = New System.Drawing.Point(153, 76)
        Me.cmbLocal_Indicator_Name_Second.Name = "cmbLocal_Indicator_Name_Second"
        Me.cmbLocal_Indicator_Name_Second.Size = New System.Drawing.Size(144, 22)
        Me.cmbLocal_Indicator_Name_Second.TabIndex = 4
        '
        'pnlMultiWB_Multi_WB
        '
        Me.pnlMultiWB_Multi_WB.Controls.Add(Me.Label33)
        Me.pnlMultiWB_Multi_WB.Controls.Add(Me.Label34)
        Me.pnlMultiWB_Multi_WB.Controls.Add(Me.Label35)
        Me.pnlMultiWB_Multi_WB.Location = New System.Drawing.Point(8, 384)
        Me.pnlMultiWB_Multi_WB.Name = "pnlMultiWB_Multi_WB"
        Me.pnlMultiWB_Multi_WB.Size = New System.Drawing.Size(318, 98)
        Me.pnlMultiWB_Multi_WB.TabIndex = 3
        Me.pnlMultiWB_Multi_WB.AutoScroll = True
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(8, 8)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(302, 24)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Multi Weighbridge"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(8, 36)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(302, 24)
        Me.Label34.TabIndex = 1
        Me.Label34.Text = "Weighbridge And Indicator Are Selected"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(8, 64)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(302, 24)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "In The Weighment Entry."
        '
        'GrpAnti_Theft
        '
        Me.GrpAnti_Theft.Controls.Add(Me.chkActive_Anti_Theft_Facility)
        Me.GrpAnti_Theft.Controls.Add(Me.Label19)
        Me.GrpAnti_Theft.Controls.Add(Me.txtAnti_Theft_Weight_Limit)
        Me.GrpAnti_Theft.Location = New System.Drawing.Point(206, 56)
        Me.GrpAnti_Theft.Name = "GrpAnti_Theft"
        Me.GrpAnti_Theft.Size = New System.Drawing.Size(988, 596)
        Me.GrpAnti_Theft.TabIndex = 14
        Me.GrpAnti_Theft.Text = "Anti Theft"
        Me.GrpAnti_Theft.Visible = False
        '
        'chkActive_Anti_Theft_Facility
        '
        Me.chkActive_Anti_Theft_Facility.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Anti_Theft_Facility.Name = "chkActive_Anti_Theft_Facility"
        Me.chkActive_Anti_Theft_Facility.Size = New System.Drawing.Size(318, 24)
        Me.chkActive_Anti_Theft_Facility.TabIndex = 0
        Me.chkActive_Anti_Theft_Facility.Text = "Active Anti Theft Facility"
        Me.chkActive_Anti_Theft_Facility.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 48)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(164, 24)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Anti Theft Weight Limit :"
        '
        'txtAnti_Theft_Weight_Limit
        '
        Me.txtAnti_Theft_Weight_Limit.Location = New System.Drawing.Point(176, 48)
        Me.txtAnti_Theft_Weight_Limit.Name = "txtAnti_Theft_Weight_Limit"
        Me.txtAnti_Theft_Weight_Limit.Size = New System.Drawing.Size(150, 22)
        Me.txtAnti_Theft_Weight_Limit.TabIndex = 2
        '
        'grpLanguage_Setting
        '
        Me.grpLanguage_Setting.Controls.Add(Me.pnl_Language)
        Me.grpLanguage_Setting.Controls.Add(Me.pnl_Sub_Font)
        Me.grpLanguage_Setting.Controls.Add(Me.btnInstall_Signature)
        Me.grpLanguage_Setting.Location = New System.Drawing.Point(206, 56)
        Me.grpLanguage_Setting.Name = "grpLanguage_Setting"
        Me.grpLanguage_Setting.Size = New System.Drawing.Size(988, 596)
        Me.grpLanguage_Setting.TabIndex = 15
        Me.grpLanguage_Setting.Text = "Language Setting"
        Me.grpLanguage_Setting.Visible = False
        '
        'pnl_Language
        '
        Me.pnl_Language.Controls.Add(Me.lblLanguage)
        Me.pnl_Language.Controls.Add(Me.cmbLanguage_Type)
        Me.pnl_Language.Controls.Add(Me.chk_Apply_On_Label)
        Me.pnl_Language.Controls.Add(Me.chk_Apply_On_Input_Text)
        Me.pnl_Language.Location = New System.Drawing.Point(8, 20)
        Me.pnl_Language.Name = "pnl_Language"
        Me.pnl_Language.Size = New System.Drawing.Size(318, 98)
        Me.pnl_Language.TabIndex = 0
        Me.pnl_Language.AutoScroll = True
        '
        'lblLanguage
        '
        Me.lblLanguage.Location = New System.Drawing.Point(8, 8)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.Size = New System.Drawing.Size(148, 24)
        Me.lblLanguage.TabIndex = 0
        Me.lblLanguage.Text = "Language :"
        '
        'cmbLanguage_Type
        '
        Me.cmbLanguage_Type.Items.AddRange(New Object() {"English", "Hindi", "Arabic", "Gujarati"})
        Me.cmbLanguage_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLanguage_Type.Location = New System.Drawing.Point(160, 8)
        Me.cmbLanguage_Type.Name = "cmbLanguage_Type"
        Me.cmbLanguage_Type.Size = New System.Drawing.Size(150, 22)
        Me.cmbLanguage_Type.TabIndex = 1
        '
        'chk_Apply_On_Label
        '
        Me.chk_Apply_On_Label.Location = New System.Drawing.Point(8, 36)
        Me.chk_Apply_On_Label.Name = "chk_Apply_On_Label"
        Me.chk_Apply_On_Label.Size = New System.Drawing.Size(302, 24)
        Me.chk_Apply_On_Label.TabIndex = 2
        Me.chk_Apply_On_Label.Text = "Apply On Label"
        Me.chk_Apply_On_Label.UseVisualStyleBackColor = True
        '
        'chk_Apply_On_Input_Text
        '
        Me.chk_Apply_On_Input_Text.Location = New System.Drawing.Point(8, 64)
        Me.chk_Apply_On_Input_Text.Name = "chk_Apply_On_Input_Text"
        Me.chk_Apply_On_Input_Text.Size = New System.Drawing.Size(302, 24)
        Me.chk_Apply_On_Input_Text.TabIndex = 3
        Me.chk_Apply_On_Input_Text.Text = "Apply On Input Text"
        Me.chk_Apply_On_Input_Text.UseVisualStyleBackColor = True
        '
        'pnl_Sub_Font
        '
        Me.pnl_Sub_Font.Controls.Add(Me.lblFont_Name)
        Me.pnl_Sub_Font.Controls.Add(Me.cmbFont_Name)
        Me.pnl_Sub_Font.Controls.Add(Me.lblFont_Size)
        Me.pnl_Sub_Font.Controls.Add(Me.cmbFont_Size)
        Me.pnl_Sub_Font.Location = New System.Drawing.Point(8, 122)
        Me.pnl_Sub_Font.Name = "pnl_Sub_Font"
        Me.pnl_Sub_Font.Size = New System.Drawing.Size(318, 70)
        Me.pnl_Sub_Font.TabIndex = 1
        Me.pnl_Sub_Font.AutoScroll = True
        '
        'lblFont_Name
        '
        Me.lblFont_Name.Location = New System.Drawing.Point(8, 8)
        Me.lblFont_Name.Name = "lblFont_Name"
        Me.lblFont_Name.Size = New System.Drawing.Size(148, 24)
        Me.lblFont_Name.TabIndex = 0
        Me.lblFont_Name.Text = "Font Name :"
        '
        'cmbFont_Name
        '
        Me.cmbFont_Name.Items.AddRange(New Object() {"Arial", "Times New Roman", "Courier New", "Verdana", "Tahoma", "Mangal", "Shruti", "Arial Unicode MS"})
        Me.cmbFont_Name.Location = New System.Drawing.Point(160, 8)
        Me.cmbFont_Name.Name = "cmbFont_Name"
        Me.cmbFont_Name.Size = New System.Drawing.Size(150, 22)
        Me.cmbFont_Name.TabIndex = 1
        '
        'lblFont_Size
        '
        Me.lblFont_Size.Location = New System.Drawing.Point(8, 36)
        Me.lblFont_Size.Name = "lblFont_Size"
        Me.lblFont_Size.Size = New System.Drawing.Size(148, 24)
        Me.lblFont_Size.TabIndex = 2
        Me.lblFont_Size.Text = "Font Size :"
        '
        'cmbFont_Size
        '
        Me.cmbFont_Size.Items.AddRange(New Object() {"8", "9", "10", "11", "12", "14", "16", "18", "20"})
        Me.cmbFont_Size.Location = New System.Drawing.Point(160, 36)
        Me.cmbFont_Size.Name = "cmbFont_Size"
        Me.cmbFont_Size.Size = New System.Drawing.Size(150, 22)
        Me.cmbFont_Size.TabIndex = 3
        '
        'btnInstall_Signature
        '
        Me.btnInstall_Signature.Location = New System.Drawing.Point(8, 196)
        Me.btnInstall_Signature.Name = "btnInstall_Signature"
        Me.btnInstall_Signature.Size = New System.Drawing.Size(200, 28)
        Me.btnInstall_Signature.TabIndex = 2
        Me.btnInstall_Signature.Text = "Install Signature"
        Me.btnInstall_Signature.UseVisualStyleBackColor = True
        '
        'GrpOther_Setting
        '
        Me.GrpOther_Setting.Controls.Add(Me.PnlOther_Setting)
        Me.GrpOther_Setting.Controls.Add(Me.PnlOther_Setting2)
        Me.GrpOther_Setting.Location = New System.Drawing.Point(206, 56)
        Me.GrpOther_Setting.Name = "GrpOther_Setting"
        Me.GrpOther_Setting.Size = New System.Drawing.Size(988, 596)
        Me.GrpOther_Setting.TabIndex = 16
        Me.GrpOther_Setting.Text = "Other Setting"
        Me.GrpOther_Setting.Visible = False
        '
        'PnlOther_Setting
        '
        Me.PnlOther_Setting.Controls.Add(Me.grpSub_Account_Setting)
        Me.PnlOther_Setting.Controls.Add(Me.grpSub_InOut)
        Me.PnlOther_Setting.Controls.Add(Me.grpSub_Axle_WB_Setting)
        Me.PnlOther_Setting.Controls.Add(Me.grpSub_Batch_Entry_Setting)
        Me.PnlOther_Setting.Controls.Add(Me.grpSub_Multi_Product_Wt_Setting)
        Me.PnlOther_Setting.Controls.Add(Me.grpSub_Muti_WB_Setting)
        Me.PnlOther_Setting.Controls.Add(Me.grpSub_Web_Reporting)
        Me.PnlOther_Setting.Controls.Add(Me.grpSub_VPS_Facility)
        Me.PnlOther_Setting.Controls.Add(Me.grpSub_Metal_Entry_Facility)
        Me.PnlOther_Setting.Controls.Add(Me.btnClearALL_Lic_Type)
        Me.PnlOther_Setting.Location = New System.Drawing.Point(8, 20)
        Me.PnlOther_Setting.Name = "PnlOther_Setting"
        Me.PnlOther_Setting.Size = New System.Drawing.Size(972, 380)
        Me.PnlOther_Setting.TabIndex = 0
        Me.PnlOther_Setting.AutoScroll = True
        Me.PnlOther_Setting.Visible = False
        '
        'grpSub_Account_Setting
        '
        Me.grpSub_Account_Setting.Controls.Add(Me.Label20)
        Me.grpSub_Account_Setting.Controls.Add(Me.chkActive_Accounting_Facility)
        Me.grpSub_Account_Setting.Location = New System.Drawing.Point(8, 8)
        Me.grpSub_Account_Setting.Name = "grpSub_Account_Setting"
        Me.grpSub_Account_Setting.Size = New System.Drawing.Size(313, 82)
        Me.grpSub_Account_Setting.TabIndex = 0
        Me.grpSub_Account_Setting.Text = "Accounting"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(297, 24)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Accounting / GST Invoice"
        '
        'chkActive_Accounting_Facility
        '
        Me.chkActive_Accounting_Facility.Location = New System.Drawing.Point(8, 48)
        Me.chkActive_Accounting_Facility.Name = "chkActive_Accounting_Facility"
        Me.chkActive_Accounting_Facility.Size = New System.Drawing.Size(297, 24)
        Me.chkActive_Accounting_Facility.TabIndex = 1
        Me.chkActive_Accounting_Facility.Text = "Active Accounting Facility"
        Me.chkActive_Accounting_Facility.UseVisualStyleBackColor = True
        '
        'grpSub_InOut
        '
        Me.grpSub_InOut.Controls.Add(Me.Label23)
        Me.grpSub_InOut.Controls.Add(Me.chkActive_InOut_Entry_Facility)
        Me.grpSub_InOut.Controls.Add(Me.btnReset_PK_Ticket_No_For_InOut)
        Me.grpSub_InOut.Location = New System.Drawing.Point(8, 94)
        Me.grpSub_InOut.Name = "grpSub_InOut"
        Me.grpSub_InOut.Size = New System.Drawing.Size(313, 114)
        Me.grpSub_InOut.TabIndex = 1
        Me.grpSub_InOut.Text = "Inward / Outward"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 20)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(297, 24)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Inward Outward Entry"
        '
        'chkActive_InOut_Entry_Facility
        '
        Me.chkActive_InOut_Entry_Facility.Location = New System.Drawing.Point(8, 48)
        Me.chkActive_InOut_Entry_Facility.Name = "chkActive_InOut_Entry_Facility"
        Me.chkActive_InOut_Entry_Facility.Size = New System.Drawing.Size(297, 24)
        Me.chkActive_InOut_Entry_Facility.TabIndex = 1
        Me.chkActive_InOut_Entry_Facility.Text = "Active In Out Entry Facility"
        Me.chkActive_InOut_Entry_Facility.UseVisualStyleBackColor = True
        '
        'btnReset_PK_Ticket_No_For_InOut
        '
        Me.btnReset_PK_Ticket_No_For_InOut.Location = New System.Drawing.Point(8, 76)
        Me.btnReset_PK_Ticket_No_For_InOut.Name = "btnReset_PK_Ticket_No_For_InOut"
        Me.btnReset_PK_Ticket_No_For_InOut.Size = New System.Drawing.Size(200, 28)
        Me.btnReset_PK_Ticket_No_For_InOut.TabIndex = 2
        Me.btnReset_PK_Ticket_No_For_InOut.Text = "Reset PK Ticket No For InOut"
        Me.btnReset_PK_Ticket_No_For_InOut.UseVisualStyleBackColor = True
        Me.btnReset_PK_Ticket_No_For_InOut.Visible = False
        '
        'grpSub_Axle_WB_Setting
        '
        Me.grpSub_Axle_WB_Setting.Controls.Add(Me.chkActive_Axle_WB_Faiclity)
        Me.grpSub_Axle_WB_Setting.Controls.Add(Me.btnReset_Axle_Entry)
        Me.grpSub_Axle_WB_Setting.Location = New System.Drawing.Point(8, 212)
        Me.grpSub_Axle_WB_Setting.Name = "grpSub_Axle_WB_Setting"
        Me.grpSub_Axle_WB_Setting.Size = New System.Drawing.Size(313, 86)
        Me.grpSub_Axle_WB_Setting.TabIndex = 2
        Me.grpSub_Axle_WB_Setting.Text = "Axle Weighbridge"
        '
        'chkActive_Axle_WB_Faiclity
        '
        Me.chkActive_Axle_WB_Faiclity.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Axle_WB_Faiclity.Name = "chkActive_Axle_WB_Faiclity"
        Me.chkActive_Axle_WB_Faiclity.Size = New System.Drawing.Size(297, 24)
        Me.chkActive_Axle_WB_Faiclity.TabIndex = 0
        Me.chkActive_Axle_WB_Faiclity.Text = "Active Axle WB Facility"
        Me.chkActive_Axle_WB_Faiclity.UseVisualStyleBackColor = True
        '
        'btnReset_Axle_Entry
        '
        Me.btnReset_Axle_Entry.Location = New System.Drawing.Point(8, 48)
        Me.btnReset_Axle_Entry.Name = "btnReset_Axle_Entry"
        Me.btnReset_Axle_Entry.Size = New System.Drawing.Size(200, 28)
        Me.btnReset_Axle_Entry.TabIndex = 1
        Me.btnReset_Axle_Entry.Text = "Reset Axle Entry"
        Me.btnReset_Axle_Entry.UseVisualStyleBackColor = True
        '
        'grpSub_Batch_Entry_Setting
        '
        Me.grpSub_Batch_Entry_Setting.Controls.Add(Me.chkActive_Batch_Entry_Faiclity)
        Me.grpSub_Batch_Entry_Setting.Controls.Add(Me.btnReset_Batch_Entry)
        Me.grpSub_Batch_Entry_Setting.Location = New System.Drawing.Point(329, 8)
        Me.grpSub_Batch_Entry_Setting.Name = "grpSub_Batch_Entry_Setting"
        Me.grpSub_Batch_Entry_Setting.Size = New System.Drawing.Size(313, 86)
        Me.grpSub_Batch_Entry_Setting.TabIndex = 3
        Me.grpSub_Batch_Entry_Setting.Text = "Batch Entry"
        '
        'chkActive_Batch_Entry_Faiclity
        '
        Me.chkActive_Batch_Entry_Faiclity.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Batch_Entry_Faiclity.Name = "chkActive_Batch_Entry_Faiclity"
        Me.chkActive_Batch_Entry_Faiclity.Size = New System.Drawing.Size(297, 24)
        Me.chkActive_Batch_Entry_Faiclity.TabIndex = 0
        Me.chkActive_Batch_Entry_Faiclity.Text = "Active Batch Entry Facility"
        Me.chkActive_Batch_Entry_Faiclity.UseVisualStyleBackColor = True
        '
        'btnReset_Batch_Entry
        '
        Me.btnReset_Batch_Entry.Location = New System.Drawing.Point(8, 48)
        Me.btnReset_Batch_Entry.Name = "btnReset_Batch_Entry"
        Me.btnReset_Batch_Entry.Size = New System.Drawing.Size(200, 28)
        Me.btnReset_Batch_Entry.TabIndex = 1
        Me.btnReset_Batch_Entry.Text = "Reset Batch Entry"
        Me.btnReset_Batch_Entry.UseVisualStyleBackColor = True
        '
        'grpSub_Multi_Product_Wt_Setting
        '
        Me.grpSub_Multi_Product_Wt_Setting.Controls.Add(Me.Label31)
        Me.grpSub_Multi_Product_Wt_Setting.Controls.Add(Me.chkActive_Multi_Product_Wt_Entry_Faiclity)
        Me.grpSub_Multi_Product_Wt_Setting.Controls.Add(Me.btnReset_Product_Entry)
        Me.grpSub_Multi_Product_Wt_Setting.Location = New System.Drawing.Point(329, 98)
        Me.grpSub_Multi_Product_Wt_Setting.Name = "grpSub_Multi_Product_Wt_Setting"
        Me.grpSub_Multi_Product_Wt_Setting.Size = New System.Drawing.Size(313, 114)
        Me.grpSub_Multi_Product_Wt_Setting.TabIndex = 4
        Me.grpSub_Multi_Product_Wt_Setting.Text = "Multi Product"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(8, 20)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(297, 24)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Multi Product Weight Entry"
        '
        'chkActive_Multi_Product_Wt_Entry_Faiclity
        '
        Me.chkActive_Multi_Product_Wt_Entry_Faiclity.Location = New System.Drawing.Point(8, 48)
        Me.chkActive_Multi_Product_Wt_Entry_Faiclity.Name = "chkActive_Multi_Product_Wt_Entry_Faiclity"
        Me.chkActive_Multi_Product_Wt_Entry_Faiclity.Size = New System.Drawing.Size(297, 24)
        Me.chkActive_Multi_Product_Wt_Entry_Faiclity.TabIndex = 1
        Me.chkActive_Multi_Product_Wt_Entry_Faiclity.Text = "Active Multi Product Wt Entry Facility"
        Me.chkActive_Multi_Product_Wt_Entry_Faiclity.UseVisualStyleBackColor = True
        '
        'btnReset_Product_Entry
        '
        Me.btnReset_Product_Entry.Location = New System.Drawing.Point(8, 76)
        Me.btnReset_Product_Entry.Name = "btnReset_Product_Entry"
        Me.btnReset_Product_Entry.Size = New System.Drawing.Size(200, 28)
        Me.btnReset_Product_Entry.TabIndex = 2
        Me.btnReset_Product_Entry.Text = "Reset Product Entry"
        Me.btnReset_Product_Entry.UseVisualStyleBackColor = True
        '
        'grpSub_Muti_WB_Setting
        '
        Me.grpSub_Muti_WB_Setting.Controls.Add(Me.chkActive_Multi_WB_Facility)
        Me.grpSub_Muti_WB_Setting.Location = New System.Drawing.Point(329, 216)
        Me.grpSub_Muti_WB_Setting.Name = "grpSub_Muti_WB_Setting"
        Me.grpSub_Muti_WB_Setting.Size = New System.Drawing.Size(313, 54)
        Me.grpSub_Muti_WB_Setting.TabIndex = 5
        Me.grpSub_Muti_WB_Setting.Text = "Multi Weighbridge"
        '
        'chkActive_Multi_WB_Facility
        '
        Me.chkActive_Multi_WB_Facility.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Multi_WB_Facility.Name = "chkActive_Multi_WB_Facility"
        Me.chkActive_Multi_WB_Facility.Size = New System.Drawing.Size(297, 24)
        Me.chkActive_Multi_WB_Facility.TabIndex = 0
        Me.chkActive_Multi_WB_Facility.Text = "Active Multi WB Facility"
        Me.chkActive_Multi_WB_Facility.UseVisualStyleBackColor = True
        '
        'grpSub_Web_Reporting
        '
        Me.grpSub_Web_Reporting.Controls.Add(Me.chkActive_Web_Reporting_Facility)
        Me.grpSub_Web_Reporting.Location = New System.Drawing.Point(329, 274)
        Me.grpSub_Web_Reporting.Name = "grpSub_Web_Reporting"
        Me.grpSub_Web_Reporting.Size = New System.Drawing.Size(313, 54)
        Me.grpSub_Web_Reporting.TabIndex = 6
        Me.grpSub_Web_Reporting.Text = "Web Reporting"
        '
        'chkActive_Web_Reporting_Facility
        '
        Me.chkActive_Web_Reporting_Facility.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Web_Reporting_Facility.Name = "chkActive_Web_Reporting_Facility"
        Me.chkActive_Web_Reporting_Facility.Size = New System.Drawing.Size(297, 24)
        Me.chkActive_Web_Reporting_Facility.TabIndex = 0
        Me.chkActive_Web_Reporting_Facility.Text = "Active Web Reporting Facility"
        Me.chkActive_Web_Reporting_Facility.UseVisualStyleBackColor = True
        '
        'grpSub_VPS_Facility
        '
        Me.grpSub_VPS_Facility.Controls.Add(Me.chkActive_VPS_Facility)
        Me.grpSub_VPS_Facility.Location = New System.Drawing.Point(650, 8)
        Me.grpSub_VPS_Facility.Name = "grpSub_VPS_Facility"
        Me.grpSub_VPS_Facility.Size = New System.Drawing.Size(313, 54)
        Me.grpSub_VPS_Facility.TabIndex = 7
        Me.grpSub_VPS_Facility.Text = "Vehicle Position"
        '
        'chkActive_VPS_Facility
        '
        Me.chkActive_VPS_Facility.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_VPS_Facility.Name = "chkActive_VPS_Facility"
        Me.chkActive_VPS_Facility.Size = New System.Drawing.Size(297, 24)
        Me.chkActive_VPS_Facility.TabIndex = 0
        Me.chkActive_VPS_Facility.Text = "Active VPS Facility"
        Me.chkActive_VPS_Facility.UseVisualStyleBackColor = True
        '
        'grpSub_Metal_Entry_Facility
        '
        Me.grpSub_Metal_Entry_Facility.Controls.Add(Me.chkActive_Metal_Entry_Facility)
        Me.grpSub_Metal_Entry_Facility.Location = New System.Drawing.Point(650, 66)
        Me.grpSub_Metal_Entry_Facility.Name = "grpSub_Metal_Entry_Facility"
        Me.grpSub_Metal_Entry_Facility.Size = New System.Drawing.Size(313, 54)
        Me.grpSub_Metal_Entry_Facility.TabIndex = 8
        Me.grpSub_Metal_Entry_Facility.Text = "Metal Entry"
        '
        'chkActive_Metal_Entry_Facility
        '
        Me.chkActive_Metal_Entry_Facility.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Metal_Entry_Facility.Name = "chkActive_Metal_Entry_Facility"
        Me.chkActive_Metal_Entry_Facility.Size = New System.Drawing.Size(297, 24)
        Me.chkActive_Metal_Entry_Facility.TabIndex = 0
        Me.chkActive_Metal_Entry_Facility.Text = "Active Metal Entry Facility"
        Me.chkActive_Metal_Entry_Facility.UseVisualStyleBackColor = True
        '
        'btnClearALL_Lic_Type
        '
        Me.btnClearALL_Lic_Type.Location = New System.Drawing.Point(650, 124)
        Me.btnClearALL_Lic_Type.Name = "btnClearALL_Lic_Type"
        Me.btnClearALL_Lic_Type.Size = New System.Drawing.Size(200, 28)
        Me.btnClearALL_Lic_Type.TabIndex = 9
        Me.btnClearALL_Lic_Type.Text = "Clear All License Type"
        Me.btnClearALL_Lic_Type.UseVisualStyleBackColor = True
        '
        'PnlOther_Setting2
        '
        Me.PnlOther_Setting2.Controls.Add(Me.GroupBox18)
        Me.PnlOther_Setting2.Controls.Add(Me.btnUpdate_Resource_File)
        Me.PnlOther_Setting2.Controls.Add(Me.btnAPI_Interface)
        Me.PnlOther_Setting2.Controls.Add(Me.Label21)
        Me.PnlOther_Setting2.Controls.Add(Me.Label22)
        Me.PnlOther_Setting2.Location = New System.Drawing.Point(8, 406)
        Me.PnlOther_Setting2.Name = "PnlOther_Setting2"
        Me.PnlOther_Setting2.Size = New System.Drawing.Size(972, 170)
        Me.PnlOther_Setting2.TabIndex = 1
        Me.PnlOther_Setting2.AutoScroll = True
        Me.PnlOther_Setting2.Visible = False
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label39)
        Me.GroupBox18.Controls.Add(Me.chkActive_UDF_Field)
        Me.GroupBox18.Controls.Add(Me.btnUDF_Setting)
        Me.GroupBox18.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(313, 114)
        Me.GroupBox18.TabIndex = 0
        Me.GroupBox18.Text = "UDF"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(8, 20)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(297, 24)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "User Defined Fields"
        '
        'chkActive_UDF_Field
        '
        Me.chkActive_UDF_Field.Location = New System.Drawing.Point(8, 48)
        Me.chkActive_UDF_Field.Name = "chkActive_UDF_Field"
        Me.chkActive_UDF_Field.Size = New System.Drawing.Size(297, 24)
        Me.chkActive_UDF_Field.TabIndex = 1
        Me.chkActive_UDF_Field.Text = "Active UDF Field"
        Me.chkActive_UDF_Field.UseVisualStyleBackColor = True
        '
        'btnUDF_Setting
        '
        Me.btnUDF_Setting.Location = New System.Drawing.Point(8, 76)
        Me.btnUDF_Setting.Name = "btnUDF_Setting"
        Me.btnUDF_Setting.Size = New System.Drawing.Size(200, 28)
        Me.btnUDF_Setting.TabIndex = 2
        Me.btnUDF_Setting.Text = "UDF Setting"
        Me.btnUDF_Setting.UseVisualStyleBackColor = True
        '
        'btnUpdate_Resource_File
        '
        Me.btnUpdate_Resource_File.Location = New System.Drawing.Point(8, 126)
        Me.btnUpdate_Resource_File.Name = "btnUpdate_Resource_File"
        Me.btnUpdate_Resource_File.Size = New System.Drawing.Size(200, 28)
        Me.btnUpdate_Resource_File.TabIndex = 1
        Me.btnUpdate_Resource_File.Text = "Update Resource File"
        Me.btnUpdate_Resource_File.UseVisualStyleBackColor = True
        '
        'btnAPI_Interface
        '
        Me.btnAPI_Interface.Location = New System.Drawing.Point(329, 8)
        Me.btnAPI_Interface.Name = "btnAPI_Interface"
        Me.btnAPI_Interface.Size = New System.Drawing.Size(200, 28)
        Me.btnAPI_Interface.TabIndex = 2
        Me.btnAPI_Interface.Text = "API Interface"
        Me.btnAPI_Interface.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(329, 40)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(313, 24)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "Other Facility"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(329, 68)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(313, 24)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Verified With Today Password"
        '
        'Grp_Batch_Setting
        '
        Me.Grp_Batch_Setting.Controls.Add(Me.chkActive_Auto_Save_Entry)
        Me.Grp_Batch_Setting.Controls.Add(Me.chkActive_Use_Manual_Batch_Name)
        Me.Grp_Batch_Setting.Controls.Add(Me.ChkActive_Product_Weight_Range_Facility)
        Me.Grp_Batch_Setting.Location = New System.Drawing.Point(206, 56)
        Me.Grp_Batch_Setting.Name = "Grp_Batch_Setting"
        Me.Grp_Batch_Setting.Size = New System.Drawing.Size(988, 596)
        Me.Grp_Batch_Setting.TabIndex = 17
        Me.Grp_Batch_Setting.Text = "Batch Setting"
        Me.Grp_Batch_Setting.Visible = False
        '
        'chkActive_Auto_Save_Entry
        '
        Me.chkActive_Auto_Save_Entry.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_Auto_Save_Entry.Name = "chkActive_Auto_Save_Entry"
        Me.chkActive_Auto_Save_Entry.Size = New System.Drawing.Size(318, 24)
        Me.chkActive_Auto_Save_Entry.TabIndex = 0
        Me.chkActive_Auto_Save_Entry.Text = "Active Auto Save Entry"
        Me.chkActive_Auto_Save_Entry.UseVisualStyleBackColor = True
        '
        'chkActive_Use_Manual_Batch_Name
        '
        Me.chkActive_Use_Manual_Batch_Name.Location = New System.Drawing.Point(8, 48)
        Me.chkActive_Use_Manual_Batch_Name.Name = "chkActive_Use_Manual_Batch_Name"
        Me.chkActive_Use_Manual_Batch_Name.Size = New System.Drawing.Size(318, 24)
        Me.chkActive_Use_Manual_Batch_Name.TabIndex = 1
        Me.chkActive_Use_Manual_Batch_Name.Text = "Active Use Manual Batch Name"
        Me.chkActive_Use_Manual_Batch_Name.UseVisualStyleBackColor = True
        '
        'ChkActive_Product_Weight_Range_Facility
        '
        Me.ChkActive_Product_Weight_Range_Facility.Location = New System.Drawing.Point(8, 76)
        Me.ChkActive_Product_Weight_Range_Facility.Name = "ChkActive_Product_Weight_Range_Facility"
        Me.ChkActive_Product_Weight_Range_Facility.Size = New System.Drawing.Size(318, 24)
        Me.ChkActive_Product_Weight_Range_Facility.TabIndex = 2
        Me.ChkActive_Product_Weight_Range_Facility.Text = "Active Product Weight Range Facility"
        Me.ChkActive_Product_Weight_Range_Facility.UseVisualStyleBackColor = True
        '
        'GrpLED_Display
        '
        Me.GrpLED_Display.Controls.Add(Me.chkActive_LED_Display)
        Me.GrpLED_Display.Controls.Add(Me.Label38)
        Me.GrpLED_Display.Controls.Add(Me.cmbLED_Display_Comport)
        Me.GrpLED_Display.Controls.Add(Me.txtLED_Display_HID)
        Me.GrpLED_Display.Controls.Add(Me.cmbLED_Display_Line)
        Me.GrpLED_Display.Controls.Add(Me.Label37)
        Me.GrpLED_Display.Controls.Add(Me.txtLED_Display_Line_PreFix)
        Me.GrpLED_Display.Controls.Add(Me.btnSave_LED_Display_Setting)
        Me.GrpLED_Display.Controls.Add(Me.GroupBox17)
        Me.GrpLED_Display.Location = New System.Drawing.Point(206, 56)
        Me.GrpLED_Display.Name = "GrpLED_Display"
        Me.GrpLED_Display.Size = New System.Drawing.Size(988, 596)
        Me.GrpLED_Display.TabIndex = 18
        Me.GrpLED_Display.Text = "LED Display"
        Me.GrpLED_Display.Visible = False
        '
        'chkActive_LED_Display
        '
        Me.chkActive_LED_Display.Location = New System.Drawing.Point(8, 20)
        Me.chkActive_LED_Display.Name = "chkActive_LED_Display"
        Me.chkActive_LED_Display.Size = New System.Drawing.Size(318, 24)
        Me.chkActive_LED_Display.TabIndex = 0
        Me.chkActive_LED_Display.Text = "Active LED Display"
        Me.chkActive_LED_Display.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(8, 48)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(164, 24)
        Me.Label38.TabIndex = 1
        Me.Label38.Text = "Com Port :"
        '
        'cmbLED_Display_Comport
        '
        Me.cmbLED_Display_Comport.Items.AddRange(New Object() {"COM1", "COM2", "COM3", "COM4", "COM5", "COM6", "COM7", "COM8", "COM9", "COM10"})
        Me.cmbLED_Display_Comport.Location = New System.Drawing.Point(176, 48)
        Me.cmbLED_Display_Comport.Name = "cmbLED_Display_Comport"
        Me.cmbLED_Display_Comport.Size = New System.Drawing.Size(150, 22)
        Me.cmbLED_Display_Comport.TabIndex = 2
        '
        'txtLED_Display_HID
        '
        Me.txtLED_Display_HID.Location = New System.Drawing.Point(8, 76)
        Me.txtLED_Display_HID.Name = "txtLED_Display_HID"
        Me.txtLED_Display_HID.Size = New System.Drawing.Size(318, 22)
        Me.txtLED_Display_HID.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtLED_Display_HID, "Display HID :")
        '
        'cmbLED_Display_Line
        '
        Me.cmbLED_Display_Line.Items.AddRange(New Object() {"L1", "L2", "L3"})
        Me.cmbLED_Display_Line.Location = New System.Drawing.Point(8, 104)
        Me.cmbLED_Display_Line.Name = "cmbLED_Display_Line"
        Me.cmbLED_Display_Line.Size = New System.Drawing.Size(318, 22)
        Me.cmbLED_Display_Line.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cmbLED_Display_Line, "Display Line :")
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(8, 132)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(164, 24)
        Me.Label37.TabIndex = 5
        Me.Label37.Text = "Line Prefix :"
        '
        'txtLED_Display_Line_PreFix
        '
        Me.txtLED_Display_Line_PreFix.Location = New System.Drawing.Point(176, 132)
        Me.txtLED_Display_Line_PreFix.Name = "txtLED_Display_Line_PreFix"
        Me.txtLED_Display_Line_PreFix.Size = New System.Drawing.Size(150, 22)
        Me.txtLED_Display_Line_PreFix.TabIndex = 6
        '
        'btnSave_LED_Display_Setting
        '
        Me.btnSave_LED_Display_Setting.Location = New System.Drawing.Point(8, 160)
        Me.btnSave_LED_Display_Setting.Name = "btnSave_LED_Display_Setting"
        Me.btnSave_LED_Display_Setting.Size = New System.Drawing.Size(200, 28)
        Me.btnSave_LED_Display_Setting.TabIndex = 7
        Me.btnSave_LED_Display_Setting.Text = "Save LED Display Setting"
        Me.btnSave_LED_Display_Setting.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.txtLED_Msg)
        Me.GroupBox17.Controls.Add(Me.btnTest_LED_Display)
        Me.GroupBox17.Location = New System.Drawing.Point(8, 192)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(318, 86)
        Me.GroupBox17.TabIndex = 8
        Me.GroupBox17.Text = "Test"
        '
        'txtLED_Msg
        '
        Me.txtLED_Msg.Location = New System.Drawing.Point(8, 20)
        Me.txtLED_Msg.Name = "txtLED_Msg"
        Me.txtLED_Msg.Size = New System.Drawing.Size(302, 22)
        Me.txtLED_Msg.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtLED_Msg, "Message :")
        '
        'btnTest_LED_Display
        '
        Me.btnTest_LED_Display.Location = New System.Drawing.Point(8, 48)
        Me.btnTest_LED_Display.Name = "btnTest_LED_Display"
        Me.btnTest_LED_Display.Size = New System.Drawing.Size(200, 28)
        Me.btnTest_LED_Display.TabIndex = 1
        Me.btnTest_LED_Display.Text = "Test LED Display"
        Me.btnTest_LED_Display.UseVisualStyleBackColor = True
        '
        'FrmSystemSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 720)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.TrvReports)
        Me.Controls.Add(Me.lblSetting)
        Me.Controls.Add(Me.PnlFooter)
        Me.Controls.Add(Me.GrpGeneralSetting)
        Me.Controls.Add(Me.GrpSlipSetting)
        Me.Controls.Add(Me.GrpPrintingSetting)
        Me.Controls.Add(Me.Grp_Auto_Backup)
        Me.Controls.Add(Me.GrpSystem)
        Me.Controls.Add(Me.GrpPDF_Export)
        Me.Controls.Add(Me.grpLicense_Detail)
        Me.Controls.Add(Me.grpOEM_Setting)
        Me.Controls.Add(Me.grpSub_VPS)
        Me.Controls.Add(Me.grpMulti_WB)
        Me.Controls.Add(Me.GrpAnti_Theft)
        Me.Controls.Add(Me.grpLanguage_Setting)
        Me.Controls.Add(Me.GrpOther_Setting)
        Me.Controls.Add(Me.Grp_Batch_Setting)
        Me.Controls.Add(Me.GrpLED_Display)
        Me.KeyPreview = True
        Me.Name = "FrmSystemSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "System Setting"
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GrpLED_Display.ResumeLayout(False)
        Me.GrpLED_Display.PerformLayout()
        Me.Grp_Batch_Setting.ResumeLayout(False)
        Me.Grp_Batch_Setting.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.PnlOther_Setting2.ResumeLayout(False)
        Me.PnlOther_Setting2.PerformLayout()
        Me.grpSub_Metal_Entry_Facility.ResumeLayout(False)
        Me.grpSub_Metal_Entry_Facility.PerformLayout()
        Me.grpSub_VPS_Facility.ResumeLayout(False)
        Me.grpSub_VPS_Facility.PerformLayout()
        Me.grpSub_Web_Reporting.ResumeLayout(False)
        Me.grpSub_Web_Reporting.PerformLayout()
        Me.grpSub_Muti_WB_Setting.ResumeLayout(False)
        Me.grpSub_Muti_WB_Setting.PerformLayout()
        Me.grpSub_Multi_Product_Wt_Setting.ResumeLayout(False)
        Me.grpSub_Multi_Product_Wt_Setting.PerformLayout()
        Me.grpSub_Batch_Entry_Setting.ResumeLayout(False)
        Me.grpSub_Batch_Entry_Setting.PerformLayout()
        Me.grpSub_Axle_WB_Setting.ResumeLayout(False)
        Me.grpSub_Axle_WB_Setting.PerformLayout()
        Me.grpSub_InOut.ResumeLayout(False)
        Me.grpSub_InOut.PerformLayout()
        Me.grpSub_Account_Setting.ResumeLayout(False)
        Me.grpSub_Account_Setting.PerformLayout()
        Me.PnlOther_Setting.ResumeLayout(False)
        Me.PnlOther_Setting.PerformLayout()
        Me.GrpOther_Setting.ResumeLayout(False)
        Me.GrpOther_Setting.PerformLayout()
        Me.pnl_Sub_Font.ResumeLayout(False)
        Me.pnl_Sub_Font.PerformLayout()
        Me.pnl_Language.ResumeLayout(False)
        Me.pnl_Language.PerformLayout()
        Me.grpLanguage_Setting.ResumeLayout(False)
        Me.grpLanguage_Setting.PerformLayout()
        Me.GrpAnti_Theft.ResumeLayout(False)
        Me.GrpAnti_Theft.PerformLayout()
        Me.pnlMultiWB_Multi_WB.ResumeLayout(False)
        Me.pnlMultiWB_Multi_WB.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage15.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.pnlMultiWB_Two_WB.ResumeLayout(False)
        Me.pnlMultiWB_Two_WB.PerformLayout()
        Me.grpMulti_WB.ResumeLayout(False)
        Me.grpMulti_WB.PerformLayout()
        Me.grpSub_VPS_Port_Info.ResumeLayout(False)
        Me.grpSub_VPS_Port_Info.PerformLayout()
        Me.grpSub_VPS.ResumeLayout(False)
        Me.grpSub_VPS.PerformLayout()
        Me.grpSub_Time_Interval.ResumeLayout(False)
        Me.grpSub_Time_Interval.PerformLayout()
        Me.grpOEM_Screens.ResumeLayout(False)
        Me.grpOEM_Screens.PerformLayout()
        Me.grpOEM_Setting.ResumeLayout(False)
        Me.grpOEM_Setting.PerformLayout()
        Me.grpLicense_Detail.ResumeLayout(False)
        Me.grpLicense_Detail.PerformLayout()
        Me.GrpPDF_Export.ResumeLayout(False)
        Me.GrpPDF_Export.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Grp_Sub_LAN_Setting.ResumeLayout(False)
        Me.Grp_Sub_LAN_Setting.PerformLayout()
        Me.Grp_Sub_Admin_Setting.ResumeLayout(False)
        Me.Grp_Sub_Admin_Setting.PerformLayout()
        Me.GrpSystem.ResumeLayout(False)
        Me.GrpSystem.PerformLayout()
        Me.pnl_Sub_Access_Backup.ResumeLayout(False)
        Me.pnl_Sub_Access_Backup.PerformLayout()
        Me.Grp_Auto_Backup.ResumeLayout(False)
        Me.Grp_Auto_Backup.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.TabPage17.ResumeLayout(False)
        Me.TabPage17.PerformLayout()
        Me.pnlTest_Print.ResumeLayout(False)
        Me.pnlTest_Print.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.pnlPrinter_Type.ResumeLayout(False)
        Me.pnlPrinter_Type.PerformLayout()
        Me.grpSub_Dotmatrix_DOS_Printing_Setup.ResumeLayout(False)
        Me.grpSub_Dotmatrix_DOS_Printing_Setup.PerformLayout()
        Me.Grp_Sub_Net_Printing.ResumeLayout(False)
        Me.Grp_Sub_Net_Printing.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.Grp_Sub_Windows_Printing.ResumeLayout(False)
        Me.Grp_Sub_Windows_Printing.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Tab_Dos_Print_Setting.ResumeLayout(False)
        Me.grpSub_Normal_Draf_Print.ResumeLayout(False)
        Me.grpSub_Normal_Draf_Print.PerformLayout()
        Me.Grp_Sub_DRAFT_Printing.ResumeLayout(False)
        Me.Grp_Sub_DRAFT_Printing.PerformLayout()
        Me.GrpPrintingSetting_sub.ResumeLayout(False)
        Me.GrpPrintingSetting_sub.PerformLayout()
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage16.PerformLayout()
        Me.TabPrintSetting.ResumeLayout(False)
        Me.GrpPrintingSetting.ResumeLayout(False)
        Me.GrpPrintingSetting.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.grpWeighbridge_Capacity.ResumeLayout(False)
        Me.grpWeighbridge_Capacity.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.GrpSlipSetting.ResumeLayout(False)
        Me.GrpSlipSetting.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.grpExcel_Password.ResumeLayout(False)
        Me.grpExcel_Password.PerformLayout()
        Me.grpFile_Export_Format.ResumeLayout(False)
        Me.grpFile_Export_Format.PerformLayout()
        Me.GrpGeneralSetting.ResumeLayout(False)
        Me.GrpGeneralSetting.PerformLayout()
        Me.PnlFooter.ResumeLayout(False)
        Me.PnlFooter.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
