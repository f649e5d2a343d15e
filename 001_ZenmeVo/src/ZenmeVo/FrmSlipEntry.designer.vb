Namespace ZenmeVo
Partial Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    'NOTE: THE FOLLOWING PROCEDURE IS REQUIRED BY THE WINDOWS FORM DESIGNER
    'IT CAN BE MODIFIED USING THE WINDOWS FORM DESIGNER.  
    'DO NOT MODIFY IT USING THE CODE EDITOR.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSlipEntry))
        Me.opsNettWeight = New System.Windows.Forms.RadioButton()
        Me.opsTareWeight = New System.Windows.Forms.RadioButton()
        Me.opsGrossWeight = New System.Windows.Forms.RadioButton()
        Me.txtGrossWt = New UserControlLibrery.NumericTextBox()
        Me.txtTareWt = New UserControlLibrery.NumericTextBox()
        Me.txtNetWt = New UserControlLibrery.NumericTextBox()
        Me.lblNet_Wt = New System.Windows.Forms.Label()
        Me.txtSlipCode = New System.Windows.Forms.TextBox()
        Me.lblGrossDate = New System.Windows.Forms.Label()
        Me.DtpGrossDate = New System.Windows.Forms.DateTimePicker()
        Me.lblTareDate = New System.Windows.Forms.Label()
        Me.DtpTareDate = New System.Windows.Forms.DateTimePicker()
        Me.btnTrTime = New System.Windows.Forms.Button()
        Me.DtpGrossTime = New System.Windows.Forms.MaskedTextBox()
        Me.btnGrTime = New System.Windows.Forms.Button()
        Me.DtpTareTime = New System.Windows.Forms.MaskedTextBox()
        Me.btnStore = New System.Windows.Forms.Button()
        Me.txtTicket_No = New UserControlLibrery.NumericTextBox()
        Me.lblTicket_No = New System.Windows.Forms.Label()
        Me.btnSecond = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.cmbParty = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblPArty = New System.Windows.Forms.Label()
        Me.txtField06 = New UserControlLibrery.NumericTextBox()
        Me.lbl_Field06_Name = New System.Windows.Forms.Label()
        Me.txtField05 = New UserControlLibrery.NumericTextBox()
        Me.lbl_Field05_Name = New System.Windows.Forms.Label()
        Me.txtPcs = New UserControlLibrery.NumericTextBox()
        Me.cmbField03 = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lbl_Field03_Name = New System.Windows.Forms.Label()
        Me.cmbField01 = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lbl_Field01_Name = New System.Windows.Forms.Label()
        Me.cmbField02 = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblField02_Name = New System.Windows.Forms.Label()
        Me.cmbPaymentMode = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmbItem = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmbVehicle = New UserControlLibrery.ComboBoxX(Me.components)
        Me.txtCharges = New UserControlLibrery.NumericTextBox()
        Me.lblCharges = New System.Windows.Forms.Label()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.lblVehicle = New System.Windows.Forms.Label()
        Me.txtField04 = New UserControlLibrery.NumericTextBox()
        Me.lbl_Field04_Name = New System.Windows.Forms.Label()
        Me.lblMainWeigh = New System.Windows.Forms.Label()
        Me.opsManual = New System.Windows.Forms.RadioButton()
        Me.opsAuto = New System.Windows.Forms.RadioButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.lblLast_Ticket_No_Text = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.cmbNavigate = New System.Windows.Forms.ComboBox()
        Me.chkConnetComport = New System.Windows.Forms.CheckBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btn4_view = New System.Windows.Forms.Button()
        Me.btnCapture = New System.Windows.Forms.Button()
        Me.Pr = New System.Windows.Forms.ProgressBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnMove_First = New System.Windows.Forms.Button()
        Me.btnMove_Previous = New System.Windows.Forms.Button()
        Me.btnMove_Next = New System.Windows.Forms.Button()
        Me.btnMove_Last = New System.Windows.Forms.Button()
        Me.pnlCustomer_Mobile_No = New System.Windows.Forms.Panel()
        Me.txtCustomer_Mobile_No3 = New UserControlLibrery.NumericTextBox()
        Me.txtCustomer_Mobile_No2 = New UserControlLibrery.NumericTextBox()
        Me.txtCustomer_Mobile_No = New UserControlLibrery.NumericTextBox()
        Me.lblMobile_No = New System.Windows.Forms.Label()
        Me.lblPcs = New System.Windows.Forms.Label()
        Me.BtnSave_tare_weight = New System.Windows.Forms.Button()
        Me.lblFinal_Weight_After_Deduction = New System.Windows.Forms.Label()
        Me.cmbSupplier_Name = New UserControlLibrery.ComboBoxX(Me.components)
        Me.txtDeduction_Wt = New UserControlLibrery.NumericTextBox()
        Me.txtAmount = New UserControlLibrery.NumericTextBox()
        Me.txtPrice = New UserControlLibrery.NumericTextBox()
        Me.lblDeduction_wt = New System.Windows.Forms.Label()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.txtSupplier_Wt_Diffrence = New UserControlLibrery.NumericTextBox()
        Me.lblSupplier_Wt_Diff = New System.Windows.Forms.Label()
        Me.txtSupplier_Wt = New UserControlLibrery.NumericTextBox()
        Me.lblSupp_Wt = New System.Windows.Forms.Label()
        Me.btnSingle_Entry = New System.Windows.Forms.Button()
        Me.lblBardan_Qty = New System.Windows.Forms.Label()
        Me.txtBardan_Qty = New UserControlLibrery.NumericTextBox()
        Me.txtBardan_Wt = New UserControlLibrery.NumericTextBox()
        Me.lblBardan_Wt = New System.Windows.Forms.Label()
        Me.txtSFT_LBH = New UserControlLibrery.NumericTextBox()
        Me.lblLBH = New System.Windows.Forms.Label()
        Me.txtSFT_L = New UserControlLibrery.NumericTextBox()
        Me.txtSFT_B = New UserControlLibrery.NumericTextBox()
        Me.txtSFT_H = New UserControlLibrery.NumericTextBox()
        Me.txtRed_Leaf = New UserControlLibrery.NumericTextBox()
        Me.lblRed = New System.Windows.Forms.Label()
        Me.txtRain_Leaf = New UserControlLibrery.NumericTextBox()
        Me.lblRain = New System.Windows.Forms.Label()
        Me.txtLong_Leaf = New UserControlLibrery.NumericTextBox()
        Me.lblLong = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDaily_Ref_Ticket_No = New UserControlLibrery.NumericTextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.pnl_Weight_Display = New System.Windows.Forms.Panel()
        Me.chkIs_Ticket_Complete = New System.Windows.Forms.CheckBox()
        Me.pnl_Weight = New System.Windows.Forms.Panel()
        Me.txtCarton_Wt = New UserControlLibrery.NumericTextBox()
        Me.pnl_Ticket_No = New System.Windows.Forms.Panel()
        Me.pnl_Date = New System.Windows.Forms.Panel()
        Me.pnl_Field = New System.Windows.Forms.Panel()
        Me.pnlFlexi_Field = New System.Windows.Forms.Panel()
        Me.lblSupplier_Name = New System.Windows.Forms.Label()
        Me.pnl_First_Second = New System.Windows.Forms.Panel()
        Me.PnlNavigation = New System.Windows.Forms.Panel()
        Me.lblInstruction = New System.Windows.Forms.Label()
        Me.lblCCTV_Heading = New System.Windows.Forms.Label()
        Me.Pic_Img4 = New System.Windows.Forms.PictureBox()
        Me.Pic_Img3 = New System.Windows.Forms.PictureBox()
        Me.Pic_Prev3 = New System.Windows.Forms.PictureBox()
        Me.Pic_Prev4 = New System.Windows.Forms.PictureBox()
        Me.Pic_Img2 = New System.Windows.Forms.PictureBox()
        Me.Pic_Img1 = New System.Windows.Forms.PictureBox()
        Me.Pic_Prev2 = New System.Windows.Forms.PictureBox()
        Me.Pic_Prev1 = New System.Windows.Forms.PictureBox()
        Me.pnlAutoManual = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblLast_Ticket_No = New System.Windows.Forms.Label()
        Me.txtHelp_Code = New UserControlLibrery.NumericTextBox()
        Me.pnlHelpCode = New System.Windows.Forms.Panel()
        Me.lblHelpCode = New System.Windows.Forms.Label()
        Me.pnl_Bardan_deduction = New System.Windows.Forms.Panel()
        Me.Pnl_Rain_Red_Long = New System.Windows.Forms.Panel()
        Me.txtDeduction_Per = New UserControlLibrery.NumericTextBox()
        Me.txtFinal_Weight_After_Deduction = New UserControlLibrery.NumericTextBox()
        Me.pnlAmount = New System.Windows.Forms.Panel()
        Me.txtAdd_Charge = New UserControlLibrery.NumericTextBox()
        Me.pnlSupplier_Wt_Deduction = New System.Windows.Forms.Panel()
        Me.pnlLBH_SFT = New System.Windows.Forms.Panel()
        Me.chkOnSFT = New System.Windows.Forms.CheckBox()
        Me.lblH = New System.Windows.Forms.Label()
        Me.lblB = New System.Windows.Forms.Label()
        Me.lblL = New System.Windows.Forms.Label()
        Me.pnlDaily_Ref_Ticket_No = New System.Windows.Forms.Panel()
        Me.pnlLockUnloadWeight = New System.Windows.Forms.Panel()
        Me.btnZeroWeight = New System.Windows.Forms.Button()
        Me.btnUnlockWeight = New System.Windows.Forms.Button()
        Me.btnLockWeight = New System.Windows.Forms.Button()
        Me.pnlFooter.SuspendLayout()
        Me.pnlCustomer_Mobile_No.SuspendLayout()
        Me.pnl_Weight_Display.SuspendLayout()
        Me.pnl_Weight.SuspendLayout()
        Me.pnl_Ticket_No.SuspendLayout()
        Me.pnl_Date.SuspendLayout()
        Me.pnl_Field.SuspendLayout()
        Me.pnl_First_Second.SuspendLayout()
        Me.PnlNavigation.SuspendLayout()
        CType(Me.Pic_Img4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Img3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Prev3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Prev4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Img2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Img1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Prev2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Prev1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAutoManual.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlHelpCode.SuspendLayout()
        Me.pnl_Bardan_deduction.SuspendLayout()
        Me.Pnl_Rain_Red_Long.SuspendLayout()
        Me.pnlAmount.SuspendLayout()
        Me.pnlSupplier_Wt_Deduction.SuspendLayout()
        Me.pnlLBH_SFT.SuspendLayout()
        Me.pnlDaily_Ref_Ticket_No.SuspendLayout()
        Me.pnlLockUnloadWeight.SuspendLayout()
        Me.SuspendLayout()
        '
        'opsNettWeight
        '
        Me.opsNettWeight.AutoSize = True
        Me.opsNettWeight.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opsNettWeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.opsNettWeight.Location = New System.Drawing.Point(3, 599)
        Me.opsNettWeight.Margin = New System.Windows.Forms.Padding(4)
        Me.opsNettWeight.Name = "opsNettWeight"
        Me.opsNettWeight.Size = New System.Drawing.Size(71, 24)
        Me.opsNettWeight.TabIndex = 7
        Me.opsNettWeight.Text = "&Nett"
        Me.opsNettWeight.UseVisualStyleBackColor = True
        '
        'opsTareWeight
        '
        Me.opsTareWeight.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opsTareWeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.opsTareWeight.Location = New System.Drawing.Point(13, 64)
        Me.opsTareWeight.Margin = New System.Windows.Forms.Padding(4)
        Me.opsTareWeight.Name = "opsTareWeight"
        Me.opsTareWeight.Size = New System.Drawing.Size(184, 25)
        Me.opsTareWeight.TabIndex = 2
        Me.opsTareWeight.Text = "&Tare Weight   :"
        Me.ToolTip1.SetToolTip(Me.opsTareWeight, "Confirm Tare Weight For Ticket.")
        Me.opsTareWeight.UseVisualStyleBackColor = True
        '
        'opsGrossWeight
        '
        Me.opsGrossWeight.Checked = True
        Me.opsGrossWeight.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opsGrossWeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.opsGrossWeight.Location = New System.Drawing.Point(12, 16)
        Me.opsGrossWeight.Margin = New System.Windows.Forms.Padding(4)
        Me.opsGrossWeight.Name = "opsGrossWeight"
        Me.opsGrossWeight.Size = New System.Drawing.Size(185, 25)
        Me.opsGrossWeight.TabIndex = 0
        Me.opsGrossWeight.TabStop = True
        Me.opsGrossWeight.Text = "&Gross Weight :"
        Me.ToolTip1.SetToolTip(Me.opsGrossWeight, "Confirm Gross Weight For Ticket.")
        Me.opsGrossWeight.UseVisualStyleBackColor = True
        '
        'txtGrossWt
        '
        Me.txtGrossWt.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtGrossWt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGrossWt.Enabled = False
        Me.txtGrossWt.Font = New System.Drawing.Font("Microsoft Sans Serif", 17.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrossWt.iAllowDecimal = True
        Me.txtGrossWt.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGrossWt.iFormat = "########.00"
        Me.txtGrossWt.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtGrossWt.iLostFoucsColor = System.Drawing.Color.White
        Me.txtGrossWt.iMax = CType(0, Long)
        Me.txtGrossWt.iMin = CType(0, Long)
        Me.txtGrossWt.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtGrossWt.Location = New System.Drawing.Point(204, 7)
        Me.txtGrossWt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGrossWt.MaxLength = 11
        Me.txtGrossWt.Name = "txtGrossWt"
        Me.txtGrossWt.ReadOnly = True
        Me.txtGrossWt.Size = New System.Drawing.Size(235, 40)
        Me.txtGrossWt.TabIndex = 1
        Me.txtGrossWt.Tag = "GrossWt"
        Me.ToolTip1.SetToolTip(Me.txtGrossWt, "Display Gross Weight," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "And Not Editable.")
        '
        'txtTareWt
        '
        Me.txtTareWt.BackColor = System.Drawing.Color.White
        Me.txtTareWt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTareWt.Enabled = False
        Me.txtTareWt.Font = New System.Drawing.Font("Microsoft Sans Serif", 17.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTareWt.iAllowDecimal = True
        Me.txtTareWt.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTareWt.iFormat = "########.00"
        Me.txtTareWt.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtTareWt.iLostFoucsColor = System.Drawing.Color.White
        Me.txtTareWt.iMax = CType(0, Long)
        Me.txtTareWt.iMin = CType(0, Long)
        Me.txtTareWt.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtTareWt.Location = New System.Drawing.Point(204, 55)
        Me.txtTareWt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTareWt.MaxLength = 11
        Me.txtTareWt.Name = "txtTareWt"
        Me.txtTareWt.ReadOnly = True
        Me.txtTareWt.Size = New System.Drawing.Size(235, 40)
        Me.txtTareWt.TabIndex = 3
        Me.txtTareWt.Tag = "TareWt"
        Me.ToolTip1.SetToolTip(Me.txtTareWt, "Display Tare Weight," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "And Not Editable.")
        '
        'txtNetWt
        '
        Me.txtNetWt.BackColor = System.Drawing.Color.White
        Me.txtNetWt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetWt.Enabled = False
        Me.txtNetWt.Font = New System.Drawing.Font("Microsoft Sans Serif", 17.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetWt.iAllowDecimal = True
        Me.txtNetWt.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNetWt.iFormat = "########.00"
        Me.txtNetWt.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtNetWt.iLostFoucsColor = System.Drawing.Color.White
        Me.txtNetWt.iMax = CType(0, Long)
        Me.txtNetWt.iMin = CType(0, Long)
        Me.txtNetWt.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtNetWt.Location = New System.Drawing.Point(204, 103)
        Me.txtNetWt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNetWt.MaxLength = 11
        Me.txtNetWt.Name = "txtNetWt"
        Me.txtNetWt.ReadOnly = True
        Me.txtNetWt.Size = New System.Drawing.Size(235, 40)
        Me.txtNetWt.TabIndex = 5
        Me.txtNetWt.Tag = "NetWt"
        Me.ToolTip1.SetToolTip(Me.txtNetWt, "Display Net Weight," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "And Not Editable.")
        '
        'lblNet_Wt
        '
        Me.lblNet_Wt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNet_Wt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblNet_Wt.Location = New System.Drawing.Point(36, 116)
        Me.lblNet_Wt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNet_Wt.Name = "lblNet_Wt"
        Me.lblNet_Wt.Size = New System.Drawing.Size(129, 20)
        Me.lblNet_Wt.TabIndex = 4
        Me.lblNet_Wt.Text = "Net Weight :"
        Me.ToolTip1.SetToolTip(Me.lblNet_Wt, "Display Net Weight," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "And Not Editable.")
        '
        'txtSlipCode
        '
        Me.txtSlipCode.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSlipCode.Location = New System.Drawing.Point(7, 638)
        Me.txtSlipCode.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSlipCode.Name = "txtSlipCode"
        Me.txtSlipCode.Size = New System.Drawing.Size(15, 27)
        Me.txtSlipCode.TabIndex = 8
        Me.txtSlipCode.TabStop = False
        Me.txtSlipCode.Visible = False
        '
        'lblGrossDate
        '
        Me.lblGrossDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrossDate.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblGrossDate.Location = New System.Drawing.Point(4, 14)
        Me.lblGrossDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGrossDate.Name = "lblGrossDate"
        Me.lblGrossDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblGrossDate.Size = New System.Drawing.Size(128, 20)
        Me.lblGrossDate.TabIndex = 0
        Me.lblGrossDate.Text = "Gross Date "
        Me.ToolTip1.SetToolTip(Me.lblGrossDate, "Gross Date")
        '
        'DtpGrossDate
        '
        Me.DtpGrossDate.CustomFormat = "dd/MM/yyyy"
        Me.DtpGrossDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpGrossDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpGrossDate.Location = New System.Drawing.Point(132, 9)
        Me.DtpGrossDate.Margin = New System.Windows.Forms.Padding(4)
        Me.DtpGrossDate.Name = "DtpGrossDate"
        Me.DtpGrossDate.Size = New System.Drawing.Size(153, 27)
        Me.DtpGrossDate.TabIndex = 1
        '
        'lblTareDate
        '
        Me.lblTareDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTareDate.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblTareDate.Location = New System.Drawing.Point(5, 49)
        Me.lblTareDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTareDate.Name = "lblTareDate"
        Me.lblTareDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTareDate.Size = New System.Drawing.Size(116, 20)
        Me.lblTareDate.TabIndex = 4
        Me.lblTareDate.Text = "Tare Date "
        Me.ToolTip1.SetToolTip(Me.lblTareDate, "Tare Date")
        '
        'DtpTareDate
        '
        Me.DtpTareDate.CustomFormat = "dd/MM/yyyy"
        Me.DtpTareDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpTareDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpTareDate.Location = New System.Drawing.Point(133, 44)
        Me.DtpTareDate.Margin = New System.Windows.Forms.Padding(4)
        Me.DtpTareDate.Name = "DtpTareDate"
        Me.DtpTareDate.Size = New System.Drawing.Size(153, 27)
        Me.DtpTareDate.TabIndex = 5
        '
        'btnTrTime
        '
        Me.btnTrTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTrTime.Location = New System.Drawing.Point(400, 46)
        Me.btnTrTime.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTrTime.Name = "btnTrTime"
        Me.btnTrTime.Size = New System.Drawing.Size(40, 28)
        Me.btnTrTime.TabIndex = 7
        Me.btnTrTime.TabStop = False
        Me.btnTrTime.Text = "T"
        Me.ToolTip1.SetToolTip(Me.btnTrTime, "Display Current Time For Tare Weight.")
        Me.btnTrTime.UseVisualStyleBackColor = True
        '
        'DtpGrossTime
        '
        Me.DtpGrossTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DtpGrossTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpGrossTime.Location = New System.Drawing.Point(295, 10)
        Me.DtpGrossTime.Margin = New System.Windows.Forms.Padding(4)
        Me.DtpGrossTime.Mask = "##:##:##"
        Me.DtpGrossTime.Name = "DtpGrossTime"
        Me.DtpGrossTime.Size = New System.Drawing.Size(85, 29)
        Me.DtpGrossTime.TabIndex = 2
        '
        'btnGrTime
        '
        Me.btnGrTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGrTime.Location = New System.Drawing.Point(400, 10)
        Me.btnGrTime.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGrTime.Name = "btnGrTime"
        Me.btnGrTime.Size = New System.Drawing.Size(40, 28)
        Me.btnGrTime.TabIndex = 3
        Me.btnGrTime.TabStop = False
        Me.btnGrTime.Text = "T"
        Me.ToolTip1.SetToolTip(Me.btnGrTime, "Display Current Time For Gross Weight.")
        Me.btnGrTime.UseVisualStyleBackColor = True
        '
        'DtpTareTime
        '
        Me.DtpTareTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DtpTareTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpTareTime.Location = New System.Drawing.Point(296, 46)
        Me.DtpTareTime.Margin = New System.Windows.Forms.Padding(4)
        Me.DtpTareTime.Mask = "##:##:##"
        Me.DtpTareTime.Name = "DtpTareTime"
        Me.DtpTareTime.Size = New System.Drawing.Size(83, 29)
        Me.DtpTareTime.TabIndex = 6
        '
        'btnStore
        '
        Me.btnStore.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStore.ForeColor = System.Drawing.Color.Navy
        Me.btnStore.Location = New System.Drawing.Point(56, 57)
        Me.btnStore.Margin = New System.Windows.Forms.Padding(4)
        Me.btnStore.Name = "btnStore"
        Me.btnStore.Size = New System.Drawing.Size(241, 46)
        Me.btnStore.TabIndex = 3
        Me.btnStore.Text = "Capture Weight [F5]"
        Me.ToolTip1.SetToolTip(Me.btnStore, "Confirm Weight For Ticket." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F5," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Altr +" & _
                " C.")
        Me.btnStore.UseVisualStyleBackColor = True
        '
        'txtTicket_No
        '
        Me.txtTicket_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTicket_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTicket_No.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTicket_No.iFormat = "################"
        Me.txtTicket_No.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtTicket_No.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtTicket_No.iMax = CType(0, Long)
        Me.txtTicket_No.iMin = CType(0, Long)
        Me.txtTicket_No.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtTicket_No.Location = New System.Drawing.Point(21, 49)
        Me.txtTicket_No.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTicket_No.MaxLength = 15
        Me.txtTicket_No.Name = "txtTicket_No"
        Me.txtTicket_No.Size = New System.Drawing.Size(205, 41)
        Me.txtTicket_No.TabIndex = 1
        '
        'lblTicket_No
        '
        Me.lblTicket_No.AutoSize = True
        Me.lblTicket_No.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTicket_No.ForeColor = System.Drawing.Color.Maroon
        Me.lblTicket_No.Location = New System.Drawing.Point(51, 15)
        Me.lblTicket_No.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTicket_No.Name = "lblTicket_No"
        Me.lblTicket_No.Size = New System.Drawing.Size(130, 30)
        Me.lblTicket_No.TabIndex = 0
        Me.lblTicket_No.Text = "Ticket &No"
        Me.ToolTip1.SetToolTip(Me.lblTicket_No, "Ticket No")
        '
        'btnSecond
        '
        Me.btnSecond.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSecond.Location = New System.Drawing.Point(161, 9)
        Me.btnSecond.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSecond.Name = "btnSecond"
        Me.btnSecond.Size = New System.Drawing.Size(139, 49)
        Me.btnSecond.TabIndex = 1
        Me.btnSecond.Text = "Sec&ond [F3]"
        Me.ToolTip1.SetToolTip(Me.btnSecond, "Take Second Weight For Ticket." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Altr + O," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F3.")
        Me.btnSecond.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(15, 9)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(139, 49)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "&First [F2]"
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Take First Weight For Ticket ." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Altr + F," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F2.")
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'cmbParty
        '
        Me.cmbParty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbParty.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbParty.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbParty.FormattingEnabled = True
        Me.cmbParty.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbParty.iIsFiler = False
        Me.cmbParty.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbParty.Location = New System.Drawing.Point(221, 4)
        Me.cmbParty.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbParty.MaxLength = 149
        Me.cmbParty.Name = "cmbParty"
        Me.cmbParty.Size = New System.Drawing.Size(417, 33)
        Me.cmbParty.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbParty, "Press F11 to New Record" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Press F12 to Re Load Master Data." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'lblPArty
        '
        Me.lblPArty.BackColor = System.Drawing.Color.Transparent
        Me.lblPArty.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPArty.ForeColor = System.Drawing.Color.Black
        Me.lblPArty.Location = New System.Drawing.Point(4, 6)
        Me.lblPArty.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPArty.Name = "lblPArty"
        Me.lblPArty.Size = New System.Drawing.Size(209, 30)
        Me.lblPArty.TabIndex = 0
        Me.lblPArty.Text = "Party Name :"
        Me.lblPArty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtField06
        '
        Me.txtField06.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtField06.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtField06.BackColor = System.Drawing.Color.White
        Me.txtField06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField06.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField06.iAllowDecimal = True
        Me.txtField06.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtField06.iFormat = "########"
        Me.txtField06.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtField06.iLostFoucsColor = System.Drawing.Color.White
        Me.txtField06.iMax = CType(0, Long)
        Me.txtField06.iMin = CType(0, Long)
        Me.txtField06.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeStr
        Me.txtField06.Location = New System.Drawing.Point(221, 423)
        Me.txtField06.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField06.MaxLength = 149
        Me.txtField06.Name = "txtField06"
        Me.txtField06.Size = New System.Drawing.Size(418, 30)
        Me.txtField06.TabIndex = 24
        '
        'lbl_Field06_Name
        '
        Me.lbl_Field06_Name.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Field06_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field06_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Field06_Name.Location = New System.Drawing.Point(4, 425)
        Me.lbl_Field06_Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Field06_Name.Name = "lbl_Field06_Name"
        Me.lbl_Field06_Name.Size = New System.Drawing.Size(209, 30)
        Me.lbl_Field06_Name.TabIndex = 23
        Me.lbl_Field06_Name.Text = "Field06_Name :"
        Me.lbl_Field06_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtField05
        '
        Me.txtField05.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtField05.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtField05.BackColor = System.Drawing.Color.White
        Me.txtField05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField05.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField05.iAllowDecimal = True
        Me.txtField05.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtField05.iFormat = "########"
        Me.txtField05.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtField05.iLostFoucsColor = System.Drawing.Color.White
        Me.txtField05.iMax = CType(0, Long)
        Me.txtField05.iMin = CType(0, Long)
        Me.txtField05.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeStr
        Me.txtField05.Location = New System.Drawing.Point(221, 386)
        Me.txtField05.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField05.MaxLength = 149
        Me.txtField05.Name = "txtField05"
        Me.txtField05.Size = New System.Drawing.Size(418, 30)
        Me.txtField05.TabIndex = 22
        '
        'lbl_Field05_Name
        '
        Me.lbl_Field05_Name.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Field05_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field05_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Field05_Name.Location = New System.Drawing.Point(4, 388)
        Me.lbl_Field05_Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Field05_Name.Name = "lbl_Field05_Name"
        Me.lbl_Field05_Name.Size = New System.Drawing.Size(209, 30)
        Me.lbl_Field05_Name.TabIndex = 21
        Me.lbl_Field05_Name.Text = "Field05_Name :"
        Me.lbl_Field05_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPcs
        '
        Me.txtPcs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtPcs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtPcs.BackColor = System.Drawing.Color.White
        Me.txtPcs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPcs.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPcs.iAllowDecimal = True
        Me.txtPcs.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPcs.iFormat = "########"
        Me.txtPcs.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtPcs.iLostFoucsColor = System.Drawing.Color.White
        Me.txtPcs.iMax = CType(0, Long)
        Me.txtPcs.iMin = CType(0, Long)
        Me.txtPcs.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeStr
        Me.txtPcs.Location = New System.Drawing.Point(221, 314)
        Me.txtPcs.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPcs.MaxLength = 149
        Me.txtPcs.Name = "txtPcs"
        Me.txtPcs.Size = New System.Drawing.Size(418, 30)
        Me.txtPcs.TabIndex = 18
        '
        'cmbField03
        '
        Me.cmbField03.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbField03.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbField03.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbField03.FormattingEnabled = True
        Me.cmbField03.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbField03.iIsFiler = False
        Me.cmbField03.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbField03.Location = New System.Drawing.Point(221, 274)
        Me.cmbField03.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbField03.MaxLength = 149
        Me.cmbField03.Name = "cmbField03"
        Me.cmbField03.Size = New System.Drawing.Size(417, 33)
        Me.cmbField03.TabIndex = 16
        '
        'lbl_Field03_Name
        '
        Me.lbl_Field03_Name.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Field03_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field03_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Field03_Name.Location = New System.Drawing.Point(4, 277)
        Me.lbl_Field03_Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Field03_Name.Name = "lbl_Field03_Name"
        Me.lbl_Field03_Name.Size = New System.Drawing.Size(209, 30)
        Me.lbl_Field03_Name.TabIndex = 15
        Me.lbl_Field03_Name.Text = "Field03_Name :"
        Me.lbl_Field03_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbField01
        '
        Me.cmbField01.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbField01.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbField01.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbField01.FormattingEnabled = True
        Me.cmbField01.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbField01.iIsFiler = False
        Me.cmbField01.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbField01.Location = New System.Drawing.Point(221, 197)
        Me.cmbField01.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbField01.MaxLength = 149
        Me.cmbField01.Name = "cmbField01"
        Me.cmbField01.Size = New System.Drawing.Size(417, 33)
        Me.cmbField01.TabIndex = 12
        '
        'lbl_Field01_Name
        '
        Me.lbl_Field01_Name.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Field01_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field01_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Field01_Name.Location = New System.Drawing.Point(4, 199)
        Me.lbl_Field01_Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Field01_Name.Name = "lbl_Field01_Name"
        Me.lbl_Field01_Name.Size = New System.Drawing.Size(209, 30)
        Me.lbl_Field01_Name.TabIndex = 11
        Me.lbl_Field01_Name.Text = "&Field01_Name :"
        Me.lbl_Field01_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbField02
        '
        Me.cmbField02.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbField02.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbField02.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbField02.FormattingEnabled = True
        Me.cmbField02.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbField02.iIsFiler = False
        Me.cmbField02.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbField02.Location = New System.Drawing.Point(221, 235)
        Me.cmbField02.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbField02.MaxLength = 149
        Me.cmbField02.Name = "cmbField02"
        Me.cmbField02.Size = New System.Drawing.Size(417, 33)
        Me.cmbField02.TabIndex = 14
        '
        'lblField02_Name
        '
        Me.lblField02_Name.BackColor = System.Drawing.Color.Transparent
        Me.lblField02_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField02_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblField02_Name.Location = New System.Drawing.Point(4, 238)
        Me.lblField02_Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblField02_Name.Name = "lblField02_Name"
        Me.lblField02_Name.Size = New System.Drawing.Size(209, 30)
        Me.lblField02_Name.TabIndex = 13
        Me.lblField02_Name.Text = "Field02_Name :"
        Me.lblField02_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPaymentMode
        '
        Me.cmbPaymentMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaymentMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPaymentMode.FormattingEnabled = True
        Me.cmbPaymentMode.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbPaymentMode.iIsFiler = False
        Me.cmbPaymentMode.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbPaymentMode.Items.AddRange(New Object() {"Cash", "Credit / On Ac"})
        Me.cmbPaymentMode.Location = New System.Drawing.Point(361, 160)
        Me.cmbPaymentMode.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbPaymentMode.Name = "cmbPaymentMode"
        Me.cmbPaymentMode.Size = New System.Drawing.Size(279, 33)
        Me.cmbPaymentMode.TabIndex = 10
        '
        'cmbItem
        '
        Me.cmbItem.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbItem.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbItem.FormattingEnabled = True
        Me.cmbItem.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbItem.iIsFiler = False
        Me.cmbItem.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbItem.Location = New System.Drawing.Point(221, 122)
        Me.cmbItem.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbItem.MaxLength = 149
        Me.cmbItem.Name = "cmbItem"
        Me.cmbItem.Size = New System.Drawing.Size(417, 33)
        Me.cmbItem.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cmbItem, "Press F11 to New Record")
        '
        'cmbVehicle
        '
        Me.cmbVehicle.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbVehicle.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbVehicle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVehicle.FormattingEnabled = True
        Me.cmbVehicle.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbVehicle.iIsFiler = False
        Me.cmbVehicle.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbVehicle.Location = New System.Drawing.Point(221, 82)
        Me.cmbVehicle.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbVehicle.MaxLength = 50
        Me.cmbVehicle.Name = "cmbVehicle"
        Me.cmbVehicle.Size = New System.Drawing.Size(417, 33)
        Me.cmbVehicle.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cmbVehicle, "Press F11 to New Record")
        '
        'txtCharges
        '
        Me.txtCharges.BackColor = System.Drawing.Color.White
        Me.txtCharges.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCharges.iAllowDecimal = True
        Me.txtCharges.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCharges.iFormat = "########.00"
        Me.txtCharges.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtCharges.iLostFoucsColor = System.Drawing.Color.White
        Me.txtCharges.iMax = CType(0, Long)
        Me.txtCharges.iMin = CType(0, Long)
        Me.txtCharges.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtCharges.Location = New System.Drawing.Point(221, 161)
        Me.txtCharges.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCharges.MaxLength = 5
        Me.txtCharges.Name = "txtCharges"
        Me.txtCharges.Size = New System.Drawing.Size(131, 30)
        Me.txtCharges.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtCharges, "Charges")
        '
        'lblCharges
        '
        Me.lblCharges.BackColor = System.Drawing.Color.Transparent
        Me.lblCharges.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCharges.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblCharges.Location = New System.Drawing.Point(8, 162)
        Me.lblCharges.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCharges.Name = "lblCharges"
        Me.lblCharges.Size = New System.Drawing.Size(205, 30)
        Me.lblCharges.TabIndex = 8
        Me.lblCharges.Text = "Charges :"
        Me.lblCharges.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblItem
        '
        Me.lblItem.BackColor = System.Drawing.Color.Transparent
        Me.lblItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblItem.Location = New System.Drawing.Point(4, 124)
        Me.lblItem.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(209, 30)
        Me.lblItem.TabIndex = 6
        Me.lblItem.Text = "Item Name:"
        Me.lblItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVehicle
        '
        Me.lblVehicle.BackColor = System.Drawing.Color.Transparent
        Me.lblVehicle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVehicle.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblVehicle.Location = New System.Drawing.Point(4, 85)
        Me.lblVehicle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVehicle.Name = "lblVehicle"
        Me.lblVehicle.Size = New System.Drawing.Size(209, 30)
        Me.lblVehicle.TabIndex = 4
        Me.lblVehicle.Text = "&Vehicle :"
        Me.lblVehicle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtField04
        '
        Me.txtField04.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtField04.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtField04.BackColor = System.Drawing.Color.White
        Me.txtField04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField04.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField04.iAllowDecimal = True
        Me.txtField04.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtField04.iFormat = "########"
        Me.txtField04.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtField04.iLostFoucsColor = System.Drawing.Color.White
        Me.txtField04.iMax = CType(0, Long)
        Me.txtField04.iMin = CType(0, Long)
        Me.txtField04.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeStr
        Me.txtField04.Location = New System.Drawing.Point(221, 350)
        Me.txtField04.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField04.MaxLength = 149
        Me.txtField04.Name = "txtField04"
        Me.txtField04.Size = New System.Drawing.Size(418, 30)
        Me.txtField04.TabIndex = 20
        '
        'lbl_Field04_Name
        '
        Me.lbl_Field04_Name.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Field04_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field04_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Field04_Name.Location = New System.Drawing.Point(4, 351)
        Me.lbl_Field04_Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Field04_Name.Name = "lbl_Field04_Name"
        Me.lbl_Field04_Name.Size = New System.Drawing.Size(209, 30)
        Me.lbl_Field04_Name.TabIndex = 19
        Me.lbl_Field04_Name.Text = "Field04_Name :"
        Me.lbl_Field04_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMainWeigh
        '
        Me.lblMainWeigh.BackColor = System.Drawing.Color.Black
        Me.lblMainWeigh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMainWeigh.Font = New System.Drawing.Font("DS-Digital", 60.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMainWeigh.ForeColor = System.Drawing.Color.Red
        Me.lblMainWeigh.Location = New System.Drawing.Point(9, 7)
        Me.lblMainWeigh.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMainWeigh.Name = "lblMainWeigh"
        Me.lblMainWeigh.Size = New System.Drawing.Size(438, 96)
        Me.lblMainWeigh.TabIndex = 0
        Me.lblMainWeigh.Text = "0"
        Me.lblMainWeigh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'opsManual
        '
        Me.opsManual.AutoSize = True
        Me.opsManual.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opsManual.ForeColor = System.Drawing.Color.White
        Me.opsManual.Location = New System.Drawing.Point(176, 22)
        Me.opsManual.Margin = New System.Windows.Forms.Padding(4)
        Me.opsManual.Name = "opsManual"
        Me.opsManual.Size = New System.Drawing.Size(98, 24)
        Me.opsManual.TabIndex = 1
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
        Me.opsAuto.Location = New System.Drawing.Point(80, 22)
        Me.opsAuto.Margin = New System.Windows.Forms.Padding(4)
        Me.opsAuto.Name = "opsAuto"
        Me.opsAuto.Size = New System.Drawing.Size(75, 24)
        Me.opsAuto.TabIndex = 0
        Me.opsAuto.TabStop = True
        Me.opsAuto.Text = "Auto"
        Me.ToolTip1.SetToolTip(Me.opsAuto, "Pick Weight From Weighbridge," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and Display Weight.")
        Me.opsAuto.UseVisualStyleBackColor = True
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.Transparent
        Me.lblHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeading.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.White
        Me.lblHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblHeading.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(1117, 46)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Weighment Entry"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLast_Ticket_No_Text
        '
        Me.lblLast_Ticket_No_Text.BackColor = System.Drawing.Color.Transparent
        Me.lblLast_Ticket_No_Text.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLast_Ticket_No_Text.ForeColor = System.Drawing.Color.White
        Me.lblLast_Ticket_No_Text.Location = New System.Drawing.Point(803, 11)
        Me.lblLast_Ticket_No_Text.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLast_Ticket_No_Text.Name = "lblLast_Ticket_No_Text"
        Me.lblLast_Ticket_No_Text.Size = New System.Drawing.Size(201, 20)
        Me.lblLast_Ticket_No_Text.TabIndex = 2
        Me.lblLast_Ticket_No_Text.Text = "Last Ticket No :"
        Me.lblLast_Ticket_No_Text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(496, 6)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(128, 41)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "C&lear [F6]"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Clear Ticket Data And " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Make New Ticket. Use" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Altr + l.")
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(633, 6)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(128, 41)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close [Esc]"
        Me.ToolTip1.SetToolTip(Me.btnClose, "Close Slip Entry Form.")
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'cmbNavigate
        '
        Me.cmbNavigate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNavigate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNavigate.FormattingEnabled = True
        Me.cmbNavigate.Items.AddRange(New Object() {"NONE", "PRINT", "DELETE", "EDIT"})
        Me.cmbNavigate.Location = New System.Drawing.Point(849, 10)
        Me.cmbNavigate.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbNavigate.Name = "cmbNavigate"
        Me.cmbNavigate.Size = New System.Drawing.Size(206, 33)
        Me.cmbNavigate.TabIndex = 5
        Me.cmbNavigate.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmbNavigate, "Use for Delete/Edit/Reprint Ticket.")
        '
        'chkConnetComport
        '
        Me.chkConnetComport.AutoSize = True
        Me.chkConnetComport.BackColor = System.Drawing.Color.Transparent
        Me.chkConnetComport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConnetComport.ForeColor = System.Drawing.Color.White
        Me.chkConnetComport.Location = New System.Drawing.Point(13, 17)
        Me.chkConnetComport.Margin = New System.Windows.Forms.Padding(4)
        Me.chkConnetComport.Name = "chkConnetComport"
        Me.chkConnetComport.Size = New System.Drawing.Size(154, 21)
        Me.chkConnetComport.TabIndex = 0
        Me.chkConnetComport.TabStop = False
        Me.chkConnetComport.Text = "Connect Comport"
        Me.ToolTip1.SetToolTip(Me.chkConnetComport, "Connect With Comport")
        Me.chkConnetComport.UseVisualStyleBackColor = False
        '
        'btnOk
        '
        Me.btnOk.AutoSize = True
        Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.Location = New System.Drawing.Point(1056, 10)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(53, 34)
        Me.btnOk.TabIndex = 6
        Me.btnOk.TabStop = False
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.pnlFooter.BackgroundImage = CType(resources.GetObject("pnlFooter.BackgroundImage"), System.Drawing.Image)
        Me.pnlFooter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFooter.Controls.Add(Me.btnSave)
        Me.pnlFooter.Controls.Add(Me.btn4_view)
        Me.pnlFooter.Controls.Add(Me.btnCapture)
        Me.pnlFooter.Controls.Add(Me.btnOk)
        Me.pnlFooter.Controls.Add(Me.chkConnetComport)
        Me.pnlFooter.Controls.Add(Me.cmbNavigate)
        Me.pnlFooter.Controls.Add(Me.btnClose)
        Me.pnlFooter.Controls.Add(Me.btnCancel)
        Me.pnlFooter.Controls.Add(Me.Pr)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 698)
        Me.pnlFooter.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1120, 52)
        Me.pnlFooter.TabIndex = 13
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Desktop
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Location = New System.Drawing.Point(360, 6)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(128, 41)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&Save [F10]"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save Ticket Data")
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btn4_view
        '
        Me.btn4_view.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn4_view.Location = New System.Drawing.Point(1551, 12)
        Me.btn4_view.Margin = New System.Windows.Forms.Padding(4)
        Me.btn4_view.Name = "btn4_view"
        Me.btn4_view.Size = New System.Drawing.Size(97, 30)
        Me.btn4_view.TabIndex = 7
        Me.btn4_view.TabStop = False
        Me.btn4_view.Text = "4 View"
        Me.btn4_view.UseVisualStyleBackColor = True
        '
        'btnCapture
        '
        Me.btnCapture.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCapture.Location = New System.Drawing.Point(1656, 11)
        Me.btnCapture.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCapture.Name = "btnCapture"
        Me.btnCapture.Size = New System.Drawing.Size(97, 30)
        Me.btnCapture.TabIndex = 8
        Me.btnCapture.TabStop = False
        Me.btnCapture.Text = "Capture"
        Me.btnCapture.UseVisualStyleBackColor = True
        '
        'Pr
        '
        Me.Pr.Location = New System.Drawing.Point(849, 7)
        Me.Pr.Margin = New System.Windows.Forms.Padding(4)
        Me.Pr.Name = "Pr"
        Me.Pr.Size = New System.Drawing.Size(263, 39)
        Me.Pr.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.Pr.TabIndex = 4
        Me.Pr.Visible = False
        '
        'btnMove_First
        '
        Me.btnMove_First.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMove_First.Location = New System.Drawing.Point(5, 2)
        Me.btnMove_First.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMove_First.Name = "btnMove_First"
        Me.btnMove_First.Size = New System.Drawing.Size(44, 30)
        Me.btnMove_First.TabIndex = 0
        Me.btnMove_First.Text = "|<"
        Me.ToolTip1.SetToolTip(Me.btnMove_First, "Take First Weight For Ticket ." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Altr + F," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F2.")
        Me.btnMove_First.UseVisualStyleBackColor = True
        '
        'btnMove_Previous
        '
        Me.btnMove_Previous.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMove_Previous.Location = New System.Drawing.Point(51, 2)
        Me.btnMove_Previous.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMove_Previous.Name = "btnMove_Previous"
        Me.btnMove_Previous.Size = New System.Drawing.Size(44, 30)
        Me.btnMove_Previous.TabIndex = 1
        Me.btnMove_Previous.Text = "<<"
        Me.ToolTip1.SetToolTip(Me.btnMove_Previous, "Take First Weight For Ticket ." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Altr + F," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F2.")
        Me.btnMove_Previous.UseVisualStyleBackColor = True
        '
        'btnMove_Next
        '
        Me.btnMove_Next.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMove_Next.Location = New System.Drawing.Point(96, 2)
        Me.btnMove_Next.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMove_Next.Name = "btnMove_Next"
        Me.btnMove_Next.Size = New System.Drawing.Size(44, 30)
        Me.btnMove_Next.TabIndex = 2
        Me.btnMove_Next.Text = ">>"
        Me.ToolTip1.SetToolTip(Me.btnMove_Next, "Take First Weight For Ticket ." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Altr + F," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F2.")
        Me.btnMove_Next.UseVisualStyleBackColor = True
        '
        'btnMove_Last
        '
        Me.btnMove_Last.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMove_Last.Location = New System.Drawing.Point(141, 2)
        Me.btnMove_Last.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMove_Last.Name = "btnMove_Last"
        Me.btnMove_Last.Size = New System.Drawing.Size(44, 30)
        Me.btnMove_Last.TabIndex = 3
        Me.btnMove_Last.Text = ">|"
        Me.ToolTip1.SetToolTip(Me.btnMove_Last, "Take First Weight For Ticket ." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Altr + F," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F2.")
        Me.btnMove_Last.UseVisualStyleBackColor = True
        '
        'pnlCustomer_Mobile_No
        '
        Me.pnlCustomer_Mobile_No.BackColor = System.Drawing.Color.DarkGray
        Me.pnlCustomer_Mobile_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCustomer_Mobile_No.Controls.Add(Me.txtCustomer_Mobile_No3)
        Me.pnlCustomer_Mobile_No.Controls.Add(Me.txtCustomer_Mobile_No2)
        Me.pnlCustomer_Mobile_No.Controls.Add(Me.txtCustomer_Mobile_No)
        Me.pnlCustomer_Mobile_No.Controls.Add(Me.lblMobile_No)
        Me.pnlCustomer_Mobile_No.Location = New System.Drawing.Point(468, 633)
        Me.pnlCustomer_Mobile_No.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlCustomer_Mobile_No.Name = "pnlCustomer_Mobile_No"
        Me.pnlCustomer_Mobile_No.Size = New System.Drawing.Size(646, 39)
        Me.pnlCustomer_Mobile_No.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.pnlCustomer_Mobile_No, "Enter Three Customer Mobile Number with "";""  Seprate.")
        Me.pnlCustomer_Mobile_No.Visible = False
        '
        'txtCustomer_Mobile_No3
        '
        Me.txtCustomer_Mobile_No3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtCustomer_Mobile_No3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCustomer_Mobile_No3.BackColor = System.Drawing.Color.White
        Me.txtCustomer_Mobile_No3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustomer_Mobile_No3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomer_Mobile_No3.iAllowDecimal = True
        Me.txtCustomer_Mobile_No3.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCustomer_Mobile_No3.iFormat = "########"
        Me.txtCustomer_Mobile_No3.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtCustomer_Mobile_No3.iLostFoucsColor = System.Drawing.Color.White
        Me.txtCustomer_Mobile_No3.iMax = CType(0, Long)
        Me.txtCustomer_Mobile_No3.iMin = CType(0, Long)
        Me.txtCustomer_Mobile_No3.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtCustomer_Mobile_No3.Location = New System.Drawing.Point(476, 4)
        Me.txtCustomer_Mobile_No3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomer_Mobile_No3.MaxLength = 10
        Me.txtCustomer_Mobile_No3.Name = "txtCustomer_Mobile_No3"
        Me.txtCustomer_Mobile_No3.Size = New System.Drawing.Size(159, 30)
        Me.txtCustomer_Mobile_No3.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtCustomer_Mobile_No3, "Enter Three Customer Mobile Number with "";""  Seprate.")
        '
        'txtCustomer_Mobile_No2
        '
        Me.txtCustomer_Mobile_No2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtCustomer_Mobile_No2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCustomer_Mobile_No2.BackColor = System.Drawing.Color.White
        Me.txtCustomer_Mobile_No2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustomer_Mobile_No2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomer_Mobile_No2.iAllowDecimal = True
        Me.txtCustomer_Mobile_No2.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCustomer_Mobile_No2.iFormat = "########"
        Me.txtCustomer_Mobile_No2.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtCustomer_Mobile_No2.iLostFoucsColor = System.Drawing.Color.White
        Me.txtCustomer_Mobile_No2.iMax = CType(0, Long)
        Me.txtCustomer_Mobile_No2.iMin = CType(0, Long)
        Me.txtCustomer_Mobile_No2.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtCustomer_Mobile_No2.Location = New System.Drawing.Point(313, 4)
        Me.txtCustomer_Mobile_No2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomer_Mobile_No2.MaxLength = 10
        Me.txtCustomer_Mobile_No2.Name = "txtCustomer_Mobile_No2"
        Me.txtCustomer_Mobile_No2.Size = New System.Drawing.Size(159, 30)
        Me.txtCustomer_Mobile_No2.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtCustomer_Mobile_No2, "Enter Three Customer Mobile Number with "";""  Seprate.")
        '
        'txtCustomer_Mobile_No
        '
        Me.txtCustomer_Mobile_No.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtCustomer_Mobile_No.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCustomer_Mobile_No.BackColor = System.Drawing.Color.White
        Me.txtCustomer_Mobile_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustomer_Mobile_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomer_Mobile_No.iAllowDecimal = True
        Me.txtCustomer_Mobile_No.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCustomer_Mobile_No.iFormat = "########"
        Me.txtCustomer_Mobile_No.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtCustomer_Mobile_No.iLostFoucsColor = System.Drawing.Color.White
        Me.txtCustomer_Mobile_No.iMax = CType(0, Long)
        Me.txtCustomer_Mobile_No.iMin = CType(0, Long)
        Me.txtCustomer_Mobile_No.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtCustomer_Mobile_No.Location = New System.Drawing.Point(151, 4)
        Me.txtCustomer_Mobile_No.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomer_Mobile_No.MaxLength = 10
        Me.txtCustomer_Mobile_No.Name = "txtCustomer_Mobile_No"
        Me.txtCustomer_Mobile_No.Size = New System.Drawing.Size(159, 30)
        Me.txtCustomer_Mobile_No.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtCustomer_Mobile_No, "Enter Three Customer Mobile Number with "";""  Seprate.")
        '
        'lblMobile_No
        '
        Me.lblMobile_No.AutoSize = True
        Me.lblMobile_No.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobile_No.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblMobile_No.Location = New System.Drawing.Point(12, 10)
        Me.lblMobile_No.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMobile_No.Name = "lblMobile_No"
        Me.lblMobile_No.Size = New System.Drawing.Size(117, 20)
        Me.lblMobile_No.TabIndex = 0
        Me.lblMobile_No.Text = "Mobile No :"
        Me.ToolTip1.SetToolTip(Me.lblMobile_No, "Enter Three Customer Mobile Number with "";""  Seprate.")
        '
        'lblPcs
        '
        Me.lblPcs.BackColor = System.Drawing.Color.Transparent
        Me.lblPcs.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPcs.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblPcs.Location = New System.Drawing.Point(4, 313)
        Me.lblPcs.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPcs.Name = "lblPcs"
        Me.lblPcs.Size = New System.Drawing.Size(209, 30)
        Me.lblPcs.TabIndex = 17
        Me.lblPcs.Text = "Pcs :"
        Me.lblPcs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblPcs, "Enter Three Customer Mobile Number with , ""Comma"" Seprate." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mobile No is must be 10 Digit, ")
        '
        'BtnSave_tare_weight
        '
        Me.BtnSave_tare_weight.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave_tare_weight.Location = New System.Drawing.Point(409, 55)
        Me.BtnSave_tare_weight.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSave_tare_weight.Name = "BtnSave_tare_weight"
        Me.BtnSave_tare_weight.Size = New System.Drawing.Size(39, 42)
        Me.BtnSave_tare_weight.TabIndex = 43
        Me.BtnSave_tare_weight.Text = "!!!"
        Me.ToolTip1.SetToolTip(Me.BtnSave_tare_weight, "Save Vehicle Tare Weight In Vehicle Master")
        Me.BtnSave_tare_weight.UseVisualStyleBackColor = True
        Me.BtnSave_tare_weight.Visible = False
        '
        'lblFinal_Weight_After_Deduction
        '
        Me.lblFinal_Weight_After_Deduction.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinal_Weight_After_Deduction.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFinal_Weight_After_Deduction.Location = New System.Drawing.Point(60, 78)
        Me.lblFinal_Weight_After_Deduction.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFinal_Weight_After_Deduction.Name = "lblFinal_Weight_After_Deduction"
        Me.lblFinal_Weight_After_Deduction.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblFinal_Weight_After_Deduction.Size = New System.Drawing.Size(143, 20)
        Me.lblFinal_Weight_After_Deduction.TabIndex = 12
        Me.lblFinal_Weight_After_Deduction.Text = "Final Weight "
        Me.ToolTip1.SetToolTip(Me.lblFinal_Weight_After_Deduction, "Display Net Weight," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "And Not Editable.")
        '
        'cmbSupplier_Name
        '
        Me.cmbSupplier_Name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbSupplier_Name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSupplier_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSupplier_Name.FormattingEnabled = True
        Me.cmbSupplier_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbSupplier_Name.iIsFiler = False
        Me.cmbSupplier_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbSupplier_Name.Location = New System.Drawing.Point(221, 43)
        Me.cmbSupplier_Name.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbSupplier_Name.MaxLength = 149
        Me.cmbSupplier_Name.Name = "cmbSupplier_Name"
        Me.cmbSupplier_Name.Size = New System.Drawing.Size(417, 33)
        Me.cmbSupplier_Name.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmbSupplier_Name, "Press F11 to New Record")
        '
        'txtDeduction_Wt
        '
        Me.txtDeduction_Wt.BackColor = System.Drawing.Color.White
        Me.txtDeduction_Wt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeduction_Wt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeduction_Wt.iAllowDecimal = True
        Me.txtDeduction_Wt.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDeduction_Wt.iFormat = "########.###"
        Me.txtDeduction_Wt.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtDeduction_Wt.iLostFoucsColor = System.Drawing.Color.White
        Me.txtDeduction_Wt.iMax = CType(0, Long)
        Me.txtDeduction_Wt.iMin = CType(0, Long)
        Me.txtDeduction_Wt.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtDeduction_Wt.Location = New System.Drawing.Point(208, 36)
        Me.txtDeduction_Wt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDeduction_Wt.MaxLength = 7
        Me.txtDeduction_Wt.Name = "txtDeduction_Wt"
        Me.txtDeduction_Wt.Size = New System.Drawing.Size(161, 30)
        Me.txtDeduction_Wt.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtDeduction_Wt, "Deduction Weight")
        '
        'txtAmount
        '
        Me.txtAmount.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtAmount.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtAmount.BackColor = System.Drawing.Color.White
        Me.txtAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmount.iAllowDecimal = True
        Me.txtAmount.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAmount.iFormat = "#######0.00"
        Me.txtAmount.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtAmount.iLostFoucsColor = System.Drawing.Color.White
        Me.txtAmount.iMax = CType(0, Long)
        Me.txtAmount.iMin = CType(0, Long)
        Me.txtAmount.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtAmount.Location = New System.Drawing.Point(205, 38)
        Me.txtAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmount.MaxLength = 10
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(161, 30)
        Me.txtAmount.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtAmount, "Enter Amount")
        '
        'txtPrice
        '
        Me.txtPrice.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtPrice.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtPrice.BackColor = System.Drawing.Color.White
        Me.txtPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice.iAllowDecimal = True
        Me.txtPrice.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPrice.iFormat = "########.00"
        Me.txtPrice.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtPrice.iLostFoucsColor = System.Drawing.Color.White
        Me.txtPrice.iMax = CType(0, Long)
        Me.txtPrice.iMin = CType(0, Long)
        Me.txtPrice.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtPrice.Location = New System.Drawing.Point(205, 2)
        Me.txtPrice.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrice.MaxLength = 10
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(161, 30)
        Me.txtPrice.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtPrice, "Enter Price")
        '
        'lblDeduction_wt
        '
        Me.lblDeduction_wt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeduction_wt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDeduction_wt.Location = New System.Drawing.Point(11, 42)
        Me.lblDeduction_wt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDeduction_wt.Name = "lblDeduction_wt"
        Me.lblDeduction_wt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblDeduction_wt.Size = New System.Drawing.Size(193, 20)
        Me.lblDeduction_wt.TabIndex = 10
        Me.lblDeduction_wt.Text = "Deduction Weight"
        Me.ToolTip1.SetToolTip(Me.lblDeduction_wt, "Deduction Weight")
        '
        'lblAmount
        '
        Me.lblAmount.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAmount.Location = New System.Drawing.Point(-65, 44)
        Me.lblAmount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(267, 20)
        Me.lblAmount.TabIndex = 3
        Me.lblAmount.Text = "Amount "
        Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblAmount, "Amount")
        '
        'lblPrice
        '
        Me.lblPrice.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPrice.Location = New System.Drawing.Point(-65, 9)
        Me.lblPrice.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(267, 20)
        Me.lblPrice.TabIndex = 0
        Me.lblPrice.Text = "Price "
        Me.lblPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPrice, "Price")
        '
        'txtSupplier_Wt_Diffrence
        '
        Me.txtSupplier_Wt_Diffrence.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtSupplier_Wt_Diffrence.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSupplier_Wt_Diffrence.BackColor = System.Drawing.Color.White
        Me.txtSupplier_Wt_Diffrence.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupplier_Wt_Diffrence.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupplier_Wt_Diffrence.iAllowDecimal = True
        Me.txtSupplier_Wt_Diffrence.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSupplier_Wt_Diffrence.iFormat = "########.00"
        Me.txtSupplier_Wt_Diffrence.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtSupplier_Wt_Diffrence.iLostFoucsColor = System.Drawing.Color.White
        Me.txtSupplier_Wt_Diffrence.iMax = CType(0, Long)
        Me.txtSupplier_Wt_Diffrence.iMin = CType(0, Long)
        Me.txtSupplier_Wt_Diffrence.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtSupplier_Wt_Diffrence.Location = New System.Drawing.Point(205, 38)
        Me.txtSupplier_Wt_Diffrence.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSupplier_Wt_Diffrence.MaxLength = 10
        Me.txtSupplier_Wt_Diffrence.Name = "txtSupplier_Wt_Diffrence"
        Me.txtSupplier_Wt_Diffrence.ReadOnly = True
        Me.txtSupplier_Wt_Diffrence.Size = New System.Drawing.Size(161, 30)
        Me.txtSupplier_Wt_Diffrence.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.txtSupplier_Wt_Diffrence, "Enter Amount")
        '
        'lblSupplier_Wt_Diff
        '
        Me.lblSupplier_Wt_Diff.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplier_Wt_Diff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSupplier_Wt_Diff.Location = New System.Drawing.Point(3, 44)
        Me.lblSupplier_Wt_Diff.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSupplier_Wt_Diff.Name = "lblSupplier_Wt_Diff"
        Me.lblSupplier_Wt_Diff.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblSupplier_Wt_Diff.Size = New System.Drawing.Size(195, 20)
        Me.lblSupplier_Wt_Diff.TabIndex = 25
        Me.lblSupplier_Wt_Diff.Text = "Supplier Wt Diff"
        Me.ToolTip1.SetToolTip(Me.lblSupplier_Wt_Diff, "Supplier Wt Diff.")
        '
        'txtSupplier_Wt
        '
        Me.txtSupplier_Wt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtSupplier_Wt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSupplier_Wt.BackColor = System.Drawing.Color.White
        Me.txtSupplier_Wt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupplier_Wt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupplier_Wt.iAllowDecimal = True
        Me.txtSupplier_Wt.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSupplier_Wt.iFormat = "########.00"
        Me.txtSupplier_Wt.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtSupplier_Wt.iLostFoucsColor = System.Drawing.Color.White
        Me.txtSupplier_Wt.iMax = CType(0, Long)
        Me.txtSupplier_Wt.iMin = CType(0, Long)
        Me.txtSupplier_Wt.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtSupplier_Wt.Location = New System.Drawing.Point(205, 2)
        Me.txtSupplier_Wt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSupplier_Wt.MaxLength = 10
        Me.txtSupplier_Wt.Name = "txtSupplier_Wt"
        Me.txtSupplier_Wt.Size = New System.Drawing.Size(161, 30)
        Me.txtSupplier_Wt.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtSupplier_Wt, "Enter Price")
        '
        'lblSupp_Wt
        '
        Me.lblSupp_Wt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupp_Wt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSupp_Wt.Location = New System.Drawing.Point(40, 9)
        Me.lblSupp_Wt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSupp_Wt.Name = "lblSupp_Wt"
        Me.lblSupp_Wt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblSupp_Wt.Size = New System.Drawing.Size(157, 21)
        Me.lblSupp_Wt.TabIndex = 23
        Me.lblSupp_Wt.Text = "Supplier Wt "
        Me.ToolTip1.SetToolTip(Me.lblSupp_Wt, "Supplier Wt")
        '
        'btnSingle_Entry
        '
        Me.btnSingle_Entry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSingle_Entry.Location = New System.Drawing.Point(91, 64)
        Me.btnSingle_Entry.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSingle_Entry.Name = "btnSingle_Entry"
        Me.btnSingle_Entry.Size = New System.Drawing.Size(128, 41)
        Me.btnSingle_Entry.TabIndex = 43
        Me.btnSingle_Entry.Text = "Single Entry"
        Me.ToolTip1.SetToolTip(Me.btnSingle_Entry, "Take First Weight For Ticket ." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Altr + F," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F2.")
        Me.btnSingle_Entry.UseVisualStyleBackColor = True
        '
        'lblBardan_Qty
        '
        Me.lblBardan_Qty.AutoSize = True
        Me.lblBardan_Qty.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBardan_Qty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblBardan_Qty.Location = New System.Drawing.Point(40, 7)
        Me.lblBardan_Qty.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBardan_Qty.Name = "lblBardan_Qty"
        Me.lblBardan_Qty.Size = New System.Drawing.Size(61, 20)
        Me.lblBardan_Qty.TabIndex = 13
        Me.lblBardan_Qty.Text = "Qty  :"
        Me.lblBardan_Qty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblBardan_Qty, "Qty Of Bardan")
        '
        'txtBardan_Qty
        '
        Me.txtBardan_Qty.BackColor = System.Drawing.Color.White
        Me.txtBardan_Qty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBardan_Qty.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBardan_Qty.iAllowDecimal = True
        Me.txtBardan_Qty.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBardan_Qty.iFormat = "########.00"
        Me.txtBardan_Qty.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtBardan_Qty.iLostFoucsColor = System.Drawing.Color.White
        Me.txtBardan_Qty.iMax = CType(0, Long)
        Me.txtBardan_Qty.iMin = CType(0, Long)
        Me.txtBardan_Qty.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtBardan_Qty.Location = New System.Drawing.Point(107, 4)
        Me.txtBardan_Qty.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBardan_Qty.MaxLength = 7
        Me.txtBardan_Qty.Name = "txtBardan_Qty"
        Me.txtBardan_Qty.Size = New System.Drawing.Size(98, 26)
        Me.txtBardan_Qty.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtBardan_Qty, "Deduction Weight")
        '
        'txtBardan_Wt
        '
        Me.txtBardan_Wt.BackColor = System.Drawing.Color.White
        Me.txtBardan_Wt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBardan_Wt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBardan_Wt.iAllowDecimal = True
        Me.txtBardan_Wt.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBardan_Wt.iFormat = "#####.000"
        Me.txtBardan_Wt.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtBardan_Wt.iLostFoucsColor = System.Drawing.Color.White
        Me.txtBardan_Wt.iMax = CType(0, Long)
        Me.txtBardan_Wt.iMin = CType(0, Long)
        Me.txtBardan_Wt.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtBardan_Wt.Location = New System.Drawing.Point(376, 4)
        Me.txtBardan_Wt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBardan_Wt.MaxLength = 7
        Me.txtBardan_Wt.Name = "txtBardan_Wt"
        Me.txtBardan_Wt.Size = New System.Drawing.Size(70, 26)
        Me.txtBardan_Wt.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtBardan_Wt, "Deduction Weight")
        '
        'lblBardan_Wt
        '
        Me.lblBardan_Wt.AutoSize = True
        Me.lblBardan_Wt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBardan_Wt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblBardan_Wt.Location = New System.Drawing.Point(209, 7)
        Me.lblBardan_Wt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBardan_Wt.Name = "lblBardan_Wt"
        Me.lblBardan_Wt.Size = New System.Drawing.Size(159, 20)
        Me.lblBardan_Wt.TabIndex = 15
        Me.lblBardan_Wt.Text = "Wt Per Bardan :"
        Me.lblBardan_Wt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblBardan_Wt, "Weight Of Bardan")
        '
        'txtSFT_LBH
        '
        Me.txtSFT_LBH.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtSFT_LBH.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSFT_LBH.BackColor = System.Drawing.Color.White
        Me.txtSFT_LBH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSFT_LBH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSFT_LBH.iAllowDecimal = True
        Me.txtSFT_LBH.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSFT_LBH.iFormat = "########.00"
        Me.txtSFT_LBH.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtSFT_LBH.iLostFoucsColor = System.Drawing.Color.White
        Me.txtSFT_LBH.iMax = CType(0, Long)
        Me.txtSFT_LBH.iMin = CType(0, Long)
        Me.txtSFT_LBH.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtSFT_LBH.Location = New System.Drawing.Point(344, 6)
        Me.txtSFT_LBH.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSFT_LBH.MaxLength = 10
        Me.txtSFT_LBH.Name = "txtSFT_LBH"
        Me.txtSFT_LBH.ReadOnly = True
        Me.txtSFT_LBH.Size = New System.Drawing.Size(89, 26)
        Me.txtSFT_LBH.TabIndex = 2
        Me.txtSFT_LBH.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txtSFT_LBH, "Enter Amount")
        '
        'lblLBH
        '
        Me.lblLBH.AutoSize = True
        Me.lblLBH.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLBH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblLBH.Location = New System.Drawing.Point(280, 10)
        Me.lblLBH.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLBH.Name = "lblLBH"
        Me.lblLBH.Size = New System.Drawing.Size(60, 20)
        Me.lblLBH.TabIndex = 1
        Me.lblLBH.Text = "LBH :"
        Me.lblLBH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblLBH, "Amount")
        '
        'txtSFT_L
        '
        Me.txtSFT_L.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtSFT_L.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSFT_L.BackColor = System.Drawing.Color.White
        Me.txtSFT_L.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSFT_L.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSFT_L.iAllowDecimal = True
        Me.txtSFT_L.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSFT_L.iFormat = "########.00"
        Me.txtSFT_L.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtSFT_L.iLostFoucsColor = System.Drawing.Color.White
        Me.txtSFT_L.iMax = CType(0, Long)
        Me.txtSFT_L.iMin = CType(0, Long)
        Me.txtSFT_L.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtSFT_L.Location = New System.Drawing.Point(47, 41)
        Me.txtSFT_L.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSFT_L.MaxLength = 10
        Me.txtSFT_L.Name = "txtSFT_L"
        Me.txtSFT_L.Size = New System.Drawing.Size(89, 26)
        Me.txtSFT_L.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtSFT_L, "Enter Price")
        '
        'txtSFT_B
        '
        Me.txtSFT_B.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtSFT_B.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSFT_B.BackColor = System.Drawing.Color.White
        Me.txtSFT_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSFT_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSFT_B.iAllowDecimal = True
        Me.txtSFT_B.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSFT_B.iFormat = "########.00"
        Me.txtSFT_B.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtSFT_B.iLostFoucsColor = System.Drawing.Color.White
        Me.txtSFT_B.iMax = CType(0, Long)
        Me.txtSFT_B.iMin = CType(0, Long)
        Me.txtSFT_B.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtSFT_B.Location = New System.Drawing.Point(192, 41)
        Me.txtSFT_B.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSFT_B.MaxLength = 10
        Me.txtSFT_B.Name = "txtSFT_B"
        Me.txtSFT_B.Size = New System.Drawing.Size(89, 26)
        Me.txtSFT_B.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtSFT_B, "Enter Price")
        '
        'txtSFT_H
        '
        Me.txtSFT_H.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtSFT_H.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSFT_H.BackColor = System.Drawing.Color.White
        Me.txtSFT_H.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSFT_H.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSFT_H.iAllowDecimal = True
        Me.txtSFT_H.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSFT_H.iFormat = "########.00"
        Me.txtSFT_H.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtSFT_H.iLostFoucsColor = System.Drawing.Color.White
        Me.txtSFT_H.iMax = CType(0, Long)
        Me.txtSFT_H.iMin = CType(0, Long)
        Me.txtSFT_H.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtSFT_H.Location = New System.Drawing.Point(344, 41)
        Me.txtSFT_H.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSFT_H.MaxLength = 10
        Me.txtSFT_H.Name = "txtSFT_H"
        Me.txtSFT_H.Size = New System.Drawing.Size(89, 26)
        Me.txtSFT_H.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtSFT_H, "Enter Price")
        '
        'txtRed_Leaf
        '
        Me.txtRed_Leaf.BackColor = System.Drawing.Color.White
        Me.txtRed_Leaf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRed_Leaf.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRed_Leaf.iAllowDecimal = True
        Me.txtRed_Leaf.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRed_Leaf.iFormat = "########.00"
        Me.txtRed_Leaf.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtRed_Leaf.iLostFoucsColor = System.Drawing.Color.White
        Me.txtRed_Leaf.iMax = CType(0, Long)
        Me.txtRed_Leaf.iMin = CType(0, Long)
        Me.txtRed_Leaf.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtRed_Leaf.Location = New System.Drawing.Point(229, 4)
        Me.txtRed_Leaf.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRed_Leaf.MaxLength = 7
        Me.txtRed_Leaf.Name = "txtRed_Leaf"
        Me.txtRed_Leaf.Size = New System.Drawing.Size(67, 26)
        Me.txtRed_Leaf.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtRed_Leaf, "Deduction Weight")
        '
        'lblRed
        '
        Me.lblRed.AutoSize = True
        Me.lblRed.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblRed.Location = New System.Drawing.Point(161, 7)
        Me.lblRed.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRed.Name = "lblRed"
        Me.lblRed.Size = New System.Drawing.Size(58, 20)
        Me.lblRed.TabIndex = 19
        Me.lblRed.Text = "Red :"
        Me.lblRed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblRed, "Weight Of Bardan")
        '
        'txtRain_Leaf
        '
        Me.txtRain_Leaf.BackColor = System.Drawing.Color.White
        Me.txtRain_Leaf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRain_Leaf.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRain_Leaf.iAllowDecimal = True
        Me.txtRain_Leaf.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRain_Leaf.iFormat = "########.00"
        Me.txtRain_Leaf.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtRain_Leaf.iLostFoucsColor = System.Drawing.Color.White
        Me.txtRain_Leaf.iMax = CType(0, Long)
        Me.txtRain_Leaf.iMin = CType(0, Long)
        Me.txtRain_Leaf.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtRain_Leaf.Location = New System.Drawing.Point(80, 4)
        Me.txtRain_Leaf.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRain_Leaf.MaxLength = 7
        Me.txtRain_Leaf.Name = "txtRain_Leaf"
        Me.txtRain_Leaf.Size = New System.Drawing.Size(67, 26)
        Me.txtRain_Leaf.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtRain_Leaf, "Deduction Weight")
        '
        'lblRain
        '
        Me.lblRain.AutoSize = True
        Me.lblRain.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblRain.Location = New System.Drawing.Point(4, 7)
        Me.lblRain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRain.Name = "lblRain"
        Me.lblRain.Size = New System.Drawing.Size(70, 20)
        Me.lblRain.TabIndex = 18
        Me.lblRain.Text = "Rain  :"
        Me.lblRain.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblRain, "Qty Of Bardan")
        '
        'txtLong_Leaf
        '
        Me.txtLong_Leaf.BackColor = System.Drawing.Color.White
        Me.txtLong_Leaf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLong_Leaf.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLong_Leaf.iAllowDecimal = True
        Me.txtLong_Leaf.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLong_Leaf.iFormat = "########.00"
        Me.txtLong_Leaf.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtLong_Leaf.iLostFoucsColor = System.Drawing.Color.White
        Me.txtLong_Leaf.iMax = CType(0, Long)
        Me.txtLong_Leaf.iMin = CType(0, Long)
        Me.txtLong_Leaf.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtLong_Leaf.Location = New System.Drawing.Point(380, 4)
        Me.txtLong_Leaf.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLong_Leaf.MaxLength = 7
        Me.txtLong_Leaf.Name = "txtLong_Leaf"
        Me.txtLong_Leaf.Size = New System.Drawing.Size(67, 26)
        Me.txtLong_Leaf.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtLong_Leaf, "Deduction Weight")
        '
        'lblLong
        '
        Me.lblLong.AutoSize = True
        Me.lblLong.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLong.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblLong.Location = New System.Drawing.Point(308, 7)
        Me.lblLong.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLong.Name = "lblLong"
        Me.lblLong.Size = New System.Drawing.Size(69, 20)
        Me.lblLong.TabIndex = 21
        Me.lblLong.Text = "Long :"
        Me.lblLong.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblLong, "Weight Of Bardan")
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(7, 11)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(208, 23)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Daily Ref. Ticket No :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label7, "Daily Ticket No :")
        '
        'txtDaily_Ref_Ticket_No
        '
        Me.txtDaily_Ref_Ticket_No.BackColor = System.Drawing.Color.White
        Me.txtDaily_Ref_Ticket_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDaily_Ref_Ticket_No.Enabled = False
        Me.txtDaily_Ref_Ticket_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaily_Ref_Ticket_No.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDaily_Ref_Ticket_No.iFormat = "#######"
        Me.txtDaily_Ref_Ticket_No.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtDaily_Ref_Ticket_No.iLostFoucsColor = System.Drawing.Color.White
        Me.txtDaily_Ref_Ticket_No.iMax = CType(0, Long)
        Me.txtDaily_Ref_Ticket_No.iMin = CType(0, Long)
        Me.txtDaily_Ref_Ticket_No.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeStr
        Me.txtDaily_Ref_Ticket_No.Location = New System.Drawing.Point(215, 6)
        Me.txtDaily_Ref_Ticket_No.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaily_Ref_Ticket_No.MaxLength = 7
        Me.txtDaily_Ref_Ticket_No.Name = "txtDaily_Ref_Ticket_No"
        Me.txtDaily_Ref_Ticket_No.Size = New System.Drawing.Size(230, 30)
        Me.txtDaily_Ref_Ticket_No.TabIndex = 4
        Me.txtDaily_Ref_Ticket_No.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txtDaily_Ref_Ticket_No, "Deduction Weight")
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblDescription.ForeColor = System.Drawing.Color.White
        Me.lblDescription.Location = New System.Drawing.Point(4, 11)
        Me.lblDescription.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(99, 19)
        Me.lblDescription.TabIndex = 1
        Me.lblDescription.Text = "Description"
        '
        'pnl_Weight_Display
        '
        Me.pnl_Weight_Display.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnl_Weight_Display.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Weight_Display.Controls.Add(Me.pnlLockUnloadWeight)
        Me.pnl_Weight_Display.Controls.Add(Me.lblMainWeigh)
        Me.pnl_Weight_Display.Location = New System.Drawing.Point(5, 50)
        Me.pnl_Weight_Display.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl_Weight_Display.Name = "pnl_Weight_Display"
        Me.pnl_Weight_Display.Size = New System.Drawing.Size(455, 113)
        Me.pnl_Weight_Display.TabIndex = 2
        '
        'chkIs_Ticket_Complete
        '
        Me.chkIs_Ticket_Complete.AutoSize = True
        Me.chkIs_Ticket_Complete.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIs_Ticket_Complete.Location = New System.Drawing.Point(139, 604)
        Me.chkIs_Ticket_Complete.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIs_Ticket_Complete.Name = "chkIs_Ticket_Complete"
        Me.chkIs_Ticket_Complete.Size = New System.Drawing.Size(162, 22)
        Me.chkIs_Ticket_Complete.TabIndex = 11
        Me.chkIs_Ticket_Complete.TabStop = False
        Me.chkIs_Ticket_Complete.Text = "Is Ticket Complete"
        Me.chkIs_Ticket_Complete.UseVisualStyleBackColor = True
        Me.chkIs_Ticket_Complete.Visible = False
        '
        'pnl_Weight
        '
        Me.pnl_Weight.BackColor = System.Drawing.Color.Silver
        Me.pnl_Weight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Weight.Controls.Add(Me.txtTareWt)
        Me.pnl_Weight.Controls.Add(Me.txtCarton_Wt)
        Me.pnl_Weight.Controls.Add(Me.BtnSave_tare_weight)
        Me.pnl_Weight.Controls.Add(Me.txtGrossWt)
        Me.pnl_Weight.Controls.Add(Me.txtNetWt)
        Me.pnl_Weight.Controls.Add(Me.lblNet_Wt)
        Me.pnl_Weight.Controls.Add(Me.opsTareWeight)
        Me.pnl_Weight.Controls.Add(Me.opsGrossWeight)
        Me.pnl_Weight.Location = New System.Drawing.Point(5, 172)
        Me.pnl_Weight.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl_Weight.Name = "pnl_Weight"
        Me.pnl_Weight.Size = New System.Drawing.Size(454, 155)
        Me.pnl_Weight.TabIndex = 1
        '
        'txtCarton_Wt
        '
        Me.txtCarton_Wt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCarton_Wt.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCarton_Wt.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCarton_Wt.iFormat = "#####.00"
        Me.txtCarton_Wt.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtCarton_Wt.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtCarton_Wt.iMax = CType(0, Long)
        Me.txtCarton_Wt.iMin = CType(0, Long)
        Me.txtCarton_Wt.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtCarton_Wt.Location = New System.Drawing.Point(328, 54)
        Me.txtCarton_Wt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCarton_Wt.MaxLength = 15
        Me.txtCarton_Wt.Name = "txtCarton_Wt"
        Me.txtCarton_Wt.Size = New System.Drawing.Size(111, 41)
        Me.txtCarton_Wt.TabIndex = 2
        Me.txtCarton_Wt.Visible = False
        '
        'pnl_Ticket_No
        '
        Me.pnl_Ticket_No.Controls.Add(Me.txtTicket_No)
        Me.pnl_Ticket_No.Controls.Add(Me.lblTicket_No)
        Me.pnl_Ticket_No.Location = New System.Drawing.Point(357, 10)
        Me.pnl_Ticket_No.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl_Ticket_No.Name = "pnl_Ticket_No"
        Me.pnl_Ticket_No.Size = New System.Drawing.Size(243, 96)
        Me.pnl_Ticket_No.TabIndex = 3
        '
        'pnl_Date
        '
        Me.pnl_Date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Date.Controls.Add(Me.DtpGrossDate)
        Me.pnl_Date.Controls.Add(Me.DtpTareDate)
        Me.pnl_Date.Controls.Add(Me.DtpTareTime)
        Me.pnl_Date.Controls.Add(Me.btnGrTime)
        Me.pnl_Date.Controls.Add(Me.DtpGrossTime)
        Me.pnl_Date.Controls.Add(Me.btnTrTime)
        Me.pnl_Date.Controls.Add(Me.lblGrossDate)
        Me.pnl_Date.Controls.Add(Me.lblTareDate)
        Me.pnl_Date.Location = New System.Drawing.Point(5, 331)
        Me.pnl_Date.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl_Date.Name = "pnl_Date"
        Me.pnl_Date.Size = New System.Drawing.Size(454, 88)
        Me.pnl_Date.TabIndex = 9
        '
        'pnl_Field
        '
        Me.pnl_Field.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Field.Controls.Add(Me.pnlFlexi_Field)
        Me.pnl_Field.Controls.Add(Me.cmbSupplier_Name)
        Me.pnl_Field.Controls.Add(Me.lblPcs)
        Me.pnl_Field.Controls.Add(Me.lblSupplier_Name)
        Me.pnl_Field.Controls.Add(Me.lbl_Field06_Name)
        Me.pnl_Field.Controls.Add(Me.cmbParty)
        Me.pnl_Field.Controls.Add(Me.lblPArty)
        Me.pnl_Field.Controls.Add(Me.lbl_Field04_Name)
        Me.pnl_Field.Controls.Add(Me.txtField06)
        Me.pnl_Field.Controls.Add(Me.txtField04)
        Me.pnl_Field.Controls.Add(Me.lblVehicle)
        Me.pnl_Field.Controls.Add(Me.txtField05)
        Me.pnl_Field.Controls.Add(Me.lblItem)
        Me.pnl_Field.Controls.Add(Me.lbl_Field05_Name)
        Me.pnl_Field.Controls.Add(Me.lblCharges)
        Me.pnl_Field.Controls.Add(Me.txtPcs)
        Me.pnl_Field.Controls.Add(Me.txtCharges)
        Me.pnl_Field.Controls.Add(Me.cmbVehicle)
        Me.pnl_Field.Controls.Add(Me.cmbField03)
        Me.pnl_Field.Controls.Add(Me.cmbItem)
        Me.pnl_Field.Controls.Add(Me.lbl_Field03_Name)
        Me.pnl_Field.Controls.Add(Me.cmbPaymentMode)
        Me.pnl_Field.Controls.Add(Me.cmbField01)
        Me.pnl_Field.Controls.Add(Me.lblField02_Name)
        Me.pnl_Field.Controls.Add(Me.lbl_Field01_Name)
        Me.pnl_Field.Controls.Add(Me.cmbField02)
        Me.pnl_Field.Location = New System.Drawing.Point(468, 171)
        Me.pnl_Field.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl_Field.Name = "pnl_Field"
        Me.pnl_Field.Size = New System.Drawing.Size(646, 456)
        Me.pnl_Field.TabIndex = 11
        '
        'pnlFlexi_Field
        '
        Me.pnlFlexi_Field.BackColor = System.Drawing.Color.Silver
        Me.pnlFlexi_Field.Location = New System.Drawing.Point(-1, 0)
        Me.pnlFlexi_Field.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlFlexi_Field.Name = "pnlFlexi_Field"
        Me.pnlFlexi_Field.Size = New System.Drawing.Size(647, 23)
        Me.pnlFlexi_Field.TabIndex = 25
        Me.pnlFlexi_Field.Visible = False
        '
        'lblSupplier_Name
        '
        Me.lblSupplier_Name.BackColor = System.Drawing.Color.Transparent
        Me.lblSupplier_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplier_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblSupplier_Name.Location = New System.Drawing.Point(4, 46)
        Me.lblSupplier_Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSupplier_Name.Name = "lblSupplier_Name"
        Me.lblSupplier_Name.Size = New System.Drawing.Size(209, 30)
        Me.lblSupplier_Name.TabIndex = 2
        Me.lblSupplier_Name.Text = "Supplier Name :"
        Me.lblSupplier_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnl_First_Second
        '
        Me.pnl_First_Second.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.pnl_First_Second.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_First_Second.Controls.Add(Me.btnSingle_Entry)
        Me.pnl_First_Second.Controls.Add(Me.btnSecond)
        Me.pnl_First_Second.Controls.Add(Me.btnAdd)
        Me.pnl_First_Second.Location = New System.Drawing.Point(75, 447)
        Me.pnl_First_Second.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl_First_Second.Name = "pnl_First_Second"
        Me.pnl_First_Second.Size = New System.Drawing.Size(318, 67)
        Me.pnl_First_Second.TabIndex = 1
        '
        'PnlNavigation
        '
        Me.PnlNavigation.BackColor = System.Drawing.Color.Gray
        Me.PnlNavigation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlNavigation.Controls.Add(Me.btnMove_Last)
        Me.PnlNavigation.Controls.Add(Me.btnMove_Next)
        Me.PnlNavigation.Controls.Add(Me.btnMove_Previous)
        Me.PnlNavigation.Controls.Add(Me.btnMove_First)
        Me.PnlNavigation.Location = New System.Drawing.Point(133, 560)
        Me.PnlNavigation.Margin = New System.Windows.Forms.Padding(4)
        Me.PnlNavigation.Name = "PnlNavigation"
        Me.PnlNavigation.Size = New System.Drawing.Size(193, 36)
        Me.PnlNavigation.TabIndex = 12
        Me.PnlNavigation.Visible = False
        '
        'lblInstruction
        '
        Me.lblInstruction.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblInstruction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInstruction.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblInstruction.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstruction.ForeColor = System.Drawing.Color.Red
        Me.lblInstruction.Location = New System.Drawing.Point(0, 674)
        Me.lblInstruction.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInstruction.Name = "lblInstruction"
        Me.lblInstruction.Size = New System.Drawing.Size(1120, 24)
        Me.lblInstruction.TabIndex = 9
        Me.lblInstruction.Text = "Instruction:"
        '
        'lblCCTV_Heading
        '
        Me.lblCCTV_Heading.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.lblCCTV_Heading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCCTV_Heading.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCTV_Heading.Location = New System.Drawing.Point(1119, 0)
        Me.lblCCTV_Heading.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCCTV_Heading.Name = "lblCCTV_Heading"
        Me.lblCCTV_Heading.Size = New System.Drawing.Size(655, 45)
        Me.lblCCTV_Heading.TabIndex = 9
        Me.lblCCTV_Heading.Text = "Camera View"
        Me.lblCCTV_Heading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pic_Img4
        '
        Me.Pic_Img4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic_Img4.Location = New System.Drawing.Point(1683, 421)
        Me.Pic_Img4.Margin = New System.Windows.Forms.Padding(4)
        Me.Pic_Img4.Name = "Pic_Img4"
        Me.Pic_Img4.Size = New System.Drawing.Size(78, 76)
        Me.Pic_Img4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_Img4.TabIndex = 39
        Me.Pic_Img4.TabStop = False
        '
        'Pic_Img3
        '
        Me.Pic_Img3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic_Img3.Location = New System.Drawing.Point(1683, 332)
        Me.Pic_Img3.Margin = New System.Windows.Forms.Padding(4)
        Me.Pic_Img3.Name = "Pic_Img3"
        Me.Pic_Img3.Size = New System.Drawing.Size(78, 76)
        Me.Pic_Img3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_Img3.TabIndex = 38
        Me.Pic_Img3.TabStop = False
        '
        'Pic_Prev3
        '
        Me.Pic_Prev3.BackColor = System.Drawing.Color.DarkGray
        Me.Pic_Prev3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic_Prev3.Location = New System.Drawing.Point(1125, 332)
        Me.Pic_Prev3.Margin = New System.Windows.Forms.Padding(4)
        Me.Pic_Prev3.Name = "Pic_Prev3"
        Me.Pic_Prev3.Size = New System.Drawing.Size(270, 274)
        Me.Pic_Prev3.TabIndex = 36
        Me.Pic_Prev3.TabStop = False
        '
        'Pic_Prev4
        '
        Me.Pic_Prev4.BackColor = System.Drawing.Color.DarkGray
        Me.Pic_Prev4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic_Prev4.Location = New System.Drawing.Point(1404, 332)
        Me.Pic_Prev4.Margin = New System.Windows.Forms.Padding(4)
        Me.Pic_Prev4.Name = "Pic_Prev4"
        Me.Pic_Prev4.Size = New System.Drawing.Size(270, 274)
        Me.Pic_Prev4.TabIndex = 37
        Me.Pic_Prev4.TabStop = False
        '
        'Pic_Img2
        '
        Me.Pic_Img2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic_Img2.Location = New System.Drawing.Point(1683, 134)
        Me.Pic_Img2.Margin = New System.Windows.Forms.Padding(4)
        Me.Pic_Img2.Name = "Pic_Img2"
        Me.Pic_Img2.Size = New System.Drawing.Size(78, 76)
        Me.Pic_Img2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_Img2.TabIndex = 34
        Me.Pic_Img2.TabStop = False
        '
        'Pic_Img1
        '
        Me.Pic_Img1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic_Img1.Location = New System.Drawing.Point(1683, 50)
        Me.Pic_Img1.Margin = New System.Windows.Forms.Padding(4)
        Me.Pic_Img1.Name = "Pic_Img1"
        Me.Pic_Img1.Size = New System.Drawing.Size(78, 76)
        Me.Pic_Img1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_Img1.TabIndex = 35
        Me.Pic_Img1.TabStop = False
        '
        'Pic_Prev2
        '
        Me.Pic_Prev2.BackColor = System.Drawing.Color.DarkGray
        Me.Pic_Prev2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic_Prev2.Location = New System.Drawing.Point(1404, 50)
        Me.Pic_Prev2.Margin = New System.Windows.Forms.Padding(4)
        Me.Pic_Prev2.Name = "Pic_Prev2"
        Me.Pic_Prev2.Size = New System.Drawing.Size(270, 274)
        Me.Pic_Prev2.TabIndex = 33
        Me.Pic_Prev2.TabStop = False
        '
        'Pic_Prev1
        '
        Me.Pic_Prev1.BackColor = System.Drawing.Color.DarkGray
        Me.Pic_Prev1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic_Prev1.Location = New System.Drawing.Point(1125, 50)
        Me.Pic_Prev1.Margin = New System.Windows.Forms.Padding(4)
        Me.Pic_Prev1.Name = "Pic_Prev1"
        Me.Pic_Prev1.Size = New System.Drawing.Size(270, 274)
        Me.Pic_Prev1.TabIndex = 41
        Me.Pic_Prev1.TabStop = False
        '
        'pnlAutoManual
        '
        Me.pnlAutoManual.BackColor = System.Drawing.Color.DarkGray
        Me.pnlAutoManual.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAutoManual.Controls.Add(Me.btnStore)
        Me.pnlAutoManual.Controls.Add(Me.pnl_Ticket_No)
        Me.pnlAutoManual.Controls.Add(Me.opsManual)
        Me.pnlAutoManual.Controls.Add(Me.opsAuto)
        Me.pnlAutoManual.Location = New System.Drawing.Point(468, 52)
        Me.pnlAutoManual.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlAutoManual.Name = "pnlAutoManual"
        Me.pnlAutoManual.Size = New System.Drawing.Size(646, 113)
        Me.pnlAutoManual.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.lblLast_Ticket_No)
        Me.Panel2.Controls.Add(Me.lblDescription)
        Me.Panel2.Controls.Add(Me.lblLast_Ticket_No_Text)
        Me.Panel2.Controls.Add(Me.lblHeading)
        Me.Panel2.Location = New System.Drawing.Point(3, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1117, 46)
        Me.Panel2.TabIndex = 42
        '
        'lblLast_Ticket_No
        '
        Me.lblLast_Ticket_No.AutoSize = True
        Me.lblLast_Ticket_No.BackColor = System.Drawing.Color.Transparent
        Me.lblLast_Ticket_No.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblLast_Ticket_No.ForeColor = System.Drawing.Color.White
        Me.lblLast_Ticket_No.Location = New System.Drawing.Point(1004, 11)
        Me.lblLast_Ticket_No.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLast_Ticket_No.Name = "lblLast_Ticket_No"
        Me.lblLast_Ticket_No.Size = New System.Drawing.Size(0, 19)
        Me.lblLast_Ticket_No.TabIndex = 3
        '
        'txtHelp_Code
        '
        Me.txtHelp_Code.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtHelp_Code.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtHelp_Code.BackColor = System.Drawing.Color.White
        Me.txtHelp_Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHelp_Code.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtHelp_Code.iAllowDecimal = True
        Me.txtHelp_Code.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtHelp_Code.iFormat = "########"
        Me.txtHelp_Code.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtHelp_Code.iLostFoucsColor = System.Drawing.Color.White
        Me.txtHelp_Code.iMax = CType(0, Long)
        Me.txtHelp_Code.iMin = CType(0, Long)
        Me.txtHelp_Code.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeStr
        Me.txtHelp_Code.Location = New System.Drawing.Point(176, 2)
        Me.txtHelp_Code.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHelp_Code.MaxLength = 50
        Me.txtHelp_Code.Name = "txtHelp_Code"
        Me.txtHelp_Code.Size = New System.Drawing.Size(131, 30)
        Me.txtHelp_Code.TabIndex = 26
        '
        'pnlHelpCode
        '
        Me.pnlHelpCode.BackColor = System.Drawing.Color.DarkGray
        Me.pnlHelpCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHelpCode.Controls.Add(Me.lblHelpCode)
        Me.pnlHelpCode.Controls.Add(Me.txtHelp_Code)
        Me.pnlHelpCode.Location = New System.Drawing.Point(76, 629)
        Me.pnlHelpCode.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlHelpCode.Name = "pnlHelpCode"
        Me.pnlHelpCode.Size = New System.Drawing.Size(317, 39)
        Me.pnlHelpCode.TabIndex = 10
        Me.pnlHelpCode.Visible = False
        '
        'lblHelpCode
        '
        Me.lblHelpCode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelpCode.ForeColor = System.Drawing.Color.Black
        Me.lblHelpCode.Location = New System.Drawing.Point(7, 7)
        Me.lblHelpCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHelpCode.Name = "lblHelpCode"
        Me.lblHelpCode.Size = New System.Drawing.Size(163, 22)
        Me.lblHelpCode.TabIndex = 27
        Me.lblHelpCode.Text = "Help Code No [F1]"
        Me.lblHelpCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl_Bardan_deduction
        '
        Me.pnl_Bardan_deduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Bardan_deduction.Controls.Add(Me.Pnl_Rain_Red_Long)
        Me.pnl_Bardan_deduction.Controls.Add(Me.txtBardan_Wt)
        Me.pnl_Bardan_deduction.Controls.Add(Me.lblBardan_Wt)
        Me.pnl_Bardan_deduction.Controls.Add(Me.txtBardan_Qty)
        Me.pnl_Bardan_deduction.Controls.Add(Me.lblBardan_Qty)
        Me.pnl_Bardan_deduction.Controls.Add(Me.txtDeduction_Per)
        Me.pnl_Bardan_deduction.Controls.Add(Me.lblFinal_Weight_After_Deduction)
        Me.pnl_Bardan_deduction.Controls.Add(Me.txtFinal_Weight_After_Deduction)
        Me.pnl_Bardan_deduction.Controls.Add(Me.lblDeduction_wt)
        Me.pnl_Bardan_deduction.Controls.Add(Me.txtDeduction_Wt)
        Me.pnl_Bardan_deduction.Location = New System.Drawing.Point(5, 331)
        Me.pnl_Bardan_deduction.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl_Bardan_deduction.Name = "pnl_Bardan_deduction"
        Me.pnl_Bardan_deduction.Size = New System.Drawing.Size(454, 108)
        Me.pnl_Bardan_deduction.TabIndex = 2
        Me.pnl_Bardan_deduction.Visible = False
        '
        'Pnl_Rain_Red_Long
        '
        Me.Pnl_Rain_Red_Long.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Rain_Red_Long.Controls.Add(Me.txtLong_Leaf)
        Me.Pnl_Rain_Red_Long.Controls.Add(Me.lblLong)
        Me.Pnl_Rain_Red_Long.Controls.Add(Me.txtRed_Leaf)
        Me.Pnl_Rain_Red_Long.Controls.Add(Me.lblRed)
        Me.Pnl_Rain_Red_Long.Controls.Add(Me.txtRain_Leaf)
        Me.Pnl_Rain_Red_Long.Controls.Add(Me.lblRain)
        Me.Pnl_Rain_Red_Long.Location = New System.Drawing.Point(0, 2)
        Me.Pnl_Rain_Red_Long.Margin = New System.Windows.Forms.Padding(4)
        Me.Pnl_Rain_Red_Long.Name = "Pnl_Rain_Red_Long"
        Me.Pnl_Rain_Red_Long.Size = New System.Drawing.Size(451, 35)
        Me.Pnl_Rain_Red_Long.TabIndex = 0
        Me.Pnl_Rain_Red_Long.Visible = False
        '
        'txtDeduction_Per
        '
        Me.txtDeduction_Per.BackColor = System.Drawing.Color.White
        Me.txtDeduction_Per.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeduction_Per.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeduction_Per.iAllowDecimal = True
        Me.txtDeduction_Per.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDeduction_Per.iFormat = "###.00"
        Me.txtDeduction_Per.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtDeduction_Per.iLostFoucsColor = System.Drawing.Color.White
        Me.txtDeduction_Per.iMax = CType(0, Long)
        Me.txtDeduction_Per.iMin = CType(0, Long)
        Me.txtDeduction_Per.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtDeduction_Per.Location = New System.Drawing.Point(376, 36)
        Me.txtDeduction_Per.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDeduction_Per.MaxLength = 6
        Me.txtDeduction_Per.Name = "txtDeduction_Per"
        Me.txtDeduction_Per.Size = New System.Drawing.Size(71, 30)
        Me.txtDeduction_Per.TabIndex = 3
        Me.txtDeduction_Per.Visible = False
        '
        'txtFinal_Weight_After_Deduction
        '
        Me.txtFinal_Weight_After_Deduction.BackColor = System.Drawing.Color.White
        Me.txtFinal_Weight_After_Deduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinal_Weight_After_Deduction.Enabled = False
        Me.txtFinal_Weight_After_Deduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFinal_Weight_After_Deduction.iAllowDecimal = True
        Me.txtFinal_Weight_After_Deduction.iAllowNegative = True
        Me.txtFinal_Weight_After_Deduction.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFinal_Weight_After_Deduction.iFormat = "########.000"
        Me.txtFinal_Weight_After_Deduction.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtFinal_Weight_After_Deduction.iLostFoucsColor = System.Drawing.Color.White
        Me.txtFinal_Weight_After_Deduction.iMax = CType(0, Long)
        Me.txtFinal_Weight_After_Deduction.iMin = CType(0, Long)
        Me.txtFinal_Weight_After_Deduction.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtFinal_Weight_After_Deduction.Location = New System.Drawing.Point(208, 71)
        Me.txtFinal_Weight_After_Deduction.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFinal_Weight_After_Deduction.MaxLength = 7
        Me.txtFinal_Weight_After_Deduction.Name = "txtFinal_Weight_After_Deduction"
        Me.txtFinal_Weight_After_Deduction.ReadOnly = True
        Me.txtFinal_Weight_After_Deduction.Size = New System.Drawing.Size(161, 30)
        Me.txtFinal_Weight_After_Deduction.TabIndex = 5
        '
        'pnlAmount
        '
        Me.pnlAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAmount.Controls.Add(Me.txtAdd_Charge)
        Me.pnlAmount.Controls.Add(Me.txtAmount)
        Me.pnlAmount.Controls.Add(Me.lblAmount)
        Me.pnlAmount.Controls.Add(Me.txtPrice)
        Me.pnlAmount.Controls.Add(Me.lblPrice)
        Me.pnlAmount.Location = New System.Drawing.Point(5, 331)
        Me.pnlAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlAmount.Name = "pnlAmount"
        Me.pnlAmount.Size = New System.Drawing.Size(454, 75)
        Me.pnlAmount.TabIndex = 3
        Me.pnlAmount.TabStop = True
        '
        'txtAdd_Charge
        '
        Me.txtAdd_Charge.BackColor = System.Drawing.Color.White
        Me.txtAdd_Charge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdd_Charge.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd_Charge.iAllowDecimal = True
        Me.txtAdd_Charge.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAdd_Charge.iFormat = "###.00"
        Me.txtAdd_Charge.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtAdd_Charge.iLostFoucsColor = System.Drawing.Color.White
        Me.txtAdd_Charge.iMax = CType(0, Long)
        Me.txtAdd_Charge.iMin = CType(0, Long)
        Me.txtAdd_Charge.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.iTypeNumeric
        Me.txtAdd_Charge.Location = New System.Drawing.Point(375, 4)
        Me.txtAdd_Charge.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAdd_Charge.MaxLength = 6
        Me.txtAdd_Charge.Name = "txtAdd_Charge"
        Me.txtAdd_Charge.Size = New System.Drawing.Size(71, 30)
        Me.txtAdd_Charge.TabIndex = 2
        Me.txtAdd_Charge.Visible = False
        '
        'pnlSupplier_Wt_Deduction
        '
        Me.pnlSupplier_Wt_Deduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSupplier_Wt_Deduction.Controls.Add(Me.txtSupplier_Wt_Diffrence)
        Me.pnlSupplier_Wt_Deduction.Controls.Add(Me.lblSupplier_Wt_Diff)
        Me.pnlSupplier_Wt_Deduction.Controls.Add(Me.txtSupplier_Wt)
        Me.pnlSupplier_Wt_Deduction.Controls.Add(Me.lblSupp_Wt)
        Me.pnlSupplier_Wt_Deduction.Location = New System.Drawing.Point(5, 332)
        Me.pnlSupplier_Wt_Deduction.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlSupplier_Wt_Deduction.Name = "pnlSupplier_Wt_Deduction"
        Me.pnlSupplier_Wt_Deduction.Size = New System.Drawing.Size(454, 75)
        Me.pnlSupplier_Wt_Deduction.TabIndex = 8
        Me.pnlSupplier_Wt_Deduction.Visible = False
        '
        'pnlLBH_SFT
        '
        Me.pnlLBH_SFT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLBH_SFT.Controls.Add(Me.chkOnSFT)
        Me.pnlLBH_SFT.Controls.Add(Me.txtSFT_H)
        Me.pnlLBH_SFT.Controls.Add(Me.lblH)
        Me.pnlLBH_SFT.Controls.Add(Me.txtSFT_B)
        Me.pnlLBH_SFT.Controls.Add(Me.lblB)
        Me.pnlLBH_SFT.Controls.Add(Me.txtSFT_L)
        Me.pnlLBH_SFT.Controls.Add(Me.txtSFT_LBH)
        Me.pnlLBH_SFT.Controls.Add(Me.lblL)
        Me.pnlLBH_SFT.Controls.Add(Me.lblLBH)
        Me.pnlLBH_SFT.Location = New System.Drawing.Point(5, 331)
        Me.pnlLBH_SFT.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlLBH_SFT.Name = "pnlLBH_SFT"
        Me.pnlLBH_SFT.Size = New System.Drawing.Size(454, 75)
        Me.pnlLBH_SFT.TabIndex = 6
        Me.pnlLBH_SFT.Visible = False
        '
        'chkOnSFT
        '
        Me.chkOnSFT.AutoSize = True
        Me.chkOnSFT.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOnSFT.Location = New System.Drawing.Point(43, 6)
        Me.chkOnSFT.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOnSFT.Name = "chkOnSFT"
        Me.chkOnSFT.Size = New System.Drawing.Size(157, 23)
        Me.chkOnSFT.TabIndex = 0
        Me.chkOnSFT.Text = "Amount On CF&T"
        Me.chkOnSFT.UseVisualStyleBackColor = True
        '
        'lblH
        '
        Me.lblH.AutoSize = True
        Me.lblH.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblH.Location = New System.Drawing.Point(304, 44)
        Me.lblH.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblH.Name = "lblH"
        Me.lblH.Size = New System.Drawing.Size(36, 20)
        Me.lblH.TabIndex = 7
        Me.lblH.Text = "H :"
        Me.lblH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblB
        '
        Me.lblB.AutoSize = True
        Me.lblB.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblB.Location = New System.Drawing.Point(153, 44)
        Me.lblB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblB.Name = "lblB"
        Me.lblB.Size = New System.Drawing.Size(35, 20)
        Me.lblB.TabIndex = 5
        Me.lblB.Text = "B :"
        Me.lblB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblL
        '
        Me.lblL.AutoSize = True
        Me.lblL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblL.Location = New System.Drawing.Point(8, 44)
        Me.lblL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblL.Name = "lblL"
        Me.lblL.Size = New System.Drawing.Size(33, 20)
        Me.lblL.TabIndex = 3
        Me.lblL.Text = "L :"
        Me.lblL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlDaily_Ref_Ticket_No
        '
        Me.pnlDaily_Ref_Ticket_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDaily_Ref_Ticket_No.Controls.Add(Me.Label7)
        Me.pnlDaily_Ref_Ticket_No.Controls.Add(Me.txtDaily_Ref_Ticket_No)
        Me.pnlDaily_Ref_Ticket_No.Location = New System.Drawing.Point(5, 331)
        Me.pnlDaily_Ref_Ticket_No.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlDaily_Ref_Ticket_No.Name = "pnlDaily_Ref_Ticket_No"
        Me.pnlDaily_Ref_Ticket_No.Size = New System.Drawing.Size(454, 45)
        Me.pnlDaily_Ref_Ticket_No.TabIndex = 43
        Me.pnlDaily_Ref_Ticket_No.Visible = False
        '
        'pnlLockUnloadWeight
        '
        Me.pnlLockUnloadWeight.BackColor = System.Drawing.Color.Gray
        Me.pnlLockUnloadWeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLockUnloadWeight.Controls.Add(Me.btnZeroWeight)
        Me.pnlLockUnloadWeight.Controls.Add(Me.btnUnlockWeight)
        Me.pnlLockUnloadWeight.Controls.Add(Me.btnLockWeight)
        Me.pnlLockUnloadWeight.Location = New System.Drawing.Point(14, 12)
        Me.pnlLockUnloadWeight.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlLockUnloadWeight.Name = "pnlLockUnloadWeight"
        Me.pnlLockUnloadWeight.Size = New System.Drawing.Size(45, 86)
        Me.pnlLockUnloadWeight.TabIndex = 13
        Me.pnlLockUnloadWeight.Visible = False
        '
        'btnZeroWeight
        '
        Me.btnZeroWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnZeroWeight.Location = New System.Drawing.Point(5, 56)
        Me.btnZeroWeight.Margin = New System.Windows.Forms.Padding(4)
        Me.btnZeroWeight.Name = "btnZeroWeight"
        Me.btnZeroWeight.Size = New System.Drawing.Size(34, 26)
        Me.btnZeroWeight.TabIndex = 2
        Me.btnZeroWeight.Text = "Z"
        Me.btnZeroWeight.UseVisualStyleBackColor = True
        '
        'btnUnlockWeight
        '
        Me.btnUnlockWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnlockWeight.Location = New System.Drawing.Point(5, 28)
        Me.btnUnlockWeight.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUnlockWeight.Name = "btnUnlockWeight"
        Me.btnUnlockWeight.Size = New System.Drawing.Size(34, 26)
        Me.btnUnlockWeight.TabIndex = 1
        Me.btnUnlockWeight.Text = "U"
        Me.btnUnlockWeight.UseVisualStyleBackColor = True
        '
        'btnLockWeight
        '
        Me.btnLockWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLockWeight.Location = New System.Drawing.Point(5, 2)
        Me.btnLockWeight.Margin = New System.Windows.Forms.Padding(4)
        Me.btnLockWeight.Name = "btnLockWeight"
        Me.btnLockWeight.Size = New System.Drawing.Size(34, 26)
        Me.btnLockWeight.TabIndex = 0
        Me.btnLockWeight.Text = "L"
        Me.btnLockWeight.UseVisualStyleBackColor = True
        '
        'FrmSlipEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1120, 750)
        Me.Controls.Add(Me.pnlDaily_Ref_Ticket_No)
        Me.Controls.Add(Me.pnlCustomer_Mobile_No)
        Me.Controls.Add(Me.chkIs_Ticket_Complete)
        Me.Controls.Add(Me.pnl_Weight_Display)
        Me.Controls.Add(Me.pnlAutoManual)
        Me.Controls.Add(Me.Pic_Prev1)
        Me.Controls.Add(Me.Pic_Img4)
        Me.Controls.Add(Me.Pic_Img3)
        Me.Controls.Add(Me.Pic_Prev3)
        Me.Controls.Add(Me.Pic_Prev4)
        Me.Controls.Add(Me.Pic_Img2)
        Me.Controls.Add(Me.Pic_Img1)
        Me.Controls.Add(Me.Pic_Prev2)
        Me.Controls.Add(Me.lblCCTV_Heading)
        Me.Controls.Add(Me.lblInstruction)
        Me.Controls.Add(Me.PnlNavigation)
        Me.Controls.Add(Me.pnl_First_Second)
        Me.Controls.Add(Me.pnl_Field)
        Me.Controls.Add(Me.pnl_Weight)
        Me.Controls.Add(Me.txtSlipCode)
        Me.Controls.Add(Me.opsNettWeight)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlHelpCode)
        Me.Controls.Add(Me.pnl_Bardan_deduction)
        Me.Controls.Add(Me.pnlLBH_SFT)
        Me.Controls.Add(Me.pnlAmount)
        Me.Controls.Add(Me.pnlSupplier_Wt_Deduction)
        Me.Controls.Add(Me.pnl_Date)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSlipEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Weighment Entry"
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlFooter.PerformLayout()
        Me.pnlCustomer_Mobile_No.ResumeLayout(False)
        Me.pnlCustomer_Mobile_No.PerformLayout()
        Me.pnl_Weight_Display.ResumeLayout(False)
        Me.pnl_Weight.ResumeLayout(False)
        Me.pnl_Weight.PerformLayout()
        Me.pnl_Ticket_No.ResumeLayout(False)
        Me.pnl_Ticket_No.PerformLayout()
        Me.pnl_Date.ResumeLayout(False)
        Me.pnl_Date.PerformLayout()
        Me.pnl_Field.ResumeLayout(False)
        Me.pnl_Field.PerformLayout()
        Me.pnl_First_Second.ResumeLayout(False)
        Me.PnlNavigation.ResumeLayout(False)
        CType(Me.Pic_Img4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Img3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Prev3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Prev4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Img2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Img1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Prev2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Prev1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAutoManual.ResumeLayout(False)
        Me.pnlAutoManual.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlHelpCode.ResumeLayout(False)
        Me.pnlHelpCode.PerformLayout()
        Me.pnl_Bardan_deduction.ResumeLayout(False)
        Me.pnl_Bardan_deduction.PerformLayout()
        Me.Pnl_Rain_Red_Long.ResumeLayout(False)
        Me.Pnl_Rain_Red_Long.PerformLayout()
        Me.pnlAmount.ResumeLayout(False)
        Me.pnlAmount.PerformLayout()
        Me.pnlSupplier_Wt_Deduction.ResumeLayout(False)
        Me.pnlSupplier_Wt_Deduction.PerformLayout()
        Me.pnlLBH_SFT.ResumeLayout(False)
        Me.pnlLBH_SFT.PerformLayout()
        Me.pnlDaily_Ref_Ticket_No.ResumeLayout(False)
        Me.pnlDaily_Ref_Ticket_No.PerformLayout()
        Me.pnlLockUnloadWeight.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
