Namespace ZenmeVo
Partial Class FrmTicket_Edit_Sub
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTicket_Edit_Sub))
        Me.pnl_Ticket_No = New System.Windows.Forms.Panel()
        Me.txtTicket_No = New UserControlLibrery.NumericTextBox()
        Me.lblTicket_No = New System.Windows.Forms.Label()
        Me.pnl_Weight = New System.Windows.Forms.Panel()
        Me.txtGrossWt = New UserControlLibrery.NumericTextBox()
        Me.txtNetWt = New UserControlLibrery.NumericTextBox()
        Me.txtTareWt = New UserControlLibrery.NumericTextBox()
        Me.lblTareWt = New System.Windows.Forms.Label()
        Me.lblGrossWt = New System.Windows.Forms.Label()
        Me.lblNet_Wt = New System.Windows.Forms.Label()
        Me.pnl_Date = New System.Windows.Forms.Panel()
        Me.dtpNet_Date = New System.Windows.Forms.DateTimePicker()
        Me.DtpGrossDate = New System.Windows.Forms.DateTimePicker()
        Me.DtpTareDate = New System.Windows.Forms.DateTimePicker()
        Me.DtpNetTime = New System.Windows.Forms.MaskedTextBox()
        Me.lblNet_Date = New System.Windows.Forms.Label()
        Me.btnNtTime = New System.Windows.Forms.Button()
        Me.lblGrossDate = New System.Windows.Forms.Label()
        Me.DtpTareTime = New System.Windows.Forms.MaskedTextBox()
        Me.lblTareDate = New System.Windows.Forms.Label()
        Me.btnGrTime = New System.Windows.Forms.Button()
        Me.DtpGrossTime = New System.Windows.Forms.MaskedTextBox()
        Me.btnTrTime = New System.Windows.Forms.Button()
        Me.pnl_Field = New System.Windows.Forms.Panel()
        Me.cmbSupplier_Name = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblSupplier_Name = New System.Windows.Forms.Label()
        Me.cmbParty = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lbl_Field06_Name = New System.Windows.Forms.Label()
        Me.lblPArty = New System.Windows.Forms.Label()
        Me.lbl_Field04_Name = New System.Windows.Forms.Label()
        Me.txtField06 = New UserControlLibrery.NumericTextBox()
        Me.txtField04 = New UserControlLibrery.NumericTextBox()
        Me.lblVehicle = New System.Windows.Forms.Label()
        Me.txtField05 = New UserControlLibrery.NumericTextBox()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.lbl_Field05_Name = New System.Windows.Forms.Label()
        Me.lblCharges = New System.Windows.Forms.Label()
        Me.txtPcs = New UserControlLibrery.NumericTextBox()
        Me.txtCharges = New UserControlLibrery.NumericTextBox()
        Me.lblPcs = New System.Windows.Forms.Label()
        Me.cmbVehicle = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmbField03 = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmbItem = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lbl_Field03_Name = New System.Windows.Forms.Label()
        Me.cmbPaymentMode = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmbField01 = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblField02_Name = New System.Windows.Forms.Label()
        Me.lbl_Field01_Name = New System.Windows.Forms.Label()
        Me.cmbField02 = New UserControlLibrery.ComboBoxX(Me.components)
        Me.pnlFlexi_Field = New System.Windows.Forms.Panel()
        Me.txtSlipCode = New System.Windows.Forms.TextBox()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.pnl_Bardan_deduction = New System.Windows.Forms.Panel()
        Me.txtBardan_Wt = New UserControlLibrery.NumericTextBox()
        Me.lblBardan_Wt = New System.Windows.Forms.Label()
        Me.txtBardan_Qty = New UserControlLibrery.NumericTextBox()
        Me.lblBardan_Qty = New System.Windows.Forms.Label()
        Me.lblFinal_Weight_After_Deduction = New System.Windows.Forms.Label()
        Me.txtFinal_Weight_After_Deduction = New UserControlLibrery.NumericTextBox()
        Me.lblDeduction_wt = New System.Windows.Forms.Label()
        Me.txtDeduction_Wt = New UserControlLibrery.NumericTextBox()
        Me.pnlAmount = New System.Windows.Forms.Panel()
        Me.txtAmount = New UserControlLibrery.NumericTextBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.txtPrice = New UserControlLibrery.NumericTextBox()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtSupplier_Wt_Diffrence = New UserControlLibrery.NumericTextBox()
        Me.lblSupplier_Wt_Diff = New System.Windows.Forms.Label()
        Me.txtSupplier_Wt = New UserControlLibrery.NumericTextBox()
        Me.lblSupp_Wt = New System.Windows.Forms.Label()
        Me.pnlSupplier_Wt_Deduction = New System.Windows.Forms.Panel()
        Me.pnl_Ticket_No.SuspendLayout()
        Me.pnl_Weight.SuspendLayout()
        Me.pnl_Date.SuspendLayout()
        Me.pnl_Field.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnl_Bardan_deduction.SuspendLayout()
        Me.pnlAmount.SuspendLayout()
        Me.pnlSupplier_Wt_Deduction.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Ticket_No
        '
        Me.pnl_Ticket_No.BackColor = System.Drawing.Color.Turquoise
        Me.pnl_Ticket_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Ticket_No.Controls.Add(Me.txtTicket_No)
        Me.pnl_Ticket_No.Controls.Add(Me.lblTicket_No)
        Me.pnl_Ticket_No.Location = New System.Drawing.Point(4, 48)
        Me.pnl_Ticket_No.Name = "pnl_Ticket_No"
        Me.pnl_Ticket_No.Size = New System.Drawing.Size(342, 44)
        Me.pnl_Ticket_No.TabIndex = 1
        '
        'txtTicket_No
        '
        Me.txtTicket_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTicket_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTicket_No.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTicket_No.iFormat = "################"
        Me.txtTicket_No.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtTicket_No.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtTicket_No.iMax = CType(0, Long)
        Me.txtTicket_No.iMin = CType(0, Long)
        Me.txtTicket_No.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextNumber
        Me.txtTicket_No.Location = New System.Drawing.Point(153, 6)
        Me.txtTicket_No.MaxLength = 15
        Me.txtTicket_No.Name = "txtTicket_No"
        Me.txtTicket_No.ReadOnly = True
        Me.txtTicket_No.Size = New System.Drawing.Size(176, 30)
        Me.txtTicket_No.TabIndex = 1
        '
        'lblTicket_No
        '
        Me.lblTicket_No.AutoSize = True
        Me.lblTicket_No.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTicket_No.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblTicket_No.Location = New System.Drawing.Point(62, 13)
        Me.lblTicket_No.Name = "lblTicket_No"
        Me.lblTicket_No.Size = New System.Drawing.Size(83, 16)
        Me.lblTicket_No.TabIndex = 0
        Me.lblTicket_No.Text = "Ticket &No :"
        Me.ToolTip1.SetToolTip(Me.lblTicket_No, "Ticket No")
        '
        'pnl_Weight
        '
        Me.pnl_Weight.BackColor = System.Drawing.Color.Transparent
        Me.pnl_Weight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Weight.Controls.Add(Me.txtGrossWt)
        Me.pnl_Weight.Controls.Add(Me.txtNetWt)
        Me.pnl_Weight.Controls.Add(Me.txtTareWt)
        Me.pnl_Weight.Controls.Add(Me.lblTareWt)
        Me.pnl_Weight.Controls.Add(Me.lblGrossWt)
        Me.pnl_Weight.Controls.Add(Me.lblNet_Wt)
        Me.pnl_Weight.Location = New System.Drawing.Point(4, 98)
        Me.pnl_Weight.Name = "pnl_Weight"
        Me.pnl_Weight.Size = New System.Drawing.Size(341, 126)
        Me.pnl_Weight.TabIndex = 2
        '
        'txtGrossWt
        '
        Me.txtGrossWt.BackColor = System.Drawing.Color.White
        Me.txtGrossWt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGrossWt.Font = New System.Drawing.Font("Microsoft Sans Serif", 17.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrossWt.iAllowDecimal = True
        Me.txtGrossWt.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGrossWt.iFormat = "########.00"
        Me.txtGrossWt.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtGrossWt.iLostFoucsColor = System.Drawing.Color.White
        Me.txtGrossWt.iMax = CType(0, Long)
        Me.txtGrossWt.iMin = CType(0, Long)
        Me.txtGrossWt.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextNumber
        Me.txtGrossWt.Location = New System.Drawing.Point(153, 6)
        Me.txtGrossWt.MaxLength = 11
        Me.txtGrossWt.Name = "txtGrossWt"
        Me.txtGrossWt.Size = New System.Drawing.Size(177, 34)
        Me.txtGrossWt.TabIndex = 1
        Me.txtGrossWt.Tag = "GrossWt"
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
        Me.txtNetWt.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextNumber
        Me.txtNetWt.Location = New System.Drawing.Point(153, 84)
        Me.txtNetWt.MaxLength = 11
        Me.txtNetWt.Name = "txtNetWt"
        Me.txtNetWt.ReadOnly = True
        Me.txtNetWt.Size = New System.Drawing.Size(177, 34)
        Me.txtNetWt.TabIndex = 5
        Me.txtNetWt.Tag = "NetWt"
        '
        'txtTareWt
        '
        Me.txtTareWt.BackColor = System.Drawing.Color.White
        Me.txtTareWt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTareWt.Font = New System.Drawing.Font("Microsoft Sans Serif", 17.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTareWt.iAllowDecimal = True
        Me.txtTareWt.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTareWt.iFormat = "########.00"
        Me.txtTareWt.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtTareWt.iLostFoucsColor = System.Drawing.Color.White
        Me.txtTareWt.iMax = CType(0, Long)
        Me.txtTareWt.iMin = CType(0, Long)
        Me.txtTareWt.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextNumber
        Me.txtTareWt.Location = New System.Drawing.Point(153, 44)
        Me.txtTareWt.MaxLength = 11
        Me.txtTareWt.Name = "txtTareWt"
        Me.txtTareWt.Size = New System.Drawing.Size(177, 34)
        Me.txtTareWt.TabIndex = 3
        Me.txtTareWt.Tag = "TareWt"
        '
        'lblTareWt
        '
        Me.lblTareWt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTareWt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTareWt.Location = New System.Drawing.Point(12, 53)
        Me.lblTareWt.Name = "lblTareWt"
        Me.lblTareWt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTareWt.Size = New System.Drawing.Size(113, 16)
        Me.lblTareWt.TabIndex = 2
        Me.lblTareWt.Text = "Tare Weight "
        Me.ToolTip1.SetToolTip(Me.lblTareWt, "Tare Weight")
        '
        'lblGrossWt
        '
        Me.lblGrossWt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrossWt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblGrossWt.Location = New System.Drawing.Point(12, 15)
        Me.lblGrossWt.Name = "lblGrossWt"
        Me.lblGrossWt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblGrossWt.Size = New System.Drawing.Size(113, 16)
        Me.lblGrossWt.TabIndex = 0
        Me.lblGrossWt.Text = "Gross Weight "
        Me.ToolTip1.SetToolTip(Me.lblGrossWt, "Gross Weight")
        '
        'lblNet_Wt
        '
        Me.lblNet_Wt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNet_Wt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblNet_Wt.Location = New System.Drawing.Point(12, 93)
        Me.lblNet_Wt.Name = "lblNet_Wt"
        Me.lblNet_Wt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblNet_Wt.Size = New System.Drawing.Size(113, 16)
        Me.lblNet_Wt.TabIndex = 4
        Me.lblNet_Wt.Text = "Net Weight "
        Me.ToolTip1.SetToolTip(Me.lblNet_Wt, "Net Weight")
        '
        'pnl_Date
        '
        Me.pnl_Date.BackColor = System.Drawing.Color.Transparent
        Me.pnl_Date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Date.Controls.Add(Me.dtpNet_Date)
        Me.pnl_Date.Controls.Add(Me.DtpGrossDate)
        Me.pnl_Date.Controls.Add(Me.DtpTareDate)
        Me.pnl_Date.Controls.Add(Me.DtpNetTime)
        Me.pnl_Date.Controls.Add(Me.lblNet_Date)
        Me.pnl_Date.Controls.Add(Me.btnNtTime)
        Me.pnl_Date.Controls.Add(Me.lblGrossDate)
        Me.pnl_Date.Controls.Add(Me.DtpTareTime)
        Me.pnl_Date.Controls.Add(Me.lblTareDate)
        Me.pnl_Date.Controls.Add(Me.btnGrTime)
        Me.pnl_Date.Controls.Add(Me.DtpGrossTime)
        Me.pnl_Date.Controls.Add(Me.btnTrTime)
        Me.pnl_Date.Location = New System.Drawing.Point(4, 230)
        Me.pnl_Date.Name = "pnl_Date"
        Me.pnl_Date.Size = New System.Drawing.Size(341, 101)
        Me.pnl_Date.TabIndex = 3
        '
        'dtpNet_Date
        '
        Me.dtpNet_Date.CustomFormat = "dd/MM/yyyy"
        Me.dtpNet_Date.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpNet_Date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNet_Date.Location = New System.Drawing.Point(100, 67)
        Me.dtpNet_Date.Name = "dtpNet_Date"
        Me.dtpNet_Date.Size = New System.Drawing.Size(103, 23)
        Me.dtpNet_Date.TabIndex = 9
        '
        'DtpGrossDate
        '
        Me.DtpGrossDate.CustomFormat = "dd/MM/yyyy"
        Me.DtpGrossDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpGrossDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpGrossDate.Location = New System.Drawing.Point(99, 8)
        Me.DtpGrossDate.Name = "DtpGrossDate"
        Me.DtpGrossDate.Size = New System.Drawing.Size(103, 23)
        Me.DtpGrossDate.TabIndex = 1
        '
        'DtpTareDate
        '
        Me.DtpTareDate.CustomFormat = "dd/MM/yyyy"
        Me.DtpTareDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpTareDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpTareDate.Location = New System.Drawing.Point(100, 37)
        Me.DtpTareDate.Name = "DtpTareDate"
        Me.DtpTareDate.Size = New System.Drawing.Size(103, 23)
        Me.DtpTareDate.TabIndex = 5
        '
        'DtpNetTime
        '
        Me.DtpNetTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpNetTime.Location = New System.Drawing.Point(222, 66)
        Me.DtpNetTime.Mask = "##:##:##"
        Me.DtpNetTime.Name = "DtpNetTime"
        Me.DtpNetTime.Size = New System.Drawing.Size(63, 24)
        Me.DtpNetTime.TabIndex = 10
        '
        'lblNet_Date
        '
        Me.lblNet_Date.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNet_Date.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblNet_Date.Location = New System.Drawing.Point(15, 70)
        Me.lblNet_Date.Name = "lblNet_Date"
        Me.lblNet_Date.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblNet_Date.Size = New System.Drawing.Size(80, 16)
        Me.lblNet_Date.TabIndex = 8
        Me.lblNet_Date.Text = "Net Date"
        Me.ToolTip1.SetToolTip(Me.lblNet_Date, "Net Date")
        '
        'btnNtTime
        '
        Me.btnNtTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNtTime.Location = New System.Drawing.Point(300, 67)
        Me.btnNtTime.Name = "btnNtTime"
        Me.btnNtTime.Size = New System.Drawing.Size(30, 23)
        Me.btnNtTime.TabIndex = 11
        Me.btnNtTime.TabStop = False
        Me.btnNtTime.Text = "T"
        Me.btnNtTime.UseVisualStyleBackColor = True
        '
        'lblGrossDate
        '
        Me.lblGrossDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrossDate.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblGrossDate.Location = New System.Drawing.Point(-1, 11)
        Me.lblGrossDate.Name = "lblGrossDate"
        Me.lblGrossDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblGrossDate.Size = New System.Drawing.Size(96, 16)
        Me.lblGrossDate.TabIndex = 0
        Me.lblGrossDate.Text = "Gross Date"
        Me.ToolTip1.SetToolTip(Me.lblGrossDate, "Gross Date")
        '
        'DtpTareTime
        '
        Me.DtpTareTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpTareTime.Location = New System.Drawing.Point(222, 36)
        Me.DtpTareTime.Mask = "##:##:##"
        Me.DtpTareTime.Name = "DtpTareTime"
        Me.DtpTareTime.Size = New System.Drawing.Size(63, 24)
        Me.DtpTareTime.TabIndex = 6
        '
        'lblTareDate
        '
        Me.lblTareDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTareDate.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblTareDate.Location = New System.Drawing.Point(8, 40)
        Me.lblTareDate.Name = "lblTareDate"
        Me.lblTareDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTareDate.Size = New System.Drawing.Size(87, 16)
        Me.lblTareDate.TabIndex = 4
        Me.lblTareDate.Text = "Tare Date"
        Me.ToolTip1.SetToolTip(Me.lblTareDate, "Tare Date")
        '
        'btnGrTime
        '
        Me.btnGrTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGrTime.Location = New System.Drawing.Point(300, 8)
        Me.btnGrTime.Name = "btnGrTime"
        Me.btnGrTime.Size = New System.Drawing.Size(30, 23)
        Me.btnGrTime.TabIndex = 3
        Me.btnGrTime.TabStop = False
        Me.btnGrTime.Text = "T"
        Me.btnGrTime.UseVisualStyleBackColor = True
        '
        'DtpGrossTime
        '
        Me.DtpGrossTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpGrossTime.Location = New System.Drawing.Point(221, 7)
        Me.DtpGrossTime.Mask = "##:##:##"
        Me.DtpGrossTime.Name = "DtpGrossTime"
        Me.DtpGrossTime.Size = New System.Drawing.Size(64, 24)
        Me.DtpGrossTime.TabIndex = 2
        '
        'btnTrTime
        '
        Me.btnTrTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTrTime.Location = New System.Drawing.Point(300, 37)
        Me.btnTrTime.Name = "btnTrTime"
        Me.btnTrTime.Size = New System.Drawing.Size(30, 23)
        Me.btnTrTime.TabIndex = 7
        Me.btnTrTime.TabStop = False
        Me.btnTrTime.Text = "T"
        Me.btnTrTime.UseVisualStyleBackColor = True
        '
        'pnl_Field
        '
        Me.pnl_Field.BackColor = System.Drawing.Color.Transparent
        Me.pnl_Field.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Field.Controls.Add(Me.pnlFlexi_Field)
        Me.pnl_Field.Controls.Add(Me.cmbSupplier_Name)
        Me.pnl_Field.Controls.Add(Me.lblSupplier_Name)
        Me.pnl_Field.Controls.Add(Me.cmbParty)
        Me.pnl_Field.Controls.Add(Me.lbl_Field06_Name)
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
        Me.pnl_Field.Controls.Add(Me.lblPcs)
        Me.pnl_Field.Controls.Add(Me.cmbVehicle)
        Me.pnl_Field.Controls.Add(Me.cmbField03)
        Me.pnl_Field.Controls.Add(Me.cmbItem)
        Me.pnl_Field.Controls.Add(Me.lbl_Field03_Name)
        Me.pnl_Field.Controls.Add(Me.cmbPaymentMode)
        Me.pnl_Field.Controls.Add(Me.cmbField01)
        Me.pnl_Field.Controls.Add(Me.lblField02_Name)
        Me.pnl_Field.Controls.Add(Me.lbl_Field01_Name)
        Me.pnl_Field.Controls.Add(Me.cmbField02)
        Me.pnl_Field.Location = New System.Drawing.Point(352, 48)
        Me.pnl_Field.Name = "pnl_Field"
        Me.pnl_Field.Size = New System.Drawing.Size(485, 380)
        Me.pnl_Field.TabIndex = 6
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
        Me.cmbSupplier_Name.Location = New System.Drawing.Point(164, 37)
        Me.cmbSupplier_Name.MaxLength = 50
        Me.cmbSupplier_Name.Name = "cmbSupplier_Name"
        Me.cmbSupplier_Name.Size = New System.Drawing.Size(312, 28)
        Me.cmbSupplier_Name.TabIndex = 27
        '
        'lblSupplier_Name
        '
        Me.lblSupplier_Name.AutoSize = True
        Me.lblSupplier_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplier_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblSupplier_Name.Location = New System.Drawing.Point(5, 40)
        Me.lblSupplier_Name.Name = "lblSupplier_Name"
        Me.lblSupplier_Name.Size = New System.Drawing.Size(122, 16)
        Me.lblSupplier_Name.TabIndex = 26
        Me.lblSupplier_Name.Text = "Supplier Name :"
        Me.ToolTip1.SetToolTip(Me.lblSupplier_Name, "Supplier Name")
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
        Me.cmbParty.Location = New System.Drawing.Point(165, 5)
        Me.cmbParty.MaxLength = 50
        Me.cmbParty.Name = "cmbParty"
        Me.cmbParty.Size = New System.Drawing.Size(312, 28)
        Me.cmbParty.TabIndex = 25
        '
        'lbl_Field06_Name
        '
        Me.lbl_Field06_Name.AutoSize = True
        Me.lbl_Field06_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field06_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Field06_Name.Location = New System.Drawing.Point(5, 352)
        Me.lbl_Field06_Name.Name = "lbl_Field06_Name"
        Me.lbl_Field06_Name.Size = New System.Drawing.Size(121, 16)
        Me.lbl_Field06_Name.TabIndex = 23
        Me.lbl_Field06_Name.Text = "Field06_Name :"
        Me.ToolTip1.SetToolTip(Me.lbl_Field06_Name, "Field06 Name")
        '
        'lblPArty
        '
        Me.lblPArty.AutoSize = True
        Me.lblPArty.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPArty.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblPArty.Location = New System.Drawing.Point(5, 9)
        Me.lblPArty.Name = "lblPArty"
        Me.lblPArty.Size = New System.Drawing.Size(102, 16)
        Me.lblPArty.TabIndex = 0
        Me.lblPArty.Text = "Party Name :"
        Me.ToolTip1.SetToolTip(Me.lblPArty, "Party Name")
        '
        'lbl_Field04_Name
        '
        Me.lbl_Field04_Name.AutoSize = True
        Me.lbl_Field04_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field04_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Field04_Name.Location = New System.Drawing.Point(5, 291)
        Me.lbl_Field04_Name.Name = "lbl_Field04_Name"
        Me.lbl_Field04_Name.Size = New System.Drawing.Size(121, 16)
        Me.lbl_Field04_Name.TabIndex = 19
        Me.lbl_Field04_Name.Text = "Field04_Name :"
        Me.ToolTip1.SetToolTip(Me.lbl_Field04_Name, "Field04 Name")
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
        Me.txtField06.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Text
        Me.txtField06.Location = New System.Drawing.Point(165, 348)
        Me.txtField06.MaxLength = 50
        Me.txtField06.Name = "txtField06"
        Me.txtField06.Size = New System.Drawing.Size(312, 26)
        Me.txtField06.TabIndex = 24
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
        Me.txtField04.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Text
        Me.txtField04.Location = New System.Drawing.Point(165, 288)
        Me.txtField04.MaxLength = 50
        Me.txtField04.Name = "txtField04"
        Me.txtField04.Size = New System.Drawing.Size(312, 26)
        Me.txtField04.TabIndex = 20
        '
        'lblVehicle
        '
        Me.lblVehicle.AutoSize = True
        Me.lblVehicle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVehicle.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblVehicle.Location = New System.Drawing.Point(5, 74)
        Me.lblVehicle.Name = "lblVehicle"
        Me.lblVehicle.Size = New System.Drawing.Size(70, 16)
        Me.lblVehicle.TabIndex = 4
        Me.lblVehicle.Text = "&Vehicle :"
        Me.ToolTip1.SetToolTip(Me.lblVehicle, "Vehicle")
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
        Me.txtField05.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Text
        Me.txtField05.Location = New System.Drawing.Point(165, 318)
        Me.txtField05.MaxLength = 50
        Me.txtField05.Name = "txtField05"
        Me.txtField05.Size = New System.Drawing.Size(312, 26)
        Me.txtField05.TabIndex = 22
        '
        'lblItem
        '
        Me.lblItem.AutoSize = True
        Me.lblItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblItem.Location = New System.Drawing.Point(5, 105)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(98, 16)
        Me.lblItem.TabIndex = 6
        Me.lblItem.Text = "Item Name :"
        Me.ToolTip1.SetToolTip(Me.lblItem, "Item Name")
        '
        'lbl_Field05_Name
        '
        Me.lbl_Field05_Name.AutoSize = True
        Me.lbl_Field05_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field05_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Field05_Name.Location = New System.Drawing.Point(5, 322)
        Me.lbl_Field05_Name.Name = "lbl_Field05_Name"
        Me.lbl_Field05_Name.Size = New System.Drawing.Size(121, 16)
        Me.lbl_Field05_Name.TabIndex = 21
        Me.lbl_Field05_Name.Text = "Field05_Name :"
        Me.ToolTip1.SetToolTip(Me.lbl_Field05_Name, "Field05 Name")
        '
        'lblCharges
        '
        Me.lblCharges.AutoSize = True
        Me.lblCharges.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCharges.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblCharges.Location = New System.Drawing.Point(5, 136)
        Me.lblCharges.Name = "lblCharges"
        Me.lblCharges.Size = New System.Drawing.Size(77, 16)
        Me.lblCharges.TabIndex = 8
        Me.lblCharges.Text = "Charges :"
        Me.ToolTip1.SetToolTip(Me.lblCharges, "Charges")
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
        Me.txtPcs.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Text
        Me.txtPcs.Location = New System.Drawing.Point(165, 258)
        Me.txtPcs.MaxLength = 50
        Me.txtPcs.Name = "txtPcs"
        Me.txtPcs.Size = New System.Drawing.Size(312, 26)
        Me.txtPcs.TabIndex = 18
        '
        'txtCharges
        '
        Me.txtCharges.BackColor = System.Drawing.Color.White
        Me.txtCharges.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCharges.iAllowDecimal = True
        Me.txtCharges.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCharges.iFormat = "########.00"
        Me.txtCharges.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtCharges.iLostFoucsColor = System.Drawing.Color.White
        Me.txtCharges.iMax = CType(0, Long)
        Me.txtCharges.iMin = CType(0, Long)
        Me.txtCharges.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextNumber
        Me.txtCharges.Location = New System.Drawing.Point(165, 133)
        Me.txtCharges.MaxLength = 5
        Me.txtCharges.Name = "txtCharges"
        Me.txtCharges.Size = New System.Drawing.Size(99, 26)
        Me.txtCharges.TabIndex = 9
        '
        'lblPcs
        '
        Me.lblPcs.AutoSize = True
        Me.lblPcs.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPcs.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblPcs.Location = New System.Drawing.Point(1, 261)
        Me.lblPcs.Name = "lblPcs"
        Me.lblPcs.Size = New System.Drawing.Size(42, 16)
        Me.lblPcs.TabIndex = 17
        Me.lblPcs.Text = "P&cs :"
        Me.ToolTip1.SetToolTip(Me.lblPcs, "Pcs")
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
        Me.cmbVehicle.Location = New System.Drawing.Point(165, 70)
        Me.cmbVehicle.MaxLength = 50
        Me.cmbVehicle.Name = "cmbVehicle"
        Me.cmbVehicle.Size = New System.Drawing.Size(312, 28)
        Me.cmbVehicle.TabIndex = 5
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
        Me.cmbField03.Location = New System.Drawing.Point(165, 226)
        Me.cmbField03.MaxLength = 50
        Me.cmbField03.Name = "cmbField03"
        Me.cmbField03.Size = New System.Drawing.Size(312, 28)
        Me.cmbField03.TabIndex = 16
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
        Me.cmbItem.Location = New System.Drawing.Point(165, 101)
        Me.cmbItem.MaxLength = 50
        Me.cmbItem.Name = "cmbItem"
        Me.cmbItem.Size = New System.Drawing.Size(312, 28)
        Me.cmbItem.TabIndex = 7
        '
        'lbl_Field03_Name
        '
        Me.lbl_Field03_Name.AutoSize = True
        Me.lbl_Field03_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field03_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Field03_Name.Location = New System.Drawing.Point(5, 229)
        Me.lbl_Field03_Name.Name = "lbl_Field03_Name"
        Me.lbl_Field03_Name.Size = New System.Drawing.Size(121, 16)
        Me.lbl_Field03_Name.TabIndex = 15
        Me.lbl_Field03_Name.Text = "Field03_Name :"
        Me.ToolTip1.SetToolTip(Me.lbl_Field03_Name, "Field03 Name")
        '
        'cmbPaymentMode
        '
        Me.cmbPaymentMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaymentMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPaymentMode.FormattingEnabled = True
        Me.cmbPaymentMode.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbPaymentMode.iIsFiler = False
        Me.cmbPaymentMode.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbPaymentMode.Items.AddRange(New Object() {"Cash", "Credit/On Ac"})
        Me.cmbPaymentMode.Location = New System.Drawing.Point(269, 132)
        Me.cmbPaymentMode.Name = "cmbPaymentMode"
        Me.cmbPaymentMode.Size = New System.Drawing.Size(207, 28)
        Me.cmbPaymentMode.TabIndex = 10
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
        Me.cmbField01.Location = New System.Drawing.Point(165, 163)
        Me.cmbField01.MaxLength = 50
        Me.cmbField01.Name = "cmbField01"
        Me.cmbField01.Size = New System.Drawing.Size(312, 28)
        Me.cmbField01.TabIndex = 12
        '
        'lblField02_Name
        '
        Me.lblField02_Name.AutoSize = True
        Me.lblField02_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField02_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblField02_Name.Location = New System.Drawing.Point(5, 197)
        Me.lblField02_Name.Name = "lblField02_Name"
        Me.lblField02_Name.Size = New System.Drawing.Size(121, 16)
        Me.lblField02_Name.TabIndex = 13
        Me.lblField02_Name.Text = "Field02_Name :"
        Me.ToolTip1.SetToolTip(Me.lblField02_Name, "Field02 Name")
        '
        'lbl_Field01_Name
        '
        Me.lbl_Field01_Name.AutoSize = True
        Me.lbl_Field01_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field01_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Field01_Name.Location = New System.Drawing.Point(5, 166)
        Me.lbl_Field01_Name.Name = "lbl_Field01_Name"
        Me.lbl_Field01_Name.Size = New System.Drawing.Size(121, 16)
        Me.lbl_Field01_Name.TabIndex = 11
        Me.lbl_Field01_Name.Text = "&Field01_Name :"
        Me.ToolTip1.SetToolTip(Me.lbl_Field01_Name, "Field01 Name")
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
        Me.cmbField02.Location = New System.Drawing.Point(165, 194)
        Me.cmbField02.MaxLength = 50
        Me.cmbField02.Name = "cmbField02"
        Me.cmbField02.Size = New System.Drawing.Size(312, 28)
        Me.cmbField02.TabIndex = 14
        '
        'pnlFlexi_Field
        '
        Me.pnlFlexi_Field.BackColor = System.Drawing.Color.Silver
        Me.pnlFlexi_Field.Location = New System.Drawing.Point(-1, -1)
        Me.pnlFlexi_Field.Name = "pnlFlexi_Field"
        Me.pnlFlexi_Field.Size = New System.Drawing.Size(485, 16)
        Me.pnlFlexi_Field.TabIndex = 45
        Me.pnlFlexi_Field.Visible = False
        '
        'txtSlipCode
        '
        Me.txtSlipCode.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSlipCode.Location = New System.Drawing.Point(352, 475)
        Me.txtSlipCode.Name = "txtSlipCode"
        Me.txtSlipCode.Size = New System.Drawing.Size(12, 23)
        Me.txtSlipCode.TabIndex = 9
        Me.txtSlipCode.TabStop = False
        Me.txtSlipCode.Visible = False
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.Transparent
        Me.lblHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeading.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.White
        Me.lblHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(843, 40)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "   Edit Ticket Data"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.lblHeading)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(843, 40)
        Me.Panel1.TabIndex = 10
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Desktop
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(676, 6)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 28)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnClose.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Desktop
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(757, 6)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 28)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'pnl_Bardan_deduction
        '
        Me.pnl_Bardan_deduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Bardan_deduction.Controls.Add(Me.txtBardan_Wt)
        Me.pnl_Bardan_deduction.Controls.Add(Me.lblBardan_Wt)
        Me.pnl_Bardan_deduction.Controls.Add(Me.txtBardan_Qty)
        Me.pnl_Bardan_deduction.Controls.Add(Me.lblBardan_Qty)
        Me.pnl_Bardan_deduction.Controls.Add(Me.lblFinal_Weight_After_Deduction)
        Me.pnl_Bardan_deduction.Controls.Add(Me.txtFinal_Weight_After_Deduction)
        Me.pnl_Bardan_deduction.Controls.Add(Me.lblDeduction_wt)
        Me.pnl_Bardan_deduction.Controls.Add(Me.txtDeduction_Wt)
        Me.pnl_Bardan_deduction.Location = New System.Drawing.Point(4, 337)
        Me.pnl_Bardan_deduction.Name = "pnl_Bardan_deduction"
        Me.pnl_Bardan_deduction.Size = New System.Drawing.Size(341, 100)
        Me.pnl_Bardan_deduction.TabIndex = 4
        Me.pnl_Bardan_deduction.Visible = False
        '
        'txtBardan_Wt
        '
        Me.txtBardan_Wt.BackColor = System.Drawing.Color.White
        Me.txtBardan_Wt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBardan_Wt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBardan_Wt.iAllowDecimal = True
        Me.txtBardan_Wt.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBardan_Wt.iFormat = "########.000"
        Me.txtBardan_Wt.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtBardan_Wt.iLostFoucsColor = System.Drawing.Color.White
        Me.txtBardan_Wt.iMax = CType(0, Long)
        Me.txtBardan_Wt.iMin = CType(0, Long)
        Me.txtBardan_Wt.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextNumber
        Me.txtBardan_Wt.Location = New System.Drawing.Point(280, 6)
        Me.txtBardan_Wt.MaxLength = 7
        Me.txtBardan_Wt.Name = "txtBardan_Wt"
        Me.txtBardan_Wt.Size = New System.Drawing.Size(53, 22)
        Me.txtBardan_Wt.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.txtBardan_Wt, "Deduction Weight")
        '
        'lblBardan_Wt
        '
        Me.lblBardan_Wt.AutoSize = True
        Me.lblBardan_Wt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBardan_Wt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblBardan_Wt.Location = New System.Drawing.Point(155, 9)
        Me.lblBardan_Wt.Name = "lblBardan_Wt"
        Me.lblBardan_Wt.Size = New System.Drawing.Size(121, 16)
        Me.lblBardan_Wt.TabIndex = 19
        Me.lblBardan_Wt.Text = "Wt Per Bardan :"
        Me.lblBardan_Wt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblBardan_Wt, "Weight Of Bardan")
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
        Me.txtBardan_Qty.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextNumber
        Me.txtBardan_Qty.Location = New System.Drawing.Point(78, 6)
        Me.txtBardan_Qty.MaxLength = 7
        Me.txtBardan_Qty.Name = "txtBardan_Qty"
        Me.txtBardan_Qty.Size = New System.Drawing.Size(74, 23)
        Me.txtBardan_Qty.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.txtBardan_Qty, "Deduction Weight")
        '
        'lblBardan_Qty
        '
        Me.lblBardan_Qty.AutoSize = True
        Me.lblBardan_Qty.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBardan_Qty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblBardan_Qty.Location = New System.Drawing.Point(28, 9)
        Me.lblBardan_Qty.Name = "lblBardan_Qty"
        Me.lblBardan_Qty.Size = New System.Drawing.Size(47, 16)
        Me.lblBardan_Qty.TabIndex = 18
        Me.lblBardan_Qty.Text = "Qty  :"
        Me.lblBardan_Qty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblBardan_Qty, "Qty Of Bardan")
        '
        'lblFinal_Weight_After_Deduction
        '
        Me.lblFinal_Weight_After_Deduction.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinal_Weight_After_Deduction.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFinal_Weight_After_Deduction.Location = New System.Drawing.Point(44, 67)
        Me.lblFinal_Weight_After_Deduction.Name = "lblFinal_Weight_After_Deduction"
        Me.lblFinal_Weight_After_Deduction.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblFinal_Weight_After_Deduction.Size = New System.Drawing.Size(107, 16)
        Me.lblFinal_Weight_After_Deduction.TabIndex = 12
        Me.lblFinal_Weight_After_Deduction.Text = "Final Weight "
        Me.ToolTip1.SetToolTip(Me.lblFinal_Weight_After_Deduction, "Final Weight")
        '
        'txtFinal_Weight_After_Deduction
        '
        Me.txtFinal_Weight_After_Deduction.BackColor = System.Drawing.Color.White
        Me.txtFinal_Weight_After_Deduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinal_Weight_After_Deduction.Enabled = False
        Me.txtFinal_Weight_After_Deduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFinal_Weight_After_Deduction.iAllowDecimal = True
        Me.txtFinal_Weight_After_Deduction.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFinal_Weight_After_Deduction.iFormat = "########.00"
        Me.txtFinal_Weight_After_Deduction.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtFinal_Weight_After_Deduction.iLostFoucsColor = System.Drawing.Color.White
        Me.txtFinal_Weight_After_Deduction.iMax = CType(0, Long)
        Me.txtFinal_Weight_After_Deduction.iMin = CType(0, Long)
        Me.txtFinal_Weight_After_Deduction.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextNumber
        Me.txtFinal_Weight_After_Deduction.Location = New System.Drawing.Point(155, 62)
        Me.txtFinal_Weight_After_Deduction.MaxLength = 11
        Me.txtFinal_Weight_After_Deduction.Name = "txtFinal_Weight_After_Deduction"
        Me.txtFinal_Weight_After_Deduction.ReadOnly = True
        Me.txtFinal_Weight_After_Deduction.Size = New System.Drawing.Size(121, 26)
        Me.txtFinal_Weight_After_Deduction.TabIndex = 2
        '
        'lblDeduction_wt
        '
        Me.lblDeduction_wt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeduction_wt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDeduction_wt.Location = New System.Drawing.Point(7, 38)
        Me.lblDeduction_wt.Name = "lblDeduction_wt"
        Me.lblDeduction_wt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblDeduction_wt.Size = New System.Drawing.Size(145, 16)
        Me.lblDeduction_wt.TabIndex = 10
        Me.lblDeduction_wt.Text = "Deduction Weight "
        Me.ToolTip1.SetToolTip(Me.lblDeduction_wt, "Deduction Weight")
        '
        'txtDeduction_Wt
        '
        Me.txtDeduction_Wt.BackColor = System.Drawing.Color.White
        Me.txtDeduction_Wt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeduction_Wt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeduction_Wt.iAllowDecimal = True
        Me.txtDeduction_Wt.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDeduction_Wt.iFormat = "########.00"
        Me.txtDeduction_Wt.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtDeduction_Wt.iLostFoucsColor = System.Drawing.Color.White
        Me.txtDeduction_Wt.iMax = CType(0, Long)
        Me.txtDeduction_Wt.iMin = CType(0, Long)
        Me.txtDeduction_Wt.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextNumber
        Me.txtDeduction_Wt.Location = New System.Drawing.Point(155, 33)
        Me.txtDeduction_Wt.MaxLength = 11
        Me.txtDeduction_Wt.Name = "txtDeduction_Wt"
        Me.txtDeduction_Wt.Size = New System.Drawing.Size(121, 26)
        Me.txtDeduction_Wt.TabIndex = 1
        '
        'pnlAmount
        '
        Me.pnlAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAmount.Controls.Add(Me.txtAmount)
        Me.pnlAmount.Controls.Add(Me.lblAmount)
        Me.pnlAmount.Controls.Add(Me.txtPrice)
        Me.pnlAmount.Controls.Add(Me.lblPrice)
        Me.pnlAmount.Location = New System.Drawing.Point(5, 443)
        Me.pnlAmount.Name = "pnlAmount"
        Me.pnlAmount.Size = New System.Drawing.Size(341, 61)
        Me.pnlAmount.TabIndex = 5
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
        Me.txtAmount.iFormat = "########.00"
        Me.txtAmount.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtAmount.iLostFoucsColor = System.Drawing.Color.White
        Me.txtAmount.iMax = CType(0, Long)
        Me.txtAmount.iMin = CType(0, Long)
        Me.txtAmount.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextNumber
        Me.txtAmount.Location = New System.Drawing.Point(154, 31)
        Me.txtAmount.MaxLength = 10
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(121, 26)
        Me.txtAmount.TabIndex = 26
        '
        'lblAmount
        '
        Me.lblAmount.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAmount.Location = New System.Drawing.Point(74, 36)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAmount.Size = New System.Drawing.Size(74, 16)
        Me.lblAmount.TabIndex = 25
        Me.lblAmount.Text = "Amount "
        Me.ToolTip1.SetToolTip(Me.lblAmount, "Amount")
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
        Me.txtPrice.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextNumber
        Me.txtPrice.Location = New System.Drawing.Point(154, 2)
        Me.txtPrice.MaxLength = 10
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(121, 26)
        Me.txtPrice.TabIndex = 24
        '
        'lblPrice
        '
        Me.lblPrice.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPrice.Location = New System.Drawing.Point(95, 7)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPrice.Size = New System.Drawing.Size(53, 16)
        Me.lblPrice.TabIndex = 23
        Me.lblPrice.Text = "Price"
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
        Me.txtSupplier_Wt_Diffrence.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextNumber
        Me.txtSupplier_Wt_Diffrence.Location = New System.Drawing.Point(358, 5)
        Me.txtSupplier_Wt_Diffrence.MaxLength = 10
        Me.txtSupplier_Wt_Diffrence.Name = "txtSupplier_Wt_Diffrence"
        Me.txtSupplier_Wt_Diffrence.Size = New System.Drawing.Size(121, 26)
        Me.txtSupplier_Wt_Diffrence.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.txtSupplier_Wt_Diffrence, "Enter Amount")
        '
        'lblSupplier_Wt_Diff
        '
        Me.lblSupplier_Wt_Diff.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplier_Wt_Diff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSupplier_Wt_Diff.Location = New System.Drawing.Point(206, 10)
        Me.lblSupplier_Wt_Diff.Name = "lblSupplier_Wt_Diff"
        Me.lblSupplier_Wt_Diff.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblSupplier_Wt_Diff.Size = New System.Drawing.Size(146, 16)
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
        Me.txtSupplier_Wt.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TextNumber
        Me.txtSupplier_Wt.Location = New System.Drawing.Point(107, 5)
        Me.txtSupplier_Wt.MaxLength = 10
        Me.txtSupplier_Wt.Name = "txtSupplier_Wt"
        Me.txtSupplier_Wt.Size = New System.Drawing.Size(121, 26)
        Me.txtSupplier_Wt.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtSupplier_Wt, "Enter Price")
        '
        'lblSupp_Wt
        '
        Me.lblSupp_Wt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupp_Wt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSupp_Wt.Location = New System.Drawing.Point(-17, 10)
        Me.lblSupp_Wt.Name = "lblSupp_Wt"
        Me.lblSupp_Wt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblSupp_Wt.Size = New System.Drawing.Size(118, 17)
        Me.lblSupp_Wt.TabIndex = 23
        Me.lblSupp_Wt.Text = "Supplier Wt "
        Me.ToolTip1.SetToolTip(Me.lblSupp_Wt, "Supplier Wt")
        '
        'pnlSupplier_Wt_Deduction
        '
        Me.pnlSupplier_Wt_Deduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSupplier_Wt_Deduction.Controls.Add(Me.txtSupplier_Wt_Diffrence)
        Me.pnlSupplier_Wt_Deduction.Controls.Add(Me.txtSupplier_Wt)
        Me.pnlSupplier_Wt_Deduction.Controls.Add(Me.lblSupp_Wt)
        Me.pnlSupplier_Wt_Deduction.Controls.Add(Me.lblSupplier_Wt_Diff)
        Me.pnlSupplier_Wt_Deduction.Location = New System.Drawing.Point(352, 433)
        Me.pnlSupplier_Wt_Deduction.Name = "pnlSupplier_Wt_Deduction"
        Me.pnlSupplier_Wt_Deduction.Size = New System.Drawing.Size(485, 39)
        Me.pnlSupplier_Wt_Deduction.TabIndex = 44
        '
        'FrmTicket_Edit_Sub
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(843, 509)
        Me.Controls.Add(Me.pnlSupplier_Wt_Deduction)
        Me.Controls.Add(Me.pnlAmount)
        Me.Controls.Add(Me.pnl_Bardan_deduction)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtSlipCode)
        Me.Controls.Add(Me.pnl_Field)
        Me.Controls.Add(Me.pnl_Date)
        Me.Controls.Add(Me.pnl_Weight)
        Me.Controls.Add(Me.pnl_Ticket_No)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTicket_Edit_Sub"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Ticket Data"
        Me.pnl_Ticket_No.ResumeLayout(False)
        Me.pnl_Ticket_No.PerformLayout()
        Me.pnl_Weight.ResumeLayout(False)
        Me.pnl_Weight.PerformLayout()
        Me.pnl_Date.ResumeLayout(False)
        Me.pnl_Date.PerformLayout()
        Me.pnl_Field.ResumeLayout(False)
        Me.pnl_Field.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.pnl_Bardan_deduction.ResumeLayout(False)
        Me.pnl_Bardan_deduction.PerformLayout()
        Me.pnlAmount.ResumeLayout(False)
        Me.pnlAmount.PerformLayout()
        Me.pnlSupplier_Wt_Deduction.ResumeLayout(False)
        Me.pnlSupplier_Wt_Deduction.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
