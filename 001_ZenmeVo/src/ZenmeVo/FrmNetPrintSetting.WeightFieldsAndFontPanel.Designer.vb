Namespace ZenmeVo
Partial Class FrmNetPrintSetting
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblAll_Control_Font_Name As System.Windows.Forms.Label
    Friend WithEvents lblSet_Font_And_Size As System.Windows.Forms.Label
    Friend WithEvents txtAll_Controll_Font_Size As System.Windows.Forms.TextBox
    Friend WithEvents cmbFont_Name As System.Windows.Forms.ComboBox
    Friend WithEvents btnSet_All_Control_Font_Size As System.Windows.Forms.Button
    Friend WithEvents btnSet_Default_All_Control_Font_Size As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnRefresh_Field_Setting_From_Master As System.Windows.Forms.Button
    Friend WithEvents txtNo_Of_Copy As System.Windows.Forms.TextBox
    Friend WithEvents chkIs_Ticket_Cutting_Line As System.Windows.Forms.CheckBox
    Friend WithEvents chkTicket_Print_Set_TopMost As System.Windows.Forms.CheckBox
    Friend WithEvents chkAsk_To_User_For_Print_Another_Copy As System.Windows.Forms.CheckBox
    Friend WithEvents Footer_Detail As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtField_Text As System.Windows.Forms.TextBox
    Friend WithEvents Extra4 As System.Windows.Forms.Button
    Friend WithEvents Extra3 As System.Windows.Forms.Button
    Friend WithEvents Extra2 As System.Windows.Forms.Button
    Friend WithEvents Extra1 As System.Windows.Forms.Button
    Friend WithEvents PaymentMode As System.Windows.Forms.Button
    Friend WithEvents Gr_Kg As System.Windows.Forms.Button
    Friend WithEvents Nt_Kg As System.Windows.Forms.Button
    Friend WithEvents Tr_Kg As System.Windows.Forms.Button
    Friend WithEvents Net_Wt As System.Windows.Forms.Button
    Friend WithEvents Tare_Wt As System.Windows.Forms.Button
    Friend WithEvents Gross_Wt As System.Windows.Forms.Button
    Friend WithEvents grpFont As System.Windows.Forms.GroupBox
    Friend WithEvents opsSelected_Controll As System.Windows.Forms.RadioButton
    Friend WithEvents opsAll_Controll As System.Windows.Forms.RadioButton
    Friend WithEvents pnlPrinter As System.Windows.Forms.Panel
    Friend WithEvents btnSet_Printer_Name As System.Windows.Forms.Button
    Friend WithEvents cmbPrinter_Name As System.Windows.Forms.ComboBox
    Friend WithEvents lblPrinter_Name As System.Windows.Forms.Label
    Friend WithEvents Deduction_Wt As System.Windows.Forms.Button
    Friend WithEvents Deduction_Kg As System.Windows.Forms.Button
    Friend WithEvents Deduction_Weight As System.Windows.Forms.Button
    Friend WithEvents Final_Wt As System.Windows.Forms.Button
    Friend WithEvents Final_Kg As System.Windows.Forms.Button
    Friend WithEvents Final_Weight As System.Windows.Forms.Button
    Friend WithEvents chkIs_Manual_Weight_Indication As System.Windows.Forms.CheckBox
    Friend WithEvents Amount_text As System.Windows.Forms.Button
    Friend WithEvents Amount As System.Windows.Forms.Button
    Friend WithEvents Price_Text As System.Windows.Forms.Button
    Friend WithEvents Price As System.Windows.Forms.Button
    Friend WithEvents PnlBg As System.Windows.Forms.Panel
    Friend WithEvents pnlRuler_Setting As System.Windows.Forms.Panel
    Friend WithEvents btnSet_Change_Ruler_Type As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbRuler_Type As System.Windows.Forms.ComboBox
    Friend WithEvents chkApply_Font As System.Windows.Forms.CheckBox
    Friend WithEvents chkApply_Font_Size As System.Windows.Forms.CheckBox
    Friend WithEvents chkApply_Width_All As System.Windows.Forms.CheckBox
End Class
End Namespace
