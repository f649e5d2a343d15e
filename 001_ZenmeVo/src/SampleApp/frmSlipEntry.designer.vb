Namespace SampleApp
Partial Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSlipEntry))
        Me.opsNettWeight = New System.Windows.Forms.RadioButton
        Me.opsTareWeight = New System.Windows.Forms.RadioButton
        Me.opsGrossWeight = New System.Windows.Forms.RadioButton
        Me.txtGrossWt = New UserControlLibrery.NumericTextBox
        Me.txtTareWt = New UserControlLibrery.NumericTextBox
        Me.txtNetWt = New UserControlLibrery.NumericTextBox
        Me.lblNet_Wt = New System.Windows.Forms.Label
        Me.txtSlipCode = New System.Windows.Forms.TextBox
        Me.lblGrossDate = New System.Windows.Forms.Label
        Me.DtpGrossDate = New System.Windows.Forms.DateTimePicker
        Me.lblTareDate = New System.Windows.Forms.Label
        Me.DtpTareDate = New System.Windows.Forms.DateTimePicker
        Me.btnTrTime = New System.Windows.Forms.Button
        Me.DtpGrossTime = New System.Windows.Forms.MaskedTextBox
        Me.btnGrTime = New System.Windows.Forms.Button
        Me.DtpTareTime = New System.Windows.Forms.MaskedTextBox
        Me.btnStore = New System.Windows.Forms.Button
        Me.txtTicket_No = New UserControlLibrery.NumericTextBox
        Me.lblTicket_No = New System.Windows.Forms.Label
        Me.btnSecond = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.cmbParty = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblPArty = New System.Windows.Forms.Label
        Me.txtField06 = New UserControlLibrery.NumericTextBox
        Me.lbl_Field06_Name = New System.Windows.Forms.Label
        Me.txtField05 = New UserControlLibrery.NumericTextBox
        Me.lbl_Field05_Name = New System.Windows.Forms.Label
        Me.txtPcs = New UserControlLibrery.NumericTextBox
        Me.lblPcs = New System.Windows.Forms.Label
        Me.cmbField03 = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lbl_Field03_Name = New System.Windows.Forms.Label
        Me.cmbField01 = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lbl_Field01_Name = New System.Windows.Forms.Label
        Me.cmbField02 = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblField02_Name = New System.Windows.Forms.Label
        Me.cmbPaymentMode = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmbItem = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmbVehicle = New UserControlLibrery.ComboBoxX(Me.components)
        Me.txtCharges = New UserControlLibrery.NumericTextBox
        Me.lblCharges = New System.Windows.Forms.Label
        Me.lblItem = New System.Windows.Forms.Label
        Me.lblVehicle = New System.Windows.Forms.Label
        Me.txtField04 = New UserControlLibrery.NumericTextBox
        Me.lbl_Field04_Name = New System.Windows.Forms.Label
        Me.lblMainWeigh = New System.Windows.Forms.Label
        Me.opsManual = New System.Windows.Forms.RadioButton
        Me.opsAuto = New System.Windows.Forms.RadioButton
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblHeading = New System.Windows.Forms.Label
        Me.lblLast_Ticket_No = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.cmbNavigate = New System.Windows.Forms.ComboBox
        Me.chkConnetComport = New System.Windows.Forms.CheckBox
        Me.btnOk = New System.Windows.Forms.Button
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.Pr = New System.Windows.Forms.ProgressBar
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chk_Configure_Setting = New System.Windows.Forms.CheckBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.pnl_Weight_Display = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnl_Weight = New System.Windows.Forms.Panel
        Me.pnl_Ticket_No = New System.Windows.Forms.Panel
        Me.pnl_Date = New System.Windows.Forms.Panel
        Me.pln_Field = New System.Windows.Forms.Panel
        Me.pnl_First_Second = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.StatusBar = New System.Windows.Forms.StatusStrip
        Me.KeyNm = New System.Windows.Forms.ToolStripStatusLabel
        Me.PkVal = New System.Windows.Forms.ToolStripStatusLabel
        Me.CurentYear = New System.Windows.Forms.ToolStripStatusLabel
        Me.UserName_St = New System.Windows.Forms.ToolStripStatusLabel
        Me.RecordMode = New System.Windows.Forms.ToolStripStatusLabel
        Me.NumLock = New System.Windows.Forms.ToolStripStatusLabel
        Me.CapsLock = New System.Windows.Forms.ToolStripStatusLabel
        Me.DBType = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnOther = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnReports = New System.Windows.Forms.Button
        Me.btnDelete_Slip = New System.Windows.Forms.Button
        Me.btnExport_Excel = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.btn_Close = New System.Windows.Forms.Button
        Me.btn_Product_Master = New System.Windows.Forms.Button
        Me.btn_Vehicle_Master = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btn_Party_Master = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.pnl_Configure_Admin_Setting = New System.Windows.Forms.Panel
        Me.btn_Comport_Setting = New System.Windows.Forms.Button
        Me.btn_Set_Password = New System.Windows.Forms.Button
        Me.btn_System_Setting = New System.Windows.Forms.Button
        Me.btn_Field_Setting = New System.Windows.Forms.Button
        Me.pnlFooter.SuspendLayout()
        Me.pnl_Weight_Display.SuspendLayout()
        Me.pnl_Weight.SuspendLayout()
        Me.pnl_Ticket_No.SuspendLayout()
        Me.pnl_Date.SuspendLayout()
        Me.pln_Field.SuspendLayout()
        Me.pnl_First_Second.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnl_Configure_Admin_Setting.SuspendLayout()
        Me.SuspendLayout()
        '
        'opsNettWeight
        '
        Me.opsNettWeight.AutoSize = True
        Me.opsNettWeight.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opsNettWeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.opsNettWeight.Location = New System.Drawing.Point(4, 484)
        Me.opsNettWeight.Name = "opsNettWeight"
        Me.opsNettWeight.Size = New System.Drawing.Size(57, 20)
        Me.opsNettWeight.TabIndex = 2
        Me.opsNettWeight.Text = "&Nett"
        Me.opsNettWeight.UseVisualStyleBackColor = True
        '
        'opsTareWeight
        '
        Me.opsTareWeight.AutoSize = True
        Me.opsTareWeight.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opsTareWeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.opsTareWeight.Location = New System.Drawing.Point(18, 34)
        Me.opsTareWeight.Name = "opsTareWeight"
        Me.opsTareWeight.Size = New System.Drawing.Size(130, 20)
        Me.opsTareWeight.TabIndex = 2
        Me.opsTareWeight.Text = "&Tare Weight   :"
        Me.ToolTip1.SetToolTip(Me.opsTareWeight, "Confirm Tare Weight For Ticket.")
        Me.opsTareWeight.UseVisualStyleBackColor = True
        '
        'opsGrossWeight
        '
        Me.opsGrossWeight.AutoSize = True
        Me.opsGrossWeight.Checked = True
        Me.opsGrossWeight.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opsGrossWeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.opsGrossWeight.Location = New System.Drawing.Point(17, 7)
        Me.opsGrossWeight.Name = "opsGrossWeight"
        Me.opsGrossWeight.Size = New System.Drawing.Size(131, 20)
        Me.opsGrossWeight.TabIndex = 0
        Me.opsGrossWeight.TabStop = True
        Me.opsGrossWeight.Text = "&Gross Weight :"
        Me.ToolTip1.SetToolTip(Me.opsGrossWeight, "Confirm Gross Weight For Ticket.")
        Me.opsGrossWeight.UseVisualStyleBackColor = True
        '
        'txtGrossWt
        '
        Me.txtGrossWt.BackColor = System.Drawing.Color.White
        Me.txtGrossWt.Enabled = False
        Me.txtGrossWt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrossWt.iAllowDecimal = True
        Me.txtGrossWt.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGrossWt.iFormat = "########.00"
        Me.txtGrossWt.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtGrossWt.iLostFoucsColor = System.Drawing.Color.White
        Me.txtGrossWt.iMax = 0
        Me.txtGrossWt.iMin = 0
        Me.txtGrossWt.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.FLOATING
        Me.txtGrossWt.Location = New System.Drawing.Point(153, 6)
        Me.txtGrossWt.MaxLength = 11
        Me.txtGrossWt.Name = "txtGrossWt"
        Me.txtGrossWt.ReadOnly = True
        Me.txtGrossWt.Size = New System.Drawing.Size(99, 22)
        Me.txtGrossWt.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtGrossWt, "Display Gross Weight," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "And Not Editable.")
        '
        'txtTareWt
        '
        Me.txtTareWt.BackColor = System.Drawing.Color.White
        Me.txtTareWt.Enabled = False
        Me.txtTareWt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTareWt.iAllowDecimal = True
        Me.txtTareWt.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTareWt.iFormat = "########.00"
        Me.txtTareWt.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtTareWt.iLostFoucsColor = System.Drawing.Color.White
        Me.txtTareWt.iMax = 0
        Me.txtTareWt.iMin = 0
        Me.txtTareWt.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.FLOATING
        Me.txtTareWt.Location = New System.Drawing.Point(153, 33)
        Me.txtTareWt.MaxLength = 11
        Me.txtTareWt.Name = "txtTareWt"
        Me.txtTareWt.ReadOnly = True
        Me.txtTareWt.Size = New System.Drawing.Size(99, 22)
        Me.txtTareWt.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtTareWt, "Display Tare Weight," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "And Not Editable.")
        '
        'txtNetWt
        '
        Me.txtNetWt.BackColor = System.Drawing.Color.White
        Me.txtNetWt.Enabled = False
        Me.txtNetWt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetWt.iAllowDecimal = True
        Me.txtNetWt.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNetWt.iFormat = "########.00"
        Me.txtNetWt.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtNetWt.iLostFoucsColor = System.Drawing.Color.White
        Me.txtNetWt.iMax = 0
        Me.txtNetWt.iMin = 0
        Me.txtNetWt.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.FLOATING
        Me.txtNetWt.Location = New System.Drawing.Point(153, 61)
        Me.txtNetWt.MaxLength = 11
        Me.txtNetWt.Name = "txtNetWt"
        Me.txtNetWt.ReadOnly = True
        Me.txtNetWt.Size = New System.Drawing.Size(99, 22)
        Me.txtNetWt.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtNetWt, "Display Net Weight," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "And Not Editable.")
        '
        'lblNet_Wt
        '
        Me.lblNet_Wt.AutoSize = True
        Me.lblNet_Wt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNet_Wt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblNet_Wt.Location = New System.Drawing.Point(51, 64)
        Me.lblNet_Wt.Name = "lblNet_Wt"
        Me.lblNet_Wt.Size = New System.Drawing.Size(97, 16)
        Me.lblNet_Wt.TabIndex = 4
        Me.lblNet_Wt.Text = "Net Weight :"
        Me.ToolTip1.SetToolTip(Me.lblNet_Wt, "Display Net Weight," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "And Not Editable.")
        '
        'txtSlipCode
        '
        Me.txtSlipCode.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSlipCode.Location = New System.Drawing.Point(66, 484)
        Me.txtSlipCode.Name = "txtSlipCode"
        Me.txtSlipCode.Size = New System.Drawing.Size(12, 23)
        Me.txtSlipCode.TabIndex = 3
        Me.txtSlipCode.TabStop = False
        Me.txtSlipCode.Visible = False
        '
        'lblGrossDate
        '
        Me.lblGrossDate.AutoSize = True
        Me.lblGrossDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrossDate.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblGrossDate.Location = New System.Drawing.Point(3, 11)
        Me.lblGrossDate.Name = "lblGrossDate"
        Me.lblGrossDate.Size = New System.Drawing.Size(96, 16)
        Me.lblGrossDate.TabIndex = 0
        Me.lblGrossDate.Text = "Gross Date :"
        '
        'DtpGrossDate
        '
        Me.DtpGrossDate.CustomFormat = "dd/MM/yyyy"
        Me.DtpGrossDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpGrossDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpGrossDate.Location = New System.Drawing.Point(99, 7)
        Me.DtpGrossDate.Name = "DtpGrossDate"
        Me.DtpGrossDate.Size = New System.Drawing.Size(103, 23)
        Me.DtpGrossDate.TabIndex = 1
        '
        'lblTareDate
        '
        Me.lblTareDate.AutoSize = True
        Me.lblTareDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTareDate.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblTareDate.Location = New System.Drawing.Point(4, 40)
        Me.lblTareDate.Name = "lblTareDate"
        Me.lblTareDate.Size = New System.Drawing.Size(87, 16)
        Me.lblTareDate.TabIndex = 4
        Me.lblTareDate.Text = "Tare Date :"
        '
        'DtpTareDate
        '
        Me.DtpTareDate.CustomFormat = "dd/MM/yyyy"
        Me.DtpTareDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpTareDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpTareDate.Location = New System.Drawing.Point(100, 36)
        Me.DtpTareDate.Name = "DtpTareDate"
        Me.DtpTareDate.Size = New System.Drawing.Size(103, 23)
        Me.DtpTareDate.TabIndex = 5
        '
        'btnTrTime
        '
        Me.btnTrTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTrTime.Location = New System.Drawing.Point(257, 36)
        Me.btnTrTime.Name = "btnTrTime"
        Me.btnTrTime.Size = New System.Drawing.Size(30, 23)
        Me.btnTrTime.TabIndex = 7
        Me.btnTrTime.TabStop = False
        Me.btnTrTime.Text = "T"
        Me.ToolTip1.SetToolTip(Me.btnTrTime, "Display Current Time For Tare Weight.")
        Me.btnTrTime.UseVisualStyleBackColor = True
        '
        'DtpGrossTime
        '
        Me.DtpGrossTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpGrossTime.Location = New System.Drawing.Point(211, 7)
        Me.DtpGrossTime.Mask = "##:##"
        Me.DtpGrossTime.Name = "DtpGrossTime"
        Me.DtpGrossTime.Size = New System.Drawing.Size(39, 22)
        Me.DtpGrossTime.TabIndex = 2
        '
        'btnGrTime
        '
        Me.btnGrTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGrTime.Location = New System.Drawing.Point(256, 7)
        Me.btnGrTime.Name = "btnGrTime"
        Me.btnGrTime.Size = New System.Drawing.Size(30, 23)
        Me.btnGrTime.TabIndex = 3
        Me.btnGrTime.TabStop = False
        Me.btnGrTime.Text = "T"
        Me.ToolTip1.SetToolTip(Me.btnGrTime, "Display Current Time For Gross Weight.")
        Me.btnGrTime.UseVisualStyleBackColor = True
        '
        'DtpTareTime
        '
        Me.DtpTareTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpTareTime.Location = New System.Drawing.Point(212, 36)
        Me.DtpTareTime.Mask = "##:##"
        Me.DtpTareTime.Name = "DtpTareTime"
        Me.DtpTareTime.Size = New System.Drawing.Size(39, 22)
        Me.DtpTareTime.TabIndex = 6
        '
        'btnStore
        '
        Me.btnStore.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStore.ForeColor = System.Drawing.Color.Navy
        Me.btnStore.Location = New System.Drawing.Point(270, 96)
        Me.btnStore.Name = "btnStore"
        Me.btnStore.Size = New System.Drawing.Size(165, 31)
        Me.btnStore.TabIndex = 4
        Me.btnStore.Text = "Capture Weight "
        Me.ToolTip1.SetToolTip(Me.btnStore, "Confirm Weight For Ticket." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F5," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Altr + C.")
        Me.btnStore.UseVisualStyleBackColor = True
        '
        'txtTicket_No
        '
        Me.txtTicket_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTicket_No.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTicket_No.iFormat = "###########.00"
        Me.txtTicket_No.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtTicket_No.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtTicket_No.iMax = 0
        Me.txtTicket_No.iMin = 0
        Me.txtTicket_No.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TEXTNUMBER
        Me.txtTicket_No.Location = New System.Drawing.Point(149, 8)
        Me.txtTicket_No.MaxLength = 15
        Me.txtTicket_No.Name = "txtTicket_No"
        Me.txtTicket_No.Size = New System.Drawing.Size(102, 22)
        Me.txtTicket_No.TabIndex = 1
        '
        'lblTicket_No
        '
        Me.lblTicket_No.AutoSize = True
        Me.lblTicket_No.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTicket_No.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblTicket_No.Location = New System.Drawing.Point(60, 11)
        Me.lblTicket_No.Name = "lblTicket_No"
        Me.lblTicket_No.Size = New System.Drawing.Size(83, 16)
        Me.lblTicket_No.TabIndex = 0
        Me.lblTicket_No.Text = "Ticket &No :"
        '
        'btnSecond
        '
        Me.btnSecond.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSecond.Location = New System.Drawing.Point(86, 9)
        Me.btnSecond.Name = "btnSecond"
        Me.btnSecond.Size = New System.Drawing.Size(75, 28)
        Me.btnSecond.TabIndex = 1
        Me.btnSecond.Text = "Sec&ond"
        Me.ToolTip1.SetToolTip(Me.btnSecond, "Take Second Weight For Ticket." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Altr + O" & _
                "," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F3.")
        Me.btnSecond.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(5, 9)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 28)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "&First"
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Take First Weight For Ticket ." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Altr + F" & _
                "," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F2.")
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'cmbParty
        '
        Me.cmbParty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbParty.FormattingEnabled = True
        Me.cmbParty.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbParty.iIsFiler = False
        Me.cmbParty.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbParty.Location = New System.Drawing.Point(165, 6)
        Me.cmbParty.MaxLength = 50
        Me.cmbParty.Name = "cmbParty"
        Me.cmbParty.Size = New System.Drawing.Size(224, 24)
        Me.cmbParty.TabIndex = 1
        '
        'lblPArty
        '
        Me.lblPArty.AutoSize = True
        Me.lblPArty.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPArty.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblPArty.Location = New System.Drawing.Point(3, 9)
        Me.lblPArty.Name = "lblPArty"
        Me.lblPArty.Size = New System.Drawing.Size(102, 16)
        Me.lblPArty.TabIndex = 0
        Me.lblPArty.Text = "Party Name :"
        '
        'txtField06
        '
        Me.txtField06.BackColor = System.Drawing.Color.White
        Me.txtField06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField06.iAllowDecimal = True
        Me.txtField06.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtField06.iFormat = "########"
        Me.txtField06.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtField06.iLostFoucsColor = System.Drawing.Color.White
        Me.txtField06.iMax = 0
        Me.txtField06.iMin = 0
        Me.txtField06.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TEXTNUMBER
        Me.txtField06.Location = New System.Drawing.Point(165, 293)
        Me.txtField06.MaxLength = 50
        Me.txtField06.Name = "txtField06"
        Me.txtField06.Size = New System.Drawing.Size(224, 22)
        Me.txtField06.TabIndex = 22
        '
        'lbl_Field06_Name
        '
        Me.lbl_Field06_Name.AutoSize = True
        Me.lbl_Field06_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field06_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Field06_Name.Location = New System.Drawing.Point(3, 293)
        Me.lbl_Field06_Name.Name = "lbl_Field06_Name"
        Me.lbl_Field06_Name.Size = New System.Drawing.Size(112, 16)
        Me.lbl_Field06_Name.TabIndex = 21
        Me.lbl_Field06_Name.Text = "Field06_Name"
        '
        'txtField05
        '
        Me.txtField05.BackColor = System.Drawing.Color.White
        Me.txtField05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField05.iAllowDecimal = True
        Me.txtField05.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtField05.iFormat = "########"
        Me.txtField05.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtField05.iLostFoucsColor = System.Drawing.Color.White
        Me.txtField05.iMax = 0
        Me.txtField05.iMin = 0
        Me.txtField05.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TEXTNUMBER
        Me.txtField05.Location = New System.Drawing.Point(165, 265)
        Me.txtField05.MaxLength = 50
        Me.txtField05.Name = "txtField05"
        Me.txtField05.Size = New System.Drawing.Size(224, 22)
        Me.txtField05.TabIndex = 20
        '
        'lbl_Field05_Name
        '
        Me.lbl_Field05_Name.AutoSize = True
        Me.lbl_Field05_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field05_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Field05_Name.Location = New System.Drawing.Point(2, 268)
        Me.lbl_Field05_Name.Name = "lbl_Field05_Name"
        Me.lbl_Field05_Name.Size = New System.Drawing.Size(112, 16)
        Me.lbl_Field05_Name.TabIndex = 19
        Me.lbl_Field05_Name.Text = "Field05_Name"
        '
        'txtPcs
        '
        Me.txtPcs.BackColor = System.Drawing.Color.White
        Me.txtPcs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPcs.iAllowDecimal = True
        Me.txtPcs.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPcs.iFormat = "########"
        Me.txtPcs.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtPcs.iLostFoucsColor = System.Drawing.Color.White
        Me.txtPcs.iMax = 0
        Me.txtPcs.iMin = 0
        Me.txtPcs.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TEXTNUMBER
        Me.txtPcs.Location = New System.Drawing.Point(165, 209)
        Me.txtPcs.MaxLength = 50
        Me.txtPcs.Name = "txtPcs"
        Me.txtPcs.Size = New System.Drawing.Size(224, 22)
        Me.txtPcs.TabIndex = 16
        '
        'lblPcs
        '
        Me.lblPcs.AutoSize = True
        Me.lblPcs.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPcs.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblPcs.Location = New System.Drawing.Point(2, 212)
        Me.lblPcs.Name = "lblPcs"
        Me.lblPcs.Size = New System.Drawing.Size(43, 16)
        Me.lblPcs.TabIndex = 15
        Me.lblPcs.Text = "P&cs.:"
        '
        'cmbField03
        '
        Me.cmbField03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbField03.FormattingEnabled = True
        Me.cmbField03.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbField03.iIsFiler = False
        Me.cmbField03.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbField03.Location = New System.Drawing.Point(165, 179)
        Me.cmbField03.MaxLength = 50
        Me.cmbField03.Name = "cmbField03"
        Me.cmbField03.Size = New System.Drawing.Size(224, 24)
        Me.cmbField03.TabIndex = 14
        '
        'lbl_Field03_Name
        '
        Me.lbl_Field03_Name.AutoSize = True
        Me.lbl_Field03_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field03_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Field03_Name.Location = New System.Drawing.Point(2, 182)
        Me.lbl_Field03_Name.Name = "lbl_Field03_Name"
        Me.lbl_Field03_Name.Size = New System.Drawing.Size(112, 16)
        Me.lbl_Field03_Name.TabIndex = 13
        Me.lbl_Field03_Name.Text = "Field03_Name"
        '
        'cmbField01
        '
        Me.cmbField01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbField01.FormattingEnabled = True
        Me.cmbField01.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbField01.iIsFiler = False
        Me.cmbField01.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbField01.Location = New System.Drawing.Point(165, 119)
        Me.cmbField01.MaxLength = 50
        Me.cmbField01.Name = "cmbField01"
        Me.cmbField01.Size = New System.Drawing.Size(224, 24)
        Me.cmbField01.TabIndex = 10
        '
        'lbl_Field01_Name
        '
        Me.lbl_Field01_Name.AutoSize = True
        Me.lbl_Field01_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field01_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Field01_Name.Location = New System.Drawing.Point(2, 122)
        Me.lbl_Field01_Name.Name = "lbl_Field01_Name"
        Me.lbl_Field01_Name.Size = New System.Drawing.Size(112, 16)
        Me.lbl_Field01_Name.TabIndex = 9
        Me.lbl_Field01_Name.Text = "&Field01_Name"
        '
        'cmbField02
        '
        Me.cmbField02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbField02.FormattingEnabled = True
        Me.cmbField02.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbField02.iIsFiler = False
        Me.cmbField02.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbField02.Location = New System.Drawing.Point(165, 149)
        Me.cmbField02.MaxLength = 50
        Me.cmbField02.Name = "cmbField02"
        Me.cmbField02.Size = New System.Drawing.Size(224, 24)
        Me.cmbField02.TabIndex = 12
        '
        'lblField02_Name
        '
        Me.lblField02_Name.AutoSize = True
        Me.lblField02_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField02_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblField02_Name.Location = New System.Drawing.Point(2, 152)
        Me.lblField02_Name.Name = "lblField02_Name"
        Me.lblField02_Name.Size = New System.Drawing.Size(112, 16)
        Me.lblField02_Name.TabIndex = 11
        Me.lblField02_Name.Text = "Field02_Name"
        '
        'cmbPaymentMode
        '
        Me.cmbPaymentMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaymentMode.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPaymentMode.FormattingEnabled = True
        Me.cmbPaymentMode.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbPaymentMode.iIsFiler = False
        Me.cmbPaymentMode.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbPaymentMode.Items.AddRange(New Object() {"Cash", "Pending"})
        Me.cmbPaymentMode.Location = New System.Drawing.Point(270, 91)
        Me.cmbPaymentMode.Name = "cmbPaymentMode"
        Me.cmbPaymentMode.Size = New System.Drawing.Size(119, 24)
        Me.cmbPaymentMode.TabIndex = 8
        '
        'cmbItem
        '
        Me.cmbItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbItem.FormattingEnabled = True
        Me.cmbItem.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbItem.iIsFiler = False
        Me.cmbItem.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbItem.Location = New System.Drawing.Point(165, 64)
        Me.cmbItem.MaxLength = 50
        Me.cmbItem.Name = "cmbItem"
        Me.cmbItem.Size = New System.Drawing.Size(224, 24)
        Me.cmbItem.TabIndex = 5
        '
        'cmbVehicle
        '
        Me.cmbVehicle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVehicle.FormattingEnabled = True
        Me.cmbVehicle.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbVehicle.iIsFiler = False
        Me.cmbVehicle.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbVehicle.Location = New System.Drawing.Point(165, 36)
        Me.cmbVehicle.MaxLength = 50
        Me.cmbVehicle.Name = "cmbVehicle"
        Me.cmbVehicle.Size = New System.Drawing.Size(224, 24)
        Me.cmbVehicle.TabIndex = 3
        '
        'txtCharges
        '
        Me.txtCharges.BackColor = System.Drawing.Color.White
        Me.txtCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCharges.iAllowDecimal = True
        Me.txtCharges.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCharges.iFormat = "########.00"
        Me.txtCharges.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtCharges.iLostFoucsColor = System.Drawing.Color.White
        Me.txtCharges.iMax = 0
        Me.txtCharges.iMin = 0
        Me.txtCharges.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.FLOATING
        Me.txtCharges.Location = New System.Drawing.Point(165, 92)
        Me.txtCharges.MaxLength = 5
        Me.txtCharges.Name = "txtCharges"
        Me.txtCharges.Size = New System.Drawing.Size(99, 22)
        Me.txtCharges.TabIndex = 7
        '
        'lblCharges
        '
        Me.lblCharges.AutoSize = True
        Me.lblCharges.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCharges.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblCharges.Location = New System.Drawing.Point(2, 95)
        Me.lblCharges.Name = "lblCharges"
        Me.lblCharges.Size = New System.Drawing.Size(77, 16)
        Me.lblCharges.TabIndex = 6
        Me.lblCharges.Text = "Charges :"
        '
        'lblItem
        '
        Me.lblItem.AutoSize = True
        Me.lblItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblItem.Location = New System.Drawing.Point(2, 68)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(94, 16)
        Me.lblItem.TabIndex = 4
        Me.lblItem.Text = "Item Name:"
        '
        'lblVehicle
        '
        Me.lblVehicle.AutoSize = True
        Me.lblVehicle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVehicle.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblVehicle.Location = New System.Drawing.Point(2, 40)
        Me.lblVehicle.Name = "lblVehicle"
        Me.lblVehicle.Size = New System.Drawing.Size(70, 16)
        Me.lblVehicle.TabIndex = 2
        Me.lblVehicle.Text = "&Vehicle :"
        '
        'txtField04
        '
        Me.txtField04.BackColor = System.Drawing.Color.White
        Me.txtField04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField04.iAllowDecimal = True
        Me.txtField04.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtField04.iFormat = "########"
        Me.txtField04.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtField04.iLostFoucsColor = System.Drawing.Color.White
        Me.txtField04.iMax = 0
        Me.txtField04.iMin = 0
        Me.txtField04.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TEXTNUMBER
        Me.txtField04.Location = New System.Drawing.Point(165, 237)
        Me.txtField04.MaxLength = 50
        Me.txtField04.Name = "txtField04"
        Me.txtField04.Size = New System.Drawing.Size(224, 22)
        Me.txtField04.TabIndex = 18
        '
        'lbl_Field04_Name
        '
        Me.lbl_Field04_Name.AutoSize = True
        Me.lbl_Field04_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field04_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Field04_Name.Location = New System.Drawing.Point(2, 240)
        Me.lbl_Field04_Name.Name = "lbl_Field04_Name"
        Me.lbl_Field04_Name.Size = New System.Drawing.Size(112, 16)
        Me.lbl_Field04_Name.TabIndex = 17
        Me.lbl_Field04_Name.Text = "Field04_Name"
        '
        'lblMainWeigh
        '
        Me.lblMainWeigh.BackColor = System.Drawing.Color.Black
        Me.lblMainWeigh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMainWeigh.Font = New System.Drawing.Font("DS-Digital", 69.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMainWeigh.ForeColor = System.Drawing.Color.Red
        Me.lblMainWeigh.Location = New System.Drawing.Point(4, 4)
        Me.lblMainWeigh.Name = "lblMainWeigh"
        Me.lblMainWeigh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblMainWeigh.Size = New System.Drawing.Size(696, 88)
        Me.lblMainWeigh.TabIndex = 0
        Me.lblMainWeigh.Text = "0"
        '
        'opsManual
        '
        Me.opsManual.AutoSize = True
        Me.opsManual.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opsManual.ForeColor = System.Drawing.Color.White
        Me.opsManual.Location = New System.Drawing.Point(79, 101)
        Me.opsManual.Name = "opsManual"
        Me.opsManual.Size = New System.Drawing.Size(78, 20)
        Me.opsManual.TabIndex = 3
        Me.opsManual.Text = "Manual"
        Me.ToolTip1.SetToolTip(Me.opsManual, "Option For Manual Weight Entry.")
        Me.opsManual.UseVisualStyleBackColor = True
        '
        'opsAuto
        '
        Me.opsAuto.AutoSize = True
        Me.opsAuto.Checked = True
        Me.opsAuto.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opsAuto.ForeColor = System.Drawing.Color.White
        Me.opsAuto.Location = New System.Drawing.Point(7, 101)
        Me.opsAuto.Name = "opsAuto"
        Me.opsAuto.Size = New System.Drawing.Size(60, 20)
        Me.opsAuto.TabIndex = 2
        Me.opsAuto.TabStop = True
        Me.opsAuto.Text = "Auto"
        Me.ToolTip1.SetToolTip(Me.opsAuto, "Pick Weight From Weighbridge," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and Display Weight.")
        Me.opsAuto.UseVisualStyleBackColor = True
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.lblHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeading.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(713, 36)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Weighment Entry"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLast_Ticket_No
        '
        Me.lblLast_Ticket_No.AutoSize = True
        Me.lblLast_Ticket_No.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.lblLast_Ticket_No.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLast_Ticket_No.ForeColor = System.Drawing.Color.White
        Me.lblLast_Ticket_No.Location = New System.Drawing.Point(560, 9)
        Me.lblLast_Ticket_No.Name = "lblLast_Ticket_No"
        Me.lblLast_Ticket_No.Size = New System.Drawing.Size(118, 16)
        Me.lblLast_Ticket_No.TabIndex = 1
        Me.lblLast_Ticket_No.Text = "Last Ticket No :"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(320, 9)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 28)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "C&lear"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Clear Ticket Data And " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Make New Ticket. Use" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Altr + l.")
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(239, 9)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 28)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&Save"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save Ticket Use " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl + S," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Altr + S," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F10." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(401, 9)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 28)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.btnClose, "Close Slip Entry Form.")
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'cmbNavigate
        '
        Me.cmbNavigate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNavigate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNavigate.FormattingEnabled = True
        Me.cmbNavigate.Items.AddRange(New Object() {"NONE", "PRINT", "DELETE", "EDIT"})
        Me.cmbNavigate.Location = New System.Drawing.Point(579, 12)
        Me.cmbNavigate.Name = "cmbNavigate"
        Me.cmbNavigate.Size = New System.Drawing.Size(97, 24)
        Me.cmbNavigate.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cmbNavigate, "Use for Delete/Edit/Reprint Ticket.")
        '
        'chkConnetComport
        '
        Me.chkConnetComport.AutoSize = True
        Me.chkConnetComport.BackColor = System.Drawing.Color.Transparent
        Me.chkConnetComport.ForeColor = System.Drawing.Color.White
        Me.chkConnetComport.Location = New System.Drawing.Point(10, 14)
        Me.chkConnetComport.Name = "chkConnetComport"
        Me.chkConnetComport.Size = New System.Drawing.Size(108, 17)
        Me.chkConnetComport.TabIndex = 0
        Me.chkConnetComport.TabStop = False
        Me.chkConnetComport.Text = "Connect Comport"
        Me.ToolTip1.SetToolTip(Me.chkConnetComport, "Connect With Weighbridge.")
        Me.chkConnetComport.UseVisualStyleBackColor = False
        '
        'btnOk
        '
        Me.btnOk.AutoSize = True
        Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.Location = New System.Drawing.Point(677, 9)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(34, 28)
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFooter.Controls.Add(Me.btnOk)
        Me.pnlFooter.Controls.Add(Me.chkConnetComport)
        Me.pnlFooter.Controls.Add(Me.cmbNavigate)
        Me.pnlFooter.Controls.Add(Me.btnClose)
        Me.pnlFooter.Controls.Add(Me.btnSave)
        Me.pnlFooter.Controls.Add(Me.btnCancel)
        Me.pnlFooter.Controls.Add(Me.Pr)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 517)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(713, 43)
        Me.pnlFooter.TabIndex = 10
        '
        'Pr
        '
        Me.Pr.Location = New System.Drawing.Point(482, 10)
        Me.Pr.Name = "Pr"
        Me.Pr.Size = New System.Drawing.Size(227, 27)
        Me.Pr.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.Pr.TabIndex = 6
        Me.Pr.Visible = False
        '
        'chk_Configure_Setting
        '
        Me.chk_Configure_Setting.AutoSize = True
        Me.chk_Configure_Setting.BackColor = System.Drawing.Color.Transparent
        Me.chk_Configure_Setting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Configure_Setting.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chk_Configure_Setting.Location = New System.Drawing.Point(57, 2)
        Me.chk_Configure_Setting.Name = "chk_Configure_Setting"
        Me.chk_Configure_Setting.Size = New System.Drawing.Size(181, 19)
        Me.chk_Configure_Setting.TabIndex = 0
        Me.chk_Configure_Setting.TabStop = False
        Me.chk_Configure_Setting.Text = "Configure Admin Setting"
        Me.ToolTip1.SetToolTip(Me.chk_Configure_Setting, "Configure Admin Setting")
        Me.chk_Configure_Setting.UseVisualStyleBackColor = False
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.lblDescription.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.ForeColor = System.Drawing.Color.White
        Me.lblDescription.Location = New System.Drawing.Point(4, 11)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(95, 16)
        Me.lblDescription.TabIndex = 2
        Me.lblDescription.Text = "Description."
        '
        'pnl_Weight_Display
        '
        Me.pnl_Weight_Display.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnl_Weight_Display.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Weight_Display.Controls.Add(Me.Label3)
        Me.pnl_Weight_Display.Controls.Add(Me.lblMainWeigh)
        Me.pnl_Weight_Display.Controls.Add(Me.btnStore)
        Me.pnl_Weight_Display.Controls.Add(Me.opsManual)
        Me.pnl_Weight_Display.Controls.Add(Me.opsAuto)
        Me.pnl_Weight_Display.Location = New System.Drawing.Point(3, 39)
        Me.pnl_Weight_Display.Name = "pnl_Weight_Display"
        Me.pnl_Weight_Display.Size = New System.Drawing.Size(707, 135)
        Me.pnl_Weight_Display.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(4, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(215, 32)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Provide By:- Contoso Software" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "info@contoso.example"
        '
        'pnl_Weight
        '
        Me.pnl_Weight.BackColor = System.Drawing.Color.Silver
        Me.pnl_Weight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Weight.Controls.Add(Me.opsTareWeight)
        Me.pnl_Weight.Controls.Add(Me.opsGrossWeight)
        Me.pnl_Weight.Controls.Add(Me.lblNet_Wt)
        Me.pnl_Weight.Controls.Add(Me.txtGrossWt)
        Me.pnl_Weight.Controls.Add(Me.txtNetWt)
        Me.pnl_Weight.Controls.Add(Me.txtTareWt)
        Me.pnl_Weight.Location = New System.Drawing.Point(5, 218)
        Me.pnl_Weight.Name = "pnl_Weight"
        Me.pnl_Weight.Size = New System.Drawing.Size(293, 90)
        Me.pnl_Weight.TabIndex = 5
        '
        'pnl_Ticket_No
        '
        Me.pnl_Ticket_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Ticket_No.Controls.Add(Me.txtTicket_No)
        Me.pnl_Ticket_No.Controls.Add(Me.lblTicket_No)
        Me.pnl_Ticket_No.Location = New System.Drawing.Point(4, 176)
        Me.pnl_Ticket_No.Name = "pnl_Ticket_No"
        Me.pnl_Ticket_No.Size = New System.Drawing.Size(294, 39)
        Me.pnl_Ticket_No.TabIndex = 4
        '
        'pnl_Date
        '
        Me.pnl_Date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Date.Controls.Add(Me.lblGrossDate)
        Me.pnl_Date.Controls.Add(Me.DtpGrossDate)
        Me.pnl_Date.Controls.Add(Me.DtpTareTime)
        Me.pnl_Date.Controls.Add(Me.lblTareDate)
        Me.pnl_Date.Controls.Add(Me.btnGrTime)
        Me.pnl_Date.Controls.Add(Me.DtpTareDate)
        Me.pnl_Date.Controls.Add(Me.DtpGrossTime)
        Me.pnl_Date.Controls.Add(Me.btnTrTime)
        Me.pnl_Date.Location = New System.Drawing.Point(5, 311)
        Me.pnl_Date.Name = "pnl_Date"
        Me.pnl_Date.Size = New System.Drawing.Size(294, 72)
        Me.pnl_Date.TabIndex = 6
        '
        'pln_Field
        '
        Me.pln_Field.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pln_Field.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pln_Field.Controls.Add(Me.lbl_Field06_Name)
        Me.pln_Field.Controls.Add(Me.cmbParty)
        Me.pln_Field.Controls.Add(Me.lblPArty)
        Me.pln_Field.Controls.Add(Me.lbl_Field04_Name)
        Me.pln_Field.Controls.Add(Me.txtField06)
        Me.pln_Field.Controls.Add(Me.txtField04)
        Me.pln_Field.Controls.Add(Me.lblVehicle)
        Me.pln_Field.Controls.Add(Me.txtField05)
        Me.pln_Field.Controls.Add(Me.lblItem)
        Me.pln_Field.Controls.Add(Me.lbl_Field05_Name)
        Me.pln_Field.Controls.Add(Me.lblCharges)
        Me.pln_Field.Controls.Add(Me.txtPcs)
        Me.pln_Field.Controls.Add(Me.txtCharges)
        Me.pln_Field.Controls.Add(Me.lblPcs)
        Me.pln_Field.Controls.Add(Me.cmbVehicle)
        Me.pln_Field.Controls.Add(Me.cmbField03)
        Me.pln_Field.Controls.Add(Me.cmbItem)
        Me.pln_Field.Controls.Add(Me.lbl_Field03_Name)
        Me.pln_Field.Controls.Add(Me.cmbPaymentMode)
        Me.pln_Field.Controls.Add(Me.cmbField01)
        Me.pln_Field.Controls.Add(Me.lblField02_Name)
        Me.pln_Field.Controls.Add(Me.lbl_Field01_Name)
        Me.pln_Field.Controls.Add(Me.cmbField02)
        Me.pln_Field.Location = New System.Drawing.Point(307, 176)
        Me.pln_Field.Name = "pln_Field"
        Me.pln_Field.Size = New System.Drawing.Size(402, 322)
        Me.pln_Field.TabIndex = 8
        '
        'pnl_First_Second
        '
        Me.pnl_First_Second.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.pnl_First_Second.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_First_Second.Controls.Add(Me.btnSecond)
        Me.pnl_First_Second.Controls.Add(Me.btnAdd)
        Me.pnl_First_Second.Location = New System.Drawing.Point(69, 390)
        Me.pnl_First_Second.Name = "pnl_First_Second"
        Me.pnl_First_Second.Size = New System.Drawing.Size(169, 46)
        Me.pnl_First_Second.TabIndex = 7
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.pln_Field)
        Me.Panel1.Controls.Add(Me.pnl_First_Second)
        Me.Panel1.Controls.Add(Me.lblDescription)
        Me.Panel1.Controls.Add(Me.pnlFooter)
        Me.Panel1.Controls.Add(Me.lblLast_Ticket_No)
        Me.Panel1.Controls.Add(Me.pnl_Weight_Display)
        Me.Panel1.Controls.Add(Me.pnl_Ticket_No)
        Me.Panel1.Controls.Add(Me.pnl_Date)
        Me.Panel1.Controls.Add(Me.pnl_Weight)
        Me.Panel1.Controls.Add(Me.lblHeading)
        Me.Panel1.Location = New System.Drawing.Point(3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(715, 562)
        Me.Panel1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = CType(resources.GetObject("Panel4.BackgroundImage"), System.Drawing.Image)
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(6, 444)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(294, 65)
        Me.Panel4.TabIndex = 9
        '
        'StatusBar
        '
        Me.StatusBar.AutoSize = False
        Me.StatusBar.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.StatusBar.BackgroundImage = CType(resources.GetObject("StatusBar.BackgroundImage"), System.Drawing.Image)
        Me.StatusBar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KeyNm, Me.PkVal, Me.CurentYear, Me.UserName_St, Me.RecordMode, Me.NumLock, Me.CapsLock, Me.DBType, Me.ToolStripProgressBar})
        Me.StatusBar.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.StatusBar.Location = New System.Drawing.Point(0, 570)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(1018, 31)
        Me.StatusBar.TabIndex = 5
        Me.StatusBar.Text = "StatusStrip"
        '
        'KeyNm
        '
        Me.KeyNm.AutoSize = False
        Me.KeyNm.BackColor = System.Drawing.Color.Transparent
        Me.KeyNm.Name = "KeyNm"
        Me.KeyNm.Size = New System.Drawing.Size(100, 17)
        Me.KeyNm.Text = "Key :"
        Me.KeyNm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PkVal
        '
        Me.PkVal.AutoSize = False
        Me.PkVal.BackColor = System.Drawing.Color.Transparent
        Me.PkVal.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.PkVal.Name = "PkVal"
        Me.PkVal.Size = New System.Drawing.Size(100, 17)
        Me.PkVal.Text = "0"
        '
        'CurentYear
        '
        Me.CurentYear.AutoSize = False
        Me.CurentYear.BackColor = System.Drawing.Color.Transparent
        Me.CurentYear.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.CurentYear.Name = "CurentYear"
        Me.CurentYear.Size = New System.Drawing.Size(150, 17)
        Me.CurentYear.Text = "Curent Year:"
        Me.CurentYear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UserName_St
        '
        Me.UserName_St.AutoSize = False
        Me.UserName_St.BackColor = System.Drawing.Color.Transparent
        Me.UserName_St.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.UserName_St.Name = "UserName_St"
        Me.UserName_St.Size = New System.Drawing.Size(67, 17)
        Me.UserName_St.Text = "User Name:"
        Me.UserName_St.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RecordMode
        '
        Me.RecordMode.AutoSize = False
        Me.RecordMode.BackColor = System.Drawing.Color.Transparent
        Me.RecordMode.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.RecordMode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecordMode.ForeColor = System.Drawing.Color.Blue
        Me.RecordMode.Name = "RecordMode"
        Me.RecordMode.Size = New System.Drawing.Size(90, 17)
        Me.RecordMode.Text = "Record Mode"
        '
        'NumLock
        '
        Me.NumLock.AutoSize = False
        Me.NumLock.BackColor = System.Drawing.Color.Transparent
        Me.NumLock.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.NumLock.Name = "NumLock"
        Me.NumLock.Size = New System.Drawing.Size(32, 17)
        Me.NumLock.Text = "Num"
        '
        'CapsLock
        '
        Me.CapsLock.AutoSize = False
        Me.CapsLock.BackColor = System.Drawing.Color.Transparent
        Me.CapsLock.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.CapsLock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapsLock.Name = "CapsLock"
        Me.CapsLock.Size = New System.Drawing.Size(35, 17)
        Me.CapsLock.Text = "Caps"
        '
        'DBType
        '
        Me.DBType.AutoSize = False
        Me.DBType.BackColor = System.Drawing.Color.Transparent
        Me.DBType.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.DBType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBType.Name = "DBType"
        Me.DBType.Size = New System.Drawing.Size(100, 17)
        Me.DBType.Text = "DB Type"
        Me.DBType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripProgressBar
        '
        Me.ToolStripProgressBar.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripProgressBar.AutoSize = False
        Me.ToolStripProgressBar.Name = "ToolStripProgressBar"
        Me.ToolStripProgressBar.Size = New System.Drawing.Size(100, 20)
        Me.ToolStripProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ToolStripProgressBar.Value = 60
        Me.ToolStripProgressBar.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkGray
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btnOther)
        Me.Panel2.Controls.Add(Me.btnHelp)
        Me.Panel2.Controls.Add(Me.btnReports)
        Me.Panel2.Controls.Add(Me.btnDelete_Slip)
        Me.Panel2.Controls.Add(Me.btnExport_Excel)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.btn_Close)
        Me.Panel2.Controls.Add(Me.btn_Product_Master)
        Me.Panel2.Controls.Add(Me.btn_Vehicle_Master)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.btn_Party_Master)
        Me.Panel2.Location = New System.Drawing.Point(721, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(295, 326)
        Me.Panel2.TabIndex = 1
        '
        'btnOther
        '
        Me.btnOther.Location = New System.Drawing.Point(156, 184)
        Me.btnOther.Name = "btnOther"
        Me.btnOther.Size = New System.Drawing.Size(101, 40)
        Me.btnOther.TabIndex = 8
        Me.btnOther.TabStop = False
        Me.btnOther.Text = "Other"
        Me.btnOther.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(47, 184)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(101, 40)
        Me.btnHelp.TabIndex = 7
        Me.btnHelp.TabStop = False
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnReports
        '
        Me.btnReports.Location = New System.Drawing.Point(156, 139)
        Me.btnReports.Name = "btnReports"
        Me.btnReports.Size = New System.Drawing.Size(101, 40)
        Me.btnReports.TabIndex = 6
        Me.btnReports.TabStop = False
        Me.btnReports.Text = "Reports"
        Me.btnReports.UseVisualStyleBackColor = True
        '
        'btnDelete_Slip
        '
        Me.btnDelete_Slip.Location = New System.Drawing.Point(156, 94)
        Me.btnDelete_Slip.Name = "btnDelete_Slip"
        Me.btnDelete_Slip.Size = New System.Drawing.Size(101, 40)
        Me.btnDelete_Slip.TabIndex = 4
        Me.btnDelete_Slip.TabStop = False
        Me.btnDelete_Slip.Text = "Delete Ticket Data"
        Me.btnDelete_Slip.UseVisualStyleBackColor = True
        '
        'btnExport_Excel
        '
        Me.btnExport_Excel.Location = New System.Drawing.Point(156, 48)
        Me.btnExport_Excel.Name = "btnExport_Excel"
        Me.btnExport_Excel.Size = New System.Drawing.Size(101, 40)
        Me.btnExport_Excel.TabIndex = 2
        Me.btnExport_Excel.TabStop = False
        Me.btnExport_Excel.Text = "Export To Excel"
        Me.btnExport_Excel.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label2.Location = New System.Drawing.Point(1, 287)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(293, 35)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Press - F12 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "After New Master Entry to Fill Drop Down"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_Close
        '
        Me.btn_Close.Location = New System.Drawing.Point(81, 246)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(130, 40)
        Me.btn_Close.TabIndex = 9
        Me.btn_Close.TabStop = False
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Product_Master
        '
        Me.btn_Product_Master.Location = New System.Drawing.Point(47, 139)
        Me.btn_Product_Master.Name = "btn_Product_Master"
        Me.btn_Product_Master.Size = New System.Drawing.Size(101, 40)
        Me.btn_Product_Master.TabIndex = 5
        Me.btn_Product_Master.TabStop = False
        Me.btn_Product_Master.Text = "Product Master"
        Me.btn_Product_Master.UseVisualStyleBackColor = True
        '
        'btn_Vehicle_Master
        '
        Me.btn_Vehicle_Master.Location = New System.Drawing.Point(47, 94)
        Me.btn_Vehicle_Master.Name = "btn_Vehicle_Master"
        Me.btn_Vehicle_Master.Size = New System.Drawing.Size(101, 40)
        Me.btn_Vehicle_Master.TabIndex = 3
        Me.btn_Vehicle_Master.TabStop = False
        Me.btn_Vehicle_Master.Text = "Vehicle Master"
        Me.btn_Vehicle_Master.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(293, 36)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Master Entry"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_Party_Master
        '
        Me.btn_Party_Master.Location = New System.Drawing.Point(47, 48)
        Me.btn_Party_Master.Name = "btn_Party_Master"
        Me.btn_Party_Master.Size = New System.Drawing.Size(101, 40)
        Me.btn_Party_Master.TabIndex = 1
        Me.btn_Party_Master.TabStop = False
        Me.btn_Party_Master.Text = "Party Master"
        Me.btn_Party_Master.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkGray
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.pnl_Configure_Admin_Setting)
        Me.Panel3.Controls.Add(Me.chk_Configure_Setting)
        Me.Panel3.Location = New System.Drawing.Point(721, 333)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(295, 232)
        Me.Panel3.TabIndex = 4
        '
        'pnl_Configure_Admin_Setting
        '
        Me.pnl_Configure_Admin_Setting.BackColor = System.Drawing.Color.Gray
        Me.pnl_Configure_Admin_Setting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Configure_Admin_Setting.Controls.Add(Me.btn_Comport_Setting)
        Me.pnl_Configure_Admin_Setting.Controls.Add(Me.btn_Set_Password)
        Me.pnl_Configure_Admin_Setting.Controls.Add(Me.btn_System_Setting)
        Me.pnl_Configure_Admin_Setting.Controls.Add(Me.btn_Field_Setting)
        Me.pnl_Configure_Admin_Setting.Enabled = False
        Me.pnl_Configure_Admin_Setting.Location = New System.Drawing.Point(58, 22)
        Me.pnl_Configure_Admin_Setting.Name = "pnl_Configure_Admin_Setting"
        Me.pnl_Configure_Admin_Setting.Size = New System.Drawing.Size(151, 200)
        Me.pnl_Configure_Admin_Setting.TabIndex = 1
        '
        'btn_Comport_Setting
        '
        Me.btn_Comport_Setting.Location = New System.Drawing.Point(10, 56)
        Me.btn_Comport_Setting.Name = "btn_Comport_Setting"
        Me.btn_Comport_Setting.Size = New System.Drawing.Size(130, 40)
        Me.btn_Comport_Setting.TabIndex = 1
        Me.btn_Comport_Setting.TabStop = False
        Me.btn_Comport_Setting.Text = "Comport Setting"
        Me.btn_Comport_Setting.UseVisualStyleBackColor = True
        '
        'btn_Set_Password
        '
        Me.btn_Set_Password.Location = New System.Drawing.Point(10, 150)
        Me.btn_Set_Password.Name = "btn_Set_Password"
        Me.btn_Set_Password.Size = New System.Drawing.Size(130, 40)
        Me.btn_Set_Password.TabIndex = 3
        Me.btn_Set_Password.TabStop = False
        Me.btn_Set_Password.Text = "User Setup"
        Me.btn_Set_Password.UseVisualStyleBackColor = True
        '
        'btn_System_Setting
        '
        Me.btn_System_Setting.Location = New System.Drawing.Point(10, 103)
        Me.btn_System_Setting.Name = "btn_System_Setting"
        Me.btn_System_Setting.Size = New System.Drawing.Size(130, 40)
        Me.btn_System_Setting.TabIndex = 2
        Me.btn_System_Setting.TabStop = False
        Me.btn_System_Setting.Text = "System Setting"
        Me.btn_System_Setting.UseVisualStyleBackColor = True
        '
        'btn_Field_Setting
        '
        Me.btn_Field_Setting.Location = New System.Drawing.Point(10, 9)
        Me.btn_Field_Setting.Name = "btn_Field_Setting"
        Me.btn_Field_Setting.Size = New System.Drawing.Size(130, 40)
        Me.btn_Field_Setting.TabIndex = 0
        Me.btn_Field_Setting.TabStop = False
        Me.btn_Field_Setting.Text = "Field Setting"
        Me.btn_Field_Setting.UseVisualStyleBackColor = True
        '
        'FrmSlipEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1018, 601)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtSlipCode)
        Me.Controls.Add(Me.opsNettWeight)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmSlipEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "[ Provide By :- Contoso Software ]    [Weighbridge Software]   "
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlFooter.PerformLayout()
        Me.pnl_Weight_Display.ResumeLayout(False)
        Me.pnl_Weight_Display.PerformLayout()
        Me.pnl_Weight.ResumeLayout(False)
        Me.pnl_Weight.PerformLayout()
        Me.pnl_Ticket_No.ResumeLayout(False)
        Me.pnl_Ticket_No.PerformLayout()
        Me.pnl_Date.ResumeLayout(False)
        Me.pnl_Date.PerformLayout()
        Me.pln_Field.ResumeLayout(False)
        Me.pln_Field.PerformLayout()
        Me.pnl_First_Second.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnl_Configure_Admin_Setting.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
