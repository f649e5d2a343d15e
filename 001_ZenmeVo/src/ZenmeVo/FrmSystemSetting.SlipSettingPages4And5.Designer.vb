Namespace ZenmeVo
Partial Class FrmSystemSetting
    Inherits System.Windows.Forms.Form

    Friend WithEvents chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Default_Gross_Weight_Select_Firat_Time As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Use_Single_Entry As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents txtDed_Default_Per As UserControlLibrery.NumericTextBox
    Friend WithEvents txtDed_Wt_Format As UserControlLibrery.NumericTextBox
    Friend WithEvents txtTareWeightDifrent As UserControlLibrery.NumericTextBox
    Friend WithEvents chkActive_Carton_Weight_Deduction_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Add_Other_Charges_In_Amount As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Tea_Leaf_Deduction_Rain_Red_Long As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_LxBxH_SFT_Calculation As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Bardan_Qty_Per_Bardan_Wt As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_No_Of_Bag_And_Average_Weight_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Auto_Delete_Ticket_on_First_Weight As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Auto_Save_Current_Date_And_Time_In_Slip_Entry As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Make_Net_Weight_Always_Positive As System.Windows.Forms.CheckBox
    Friend WithEvents cmbRound_Deduction_Weight As System.Windows.Forms.ComboBox
    Friend WithEvents chkActive_Round_Deduction As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Per_For_Bardan_Weight_Deduction_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Price_And_Amount_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Bardan_Weight_Deduction_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_New_Weighment_Start_After_Weight_Zero As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Check_Vehicle_Previous_Weighment_Completed As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Delete_Weighment_Entry_Permanently As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Time_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents chkCheckTareWeightDiffrent As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents grpWeighbridge_Capacity As System.Windows.Forms.GroupBox
    Friend WithEvents chkActive_Weighbridge_Capacity As System.Windows.Forms.CheckBox
    Friend WithEvents txtWB_Max_Capacity As UserControlLibrery.NumericTextBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents btnBrowse_ANPR_Read_Vehicle_No As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtANPR_Read_Vehicle_No_File_Path As UserControlLibrery.NumericTextBox
    Friend WithEvents chkActive_ANPR_Read_Vehicle_No_From_File As System.Windows.Forms.CheckBox
    Friend WithEvents lblSupplier_Weight_Deduction_From As System.Windows.Forms.Label
    Friend WithEvents cmbSupp_Wt_Deduction_From As System.Windows.Forms.ComboBox
    Friend WithEvents chkActive_Supp_Wt_Deduction_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_Tare_Label As UserControlLibrery.NumericTextBox
    Friend WithEvents lbl_Tare_Label As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
End Namespace
