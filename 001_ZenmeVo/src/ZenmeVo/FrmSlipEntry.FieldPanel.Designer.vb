Namespace ZenmeVo
Partial Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTicket_No As System.Windows.Forms.Label
    Friend WithEvents lblCharges As System.Windows.Forms.Label
    Friend WithEvents opsGrossWeight As System.Windows.Forms.RadioButton
    Friend WithEvents opsTareWeight As System.Windows.Forms.RadioButton
    Friend WithEvents lblVehicle As System.Windows.Forms.Label
    Friend WithEvents lblItem As System.Windows.Forms.Label
    Friend WithEvents lblNet_Wt As System.Windows.Forms.Label
    Friend WithEvents DtpGrossDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblGrossDate As System.Windows.Forms.Label
    Friend WithEvents lblTareDate As System.Windows.Forms.Label
    Friend WithEvents DtpTareDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents opsManual As System.Windows.Forms.RadioButton
    Friend WithEvents opsAuto As System.Windows.Forms.RadioButton
    Friend WithEvents btnStore As System.Windows.Forms.Button
    Friend WithEvents txtSlipCode As System.Windows.Forms.TextBox
    Friend WithEvents DtpTareTime As System.Windows.Forms.MaskedTextBox
    Friend WithEvents DtpGrossTime As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btnTrTime As System.Windows.Forms.Button
    Friend WithEvents btnGrTime As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents txtTicket_No As UserControlLibrery.NumericTextBox
    Friend WithEvents txtGrossWt As UserControlLibrery.NumericTextBox
    Friend WithEvents txtTareWt As UserControlLibrery.NumericTextBox
    Friend WithEvents txtNetWt As UserControlLibrery.NumericTextBox
    Friend WithEvents txtCharges As UserControlLibrery.NumericTextBox
    Friend WithEvents cmbVehicle As UserControlLibrery.ComboBoxX
    Friend WithEvents cmbItem As UserControlLibrery.ComboBoxX
    Friend WithEvents cmbPaymentMode As UserControlLibrery.ComboBoxX
    Friend WithEvents cmbField02 As UserControlLibrery.ComboBoxX
    Friend WithEvents lblField02_Name As System.Windows.Forms.Label
    Friend WithEvents cmbField01 As UserControlLibrery.ComboBoxX
    Friend WithEvents lbl_Field01_Name As System.Windows.Forms.Label
    Friend WithEvents cmbField03 As UserControlLibrery.ComboBoxX
    Friend WithEvents lbl_Field03_Name As System.Windows.Forms.Label
    Friend WithEvents txtPcs As UserControlLibrery.NumericTextBox
    Friend WithEvents txtField05 As UserControlLibrery.NumericTextBox
    Friend WithEvents lbl_Field05_Name As System.Windows.Forms.Label
    Friend WithEvents txtField06 As UserControlLibrery.NumericTextBox
    Friend WithEvents lbl_Field06_Name As System.Windows.Forms.Label
    Friend WithEvents txtField04 As UserControlLibrery.NumericTextBox
    Friend WithEvents lbl_Field04_Name As System.Windows.Forms.Label
    Friend WithEvents lblMainWeigh As System.Windows.Forms.Label
    Friend WithEvents btnSecond As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents opsNettWeight As System.Windows.Forms.RadioButton
    Friend WithEvents lblLast_Ticket_No_Text As System.Windows.Forms.Label
    Friend WithEvents cmbParty As UserControlLibrery.ComboBoxX
    Friend WithEvents lblPArty As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cmbNavigate As System.Windows.Forms.ComboBox
    Friend WithEvents chkConnetComport As System.Windows.Forms.CheckBox
    Friend WithEvents btnOk As System.Windows.Forms.Button

End Class
End Namespace
