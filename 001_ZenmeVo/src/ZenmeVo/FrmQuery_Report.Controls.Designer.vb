Namespace ZenmeVo
Partial Class FrmQuery_Report
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents grpDesingMode As System.Windows.Forms.GroupBox

    Friend WithEvents txtReport_Name As UserControlLibrery.NumericTextBox
    Friend WithEvents lblReport_Name As System.Windows.Forms.Label
    Friend WithEvents txtQuery_String As UserControlLibrery.NumericTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtWhere_String As UserControlLibrery.NumericTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtOrder_By As UserControlLibrery.NumericTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkIsDt As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsTime As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsParty As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsSupplier As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsItem As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsField01 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsField06 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsField05 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsField04 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsField03 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsField02 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsPcs As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsTicket_No As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsTicket_Status As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsPayMode As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsUser As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave_Report As System.Windows.Forms.Button
    Friend WithEvents TrvReports As System.Windows.Forms.TreeView
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents opsReport_Design As System.Windows.Forms.RadioButton
    Friend WithEvents opsReport_View As System.Windows.Forms.RadioButton
    Friend WithEvents btnDesing_Report As System.Windows.Forms.Button
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents txtRepCode As UserControlLibrery.NumericTextBox
    Friend WithEvents btnDelete_Report As System.Windows.Forms.Button
    Friend WithEvents grpReport_View As System.Windows.Forms.GroupBox
    Friend WithEvents cmbWB_Type As UserControlLibrery.ComboBoxX
    Friend WithEvents lblWB_Type As System.Windows.Forms.Label
    Friend WithEvents txtPcs As UserControlLibrery.NumericTextBox
    Friend WithEvents lblPcs As System.Windows.Forms.Label
    Friend WithEvents cmbSupplier As UserControlLibrery.ComboBoxX
    Friend WithEvents txtField06 As UserControlLibrery.NumericTextBox
    Friend WithEvents lblField06 As System.Windows.Forms.Label
    Friend WithEvents lblSupplier As System.Windows.Forms.Label
    Friend WithEvents txtField05 As UserControlLibrery.NumericTextBox
    Friend WithEvents lblField05 As System.Windows.Forms.Label
    Friend WithEvents txtField04 As UserControlLibrery.NumericTextBox
    Friend WithEvents cmbParty_Name As UserControlLibrery.ComboBoxX
    Friend WithEvents lblField04 As System.Windows.Forms.Label
    Friend WithEvents lblParty As System.Windows.Forms.Label
    Friend WithEvents lblPayment_Mode As System.Windows.Forms.Label
    Friend WithEvents lblItem As System.Windows.Forms.Label
    Friend WithEvents cmbPayment_Mode As UserControlLibrery.ComboBoxX
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents cmb_Ticket_Status As UserControlLibrery.ComboBoxX
    Friend WithEvents DtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTicket_Status As System.Windows.Forms.Label
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents DtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblvihecleName As System.Windows.Forms.Label
    Friend WithEvents cmbUserName As UserControlLibrery.ComboBoxX
    Friend WithEvents lbl_Field01_Name As System.Windows.Forms.Label
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents cmbTime_type As UserControlLibrery.ComboBoxX
    Friend WithEvents lbl_Field02_Name As System.Windows.Forms.Label
    Friend WithEvents DtpTo_time As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Field03_Name As System.Windows.Forms.Label
    Friend WithEvents DtpFrom_Time As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFronSlipNo As System.Windows.Forms.Label
    Friend WithEvents lblTime_type As System.Windows.Forms.Label
End Class
End Namespace
