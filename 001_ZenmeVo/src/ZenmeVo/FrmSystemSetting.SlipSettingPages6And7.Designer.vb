Namespace ZenmeVo
Partial Class FrmSystemSetting
    Inherits System.Windows.Forms.Form

    Friend WithEvents txt_Gross_Label As UserControlLibrery.NumericTextBox
    Friend WithEvents lblGross_Label As System.Windows.Forms.Label
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents chkActive_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisable_Charge_Field As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Calculate_Pieces_From_Weight As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Check_Vehicle_Tare_Tolerance As System.Windows.Forms.CheckBox
    Friend WithEvents chkSelect_Price_From_Product_Master As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Calculate_NET_Weight_Before_Save_And_Display As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Disable_to_Save_MAC_ID As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Transfer_Slip_Record_From_PC_To_Server As System.Windows.Forms.CheckBox
    Friend WithEvents chkSet_New_Password_For_Manual_Weight_Entry As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblPassword_Delete As System.Windows.Forms.Label
    Friend WithEvents chk_Set_New_Pass_For_Edit_Delete_Option As System.Windows.Forms.CheckBox
    Friend WithEvents txtPassword_For_Delete As UserControlLibrery.NumericTextBox
    Friend WithEvents lblPassword_For_Edit As System.Windows.Forms.Label
    Friend WithEvents txtPassword_For_Edit As UserControlLibrery.NumericTextBox
    Friend WithEvents lblPassword_For_Print As System.Windows.Forms.Label
    Friend WithEvents txtPassword_For_Print As UserControlLibrery.NumericTextBox
    Friend WithEvents txtNew_Password_For_Manual_Weight_Entry As UserControlLibrery.NumericTextBox
    Friend WithEvents chkActive_Charges_Pick_From_Field01 As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Hide_Weight_Display_on_Slip_Entry As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Ticket_Navigation_In_Slip_Entry As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Report_Filter_Fill_From_Slip_Entry As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Malty_Filter_In_Reports As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtReferance_Ticket_No_Padding_Digit As UserControlLibrery.NumericTextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents cmbReferance_Ticket_No_Generate_On As UserControlLibrery.ComboBoxX
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents chkActive_Generate_Ticket_Referance_No As System.Windows.Forms.CheckBox
    Friend WithEvents txtReferance_Ticket_No_Perfix As UserControlLibrery.NumericTextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btnDelete_ALL_Ticket As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents chkActive_Essay_Indicator As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents chkActive_Add_Dummy_Zero As System.Windows.Forms.CheckBox
    Friend WithEvents txtAdd_Dummy_Zero As UserControlLibrery.NumericTextBox
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox

End Class
End Namespace
