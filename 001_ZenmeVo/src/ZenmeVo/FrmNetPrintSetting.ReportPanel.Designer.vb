Namespace ZenmeVo
Partial Class FrmNetPrintSetting
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbControll As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTop As System.Windows.Forms.TextBox
    Friend WithEvents lblTop As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLeft As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents btnSet_Paper_Size As System.Windows.Forms.Button
    Friend WithEvents chkIs_bold As System.Windows.Forms.CheckBox
    Friend WithEvents chkIs_Visible As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFont_Size As System.Windows.Forms.TextBox
    Friend WithEvents btnSet_Field_Property As System.Windows.Forms.Button
    Friend WithEvents pnl_Report As System.Windows.Forms.Panel
    Friend WithEvents pnl_Hight_Wedth As System.Windows.Forms.Panel
    Friend WithEvents pnl_Field_Proparty As System.Windows.Forms.Panel
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Company_Name As System.Windows.Forms.Button
    Friend WithEvents Company_Address As System.Windows.Forms.Button
    Friend WithEvents Print_Date As System.Windows.Forms.Button
    Friend WithEvents Ticket_No As System.Windows.Forms.Button
    Friend WithEvents Heading_Seprater_Line As System.Windows.Forms.Button
    Friend WithEvents Vehicle_No As System.Windows.Forms.Button
    Friend WithEvents Supplier_Name As System.Windows.Forms.Button
    Friend WithEvents Party_Name As System.Windows.Forms.Button
    Friend WithEvents Weight_Seprater_Line As System.Windows.Forms.Button
    Friend WithEvents Field06_Name As System.Windows.Forms.Button
    Friend WithEvents Field05_Name As System.Windows.Forms.Button
    Friend WithEvents Field03_Name As System.Windows.Forms.Button
    Friend WithEvents Field04_Name As System.Windows.Forms.Button
    Friend WithEvents Item_Name As System.Windows.Forms.Button
    Friend WithEvents Field02_Name As System.Windows.Forms.Button
    Friend WithEvents Field01_Name As System.Windows.Forms.Button
    Friend WithEvents Gross_Date As System.Windows.Forms.Button
    Friend WithEvents Gross_Weight As System.Windows.Forms.Button
    Friend WithEvents Tare_Weight As System.Windows.Forms.Button
    Friend WithEvents Tare_Date As System.Windows.Forms.Button
    Friend WithEvents Net_Weight As System.Windows.Forms.Button
    Friend WithEvents Charges As Button
    Friend WithEvents Signature_Seprater_Line As Button
    Friend WithEvents Operator_sign As Button
    Friend WithEvents cmbText_Align As ComboBox
    Friend WithEvents lblLeft_Slip As Label
    Friend WithEvents txtSlip_Left As TextBox
    Friend WithEvents lblTop_Slip As Label
    Friend WithEvents txtSlip_Top As TextBox
    Friend WithEvents pnl_Save As Panel
    Friend WithEvents lblField_Width As Label
End Class
End Namespace
