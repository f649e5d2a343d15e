Namespace ZenmeVo
Partial Class FrmSystemSetting
    Inherits System.Windows.Forms.Form

    Friend WithEvents chk_Dos_Print_Time As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Dos_Print_Date As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chk_Dos_Print_Net_Wt As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Dos_Print_Tare_Wt As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Dos_Print_Gross_Wt As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Print_Continue As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Dos_Footer_Text As UserControlLibrery.NumericTextBox
    Friend WithEvents chk_Dos_Print_Comp_Name As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Dos_Print_Op_sign As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Dos_Print_Address1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Dos_Print_Footer As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Dos_Print_Address2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Dos_Print_Gross_Date As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Dos_Print_Tare_Date As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Dos_Print_Wt_Seprate_line As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Dos_Print_end_Line As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblWeight_Char As System.Windows.Forms.Label
    Friend WithEvents txt_Dos_Weight_Char As UserControlLibrery.NumericTextBox
    Friend WithEvents lblTotal_Width As System.Windows.Forms.Label
    Friend WithEvents txt_Dos_Total_Width As UserControlLibrery.NumericTextBox
    Friend WithEvents txt_Dos_Mid_Space As UserControlLibrery.NumericTextBox
    Friend WithEvents lblSlip_Column As System.Windows.Forms.Label
    Friend WithEvents lblMid_Space As System.Windows.Forms.Label
    Friend WithEvents cmb_Dos_Slip_Column As UserControlLibrery.ComboBoxX
    Friend WithEvents txt_Dos_Column_Value_width As UserControlLibrery.NumericTextBox
    Friend WithEvents lblLeft_Space As System.Windows.Forms.Label
    Friend WithEvents lblColumn_Header_Value As System.Windows.Forms.Label
    Friend WithEvents txt_Dos_Left_Space As UserControlLibrery.NumericTextBox
    Friend WithEvents txt_Dos_Column_Header_Width As UserControlLibrery.NumericTextBox
    Friend WithEvents lblRight_space As System.Windows.Forms.Label
    Friend WithEvents lblColumn_Header_Width As System.Windows.Forms.Label
    Friend WithEvents txt_Dos_Right_space As UserControlLibrery.NumericTextBox
    Friend WithEvents txt_Dos_Bottom_space As UserControlLibrery.NumericTextBox
    Friend WithEvents lblFeed_Bottom_line As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents lblNet_weight_Text As System.Windows.Forms.Label
    Friend WithEvents txtDos_Slip_No_Caption As UserControlLibrery.NumericTextBox
    Friend WithEvents lblDos_Slip_Caption As System.Windows.Forms.Label
    Friend WithEvents txt_Dos_Net_Wt_Caption As UserControlLibrery.NumericTextBox
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chk_Print_Duplicate_Lable_On_Re_Printing As System.Windows.Forms.CheckBox
    Friend WithEvents pnlWin_Print_Sub_Setting As System.Windows.Forms.Panel
    Friend WithEvents grpOEM_Screens As System.Windows.Forms.GroupBox
    Friend WithEvents btnMain_BG_Image_Path As System.Windows.Forms.Button
    Friend WithEvents lblScreen_Path As System.Windows.Forms.Label
    Friend WithEvents lblParty_Type As System.Windows.Forms.Label
End Class

End Namespace
