Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPartyMaster
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPartyMaster))
        Me.lblUnit = New System.Windows.Forms.Label()
        Me.lblParty_Code_No = New System.Windows.Forms.Label()
        Me.lblParty_Name = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.cmbParty_Type = New UserControlLibrery.ComboBoxX(Me.components)
        Me.txtcharge = New UserControlLibrery.NumericTextBox()
        Me.txtEmail = New UserControlLibrery.NumericTextBox()
        Me.txtMobile = New UserControlLibrery.NumericTextBox()
        Me.txtWebsite = New UserControlLibrery.NumericTextBox()
        Me.txtVatNo = New UserControlLibrery.NumericTextBox()
        Me.txtPhone = New UserControlLibrery.NumericTextBox()
        Me.txtCity = New UserControlLibrery.NumericTextBox()
        Me.txtAdd2 = New UserControlLibrery.NumericTextBox()
        Me.txtAdd1 = New UserControlLibrery.NumericTextBox()
        Me.txtParty_Name = New UserControlLibrery.NumericTextBox()
        Me.txtParty_Code_No = New UserControlLibrery.NumericTextBox()
        Me.lblCharge = New System.Windows.Forms.Label()
        Me.lblWeb = New System.Windows.Forms.Label()
        Me.lblVatNo = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.lblMobile = New System.Windows.Forms.Label()
        Me.lblPhon = New System.Windows.Forms.Label()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.lblParty_Type = New System.Windows.Forms.Label()
        Me.TL = New System.Windows.Forms.ToolStrip()
        Me.TLAdd = New System.Windows.Forms.ToolStripButton()
        Me.TLSave = New System.Windows.Forms.ToolStripButton()
        Me.TLSearch = New System.Windows.Forms.ToolStripButton()
        Me.TLDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TLFirst = New System.Windows.Forms.ToolStripButton()
        Me.TLPrivious = New System.Windows.Forms.ToolStripButton()
        Me.TLNext = New System.Windows.Forms.ToolStripButton()
        Me.TLLast = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TLExit = New System.Windows.Forms.ToolStripButton()
        Me.Panel1.SuspendLayout()
        Me.TL.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblUnit
        '
        Me.lblUnit.AutoSize = True
        Me.lblUnit.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnit.Location = New System.Drawing.Point(37, 94)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(71, 16)
        Me.lblUnit.TabIndex = 7
        Me.lblUnit.Text = "Address :"
        Me.lblUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblParty_Code_No
        '
        Me.lblParty_Code_No.AutoSize = True
        Me.lblParty_Code_No.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParty_Code_No.Location = New System.Drawing.Point(-1, 38)
        Me.lblParty_Code_No.Name = "lblParty_Code_No"
        Me.lblParty_Code_No.Size = New System.Drawing.Size(109, 16)
        Me.lblParty_Code_No.TabIndex = 1
        Me.lblParty_Code_No.Text = "Party Code&No :"
        '
        'lblParty_Name
        '
        Me.lblParty_Name.AutoSize = True
        Me.lblParty_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParty_Name.Location = New System.Drawing.Point(13, 66)
        Me.lblParty_Name.Name = "lblParty_Name"
        Me.lblParty_Name.Size = New System.Drawing.Size(95, 16)
        Me.lblParty_Name.TabIndex = 5
        Me.lblParty_Name.Text = "Party &Name :"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblHeading)
        Me.Panel1.Controls.Add(Me.cmbParty_Type)
        Me.Panel1.Controls.Add(Me.txtcharge)
        Me.Panel1.Controls.Add(Me.txtEmail)
        Me.Panel1.Controls.Add(Me.txtMobile)
        Me.Panel1.Controls.Add(Me.txtWebsite)
        Me.Panel1.Controls.Add(Me.txtVatNo)
        Me.Panel1.Controls.Add(Me.txtPhone)
        Me.Panel1.Controls.Add(Me.txtCity)
        Me.Panel1.Controls.Add(Me.txtAdd2)
        Me.Panel1.Controls.Add(Me.txtAdd1)
        Me.Panel1.Controls.Add(Me.txtParty_Name)
        Me.Panel1.Controls.Add(Me.txtParty_Code_No)
        Me.Panel1.Controls.Add(Me.lblCharge)
        Me.Panel1.Controls.Add(Me.lblWeb)
        Me.Panel1.Controls.Add(Me.lblVatNo)
        Me.Panel1.Controls.Add(Me.lblEmail)
        Me.Panel1.Controls.Add(Me.lblMobile)
        Me.Panel1.Controls.Add(Me.lblPhon)
        Me.Panel1.Controls.Add(Me.lblCity)
        Me.Panel1.Controls.Add(Me.lblParty_Type)
        Me.Panel1.Controls.Add(Me.lblUnit)
        Me.Panel1.Controls.Add(Me.lblParty_Code_No)
        Me.Panel1.Controls.Add(Me.lblParty_Name)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 39)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(482, 264)
        Me.Panel1.TabIndex = 1
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.lblHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeading.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.Image = CType(resources.GetObject("lblHeading.Image"), System.Drawing.Image)
        Me.lblHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(482, 32)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Party Master"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbParty_Type
        '
        Me.cmbParty_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbParty_Type.FormattingEnabled = True
        Me.cmbParty_Type.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbParty_Type.iIsFiler = False
        Me.cmbParty_Type.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbParty_Type.Location = New System.Drawing.Point(345, 35)
        Me.cmbParty_Type.MaxLength = 10
        Me.cmbParty_Type.Name = "cmbParty_Type"
        Me.cmbParty_Type.Size = New System.Drawing.Size(127, 24)
        Me.cmbParty_Type.TabIndex = 4
        '
        'txtcharge
        '
        Me.txtcharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcharge.iAllowDecimal = True
        Me.txtcharge.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtcharge.iFormat = "###########.00"
        Me.txtcharge.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtcharge.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtcharge.iMax = CType(0, Long)
        Me.txtcharge.iMin = CType(0, Long)
        Me.txtcharge.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.DigitOnly
        Me.txtcharge.Location = New System.Drawing.Point(116, 231)
        Me.txtcharge.MaxLength = 5
        Me.txtcharge.Name = "txtcharge"
        Me.txtcharge.Size = New System.Drawing.Size(129, 22)
        Me.txtcharge.TabIndex = 23
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEmail.iFormat = "###########.00"
        Me.txtEmail.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtEmail.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtEmail.iMax = CType(0, Long)
        Me.txtEmail.iMin = CType(0, Long)
        Me.txtEmail.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Others
        Me.txtEmail.Location = New System.Drawing.Point(116, 203)
        Me.txtEmail.MaxLength = 30
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(129, 22)
        Me.txtEmail.TabIndex = 19
        '
        'txtMobile
        '
        Me.txtMobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobile.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMobile.iFormat = "###########.00"
        Me.txtMobile.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtMobile.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtMobile.iMax = CType(0, Long)
        Me.txtMobile.iMin = CType(0, Long)
        Me.txtMobile.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Others
        Me.txtMobile.Location = New System.Drawing.Point(116, 175)
        Me.txtMobile.MaxLength = 15
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(129, 22)
        Me.txtMobile.TabIndex = 15
        '
        'txtWebsite
        '
        Me.txtWebsite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWebsite.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWebsite.iFormat = "###########.00"
        Me.txtWebsite.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtWebsite.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtWebsite.iMax = CType(0, Long)
        Me.txtWebsite.iMin = CType(0, Long)
        Me.txtWebsite.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Others
        Me.txtWebsite.Location = New System.Drawing.Point(343, 203)
        Me.txtWebsite.MaxLength = 30
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Size = New System.Drawing.Size(129, 22)
        Me.txtWebsite.TabIndex = 21
        '
        'txtVatNo
        '
        Me.txtVatNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVatNo.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtVatNo.iFormat = "###########.00"
        Me.txtVatNo.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtVatNo.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtVatNo.iMax = CType(0, Long)
        Me.txtVatNo.iMin = CType(0, Long)
        Me.txtVatNo.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Others
        Me.txtVatNo.Location = New System.Drawing.Point(343, 175)
        Me.txtVatNo.MaxLength = 15
        Me.txtVatNo.Name = "txtVatNo"
        Me.txtVatNo.Size = New System.Drawing.Size(129, 22)
        Me.txtVatNo.TabIndex = 17
        '
        'txtPhone
        '
        Me.txtPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPhone.iFormat = "###########.00"
        Me.txtPhone.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtPhone.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtPhone.iMax = CType(0, Long)
        Me.txtPhone.iMin = CType(0, Long)
        Me.txtPhone.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Others
        Me.txtPhone.Location = New System.Drawing.Point(342, 147)
        Me.txtPhone.MaxLength = 15
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(129, 22)
        Me.txtPhone.TabIndex = 13
        '
        'txtCity
        '
        Me.txtCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCity.iFormat = "###########.00"
        Me.txtCity.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtCity.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtCity.iMax = CType(0, Long)
        Me.txtCity.iMin = CType(0, Long)
        Me.txtCity.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Others
        Me.txtCity.Location = New System.Drawing.Point(116, 147)
        Me.txtCity.MaxLength = 30
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(129, 22)
        Me.txtCity.TabIndex = 11
        '
        'txtAdd2
        '
        Me.txtAdd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd2.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAdd2.iFormat = "###########.00"
        Me.txtAdd2.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtAdd2.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtAdd2.iMax = CType(0, Long)
        Me.txtAdd2.iMin = CType(0, Long)
        Me.txtAdd2.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Others
        Me.txtAdd2.Location = New System.Drawing.Point(116, 119)
        Me.txtAdd2.MaxLength = 30
        Me.txtAdd2.Name = "txtAdd2"
        Me.txtAdd2.Size = New System.Drawing.Size(356, 22)
        Me.txtAdd2.TabIndex = 9
        '
        'txtAdd1
        '
        Me.txtAdd1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd1.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAdd1.iFormat = "###########.00"
        Me.txtAdd1.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtAdd1.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtAdd1.iMax = CType(0, Long)
        Me.txtAdd1.iMin = CType(0, Long)
        Me.txtAdd1.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Others
        Me.txtAdd1.Location = New System.Drawing.Point(116, 91)
        Me.txtAdd1.MaxLength = 30
        Me.txtAdd1.Name = "txtAdd1"
        Me.txtAdd1.Size = New System.Drawing.Size(356, 22)
        Me.txtAdd1.TabIndex = 8
        '
        'txtParty_Name
        '
        Me.txtParty_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtParty_Name.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtParty_Name.iFormat = "###########.00"
        Me.txtParty_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtParty_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtParty_Name.iMax = CType(0, Long)
        Me.txtParty_Name.iMin = CType(0, Long)
        Me.txtParty_Name.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Others
        Me.txtParty_Name.Location = New System.Drawing.Point(116, 63)
        Me.txtParty_Name.MaxLength = 45
        Me.txtParty_Name.Name = "txtParty_Name"
        Me.txtParty_Name.Size = New System.Drawing.Size(356, 22)
        Me.txtParty_Name.TabIndex = 6
        '
        'txtParty_Code_No
        '
        Me.txtParty_Code_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtParty_Code_No.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtParty_Code_No.iFormat = "###########.00"
        Me.txtParty_Code_No.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtParty_Code_No.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtParty_Code_No.iMax = CType(0, Long)
        Me.txtParty_Code_No.iMin = CType(0, Long)
        Me.txtParty_Code_No.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Others
        Me.txtParty_Code_No.Location = New System.Drawing.Point(116, 35)
        Me.txtParty_Code_No.MaxLength = 10
        Me.txtParty_Code_No.Name = "txtParty_Code_No"
        Me.txtParty_Code_No.Size = New System.Drawing.Size(102, 22)
        Me.txtParty_Code_No.TabIndex = 2
        '
        'lblCharge
        '
        Me.lblCharge.AutoSize = True
        Me.lblCharge.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCharge.Location = New System.Drawing.Point(13, 234)
        Me.lblCharge.Name = "lblCharge"
        Me.lblCharge.Size = New System.Drawing.Size(95, 16)
        Me.lblCharge.TabIndex = 22
        Me.lblCharge.Text = "W. Charges :"
        Me.lblCharge.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWeb
        '
        Me.lblWeb.AutoSize = True
        Me.lblWeb.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeb.Location = New System.Drawing.Point(265, 206)
        Me.lblWeb.Name = "lblWeb"
        Me.lblWeb.Size = New System.Drawing.Size(72, 16)
        Me.lblWeb.TabIndex = 20
        Me.lblWeb.Text = "&Website :"
        Me.lblWeb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVatNo
        '
        Me.lblVatNo.AutoSize = True
        Me.lblVatNo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVatNo.Location = New System.Drawing.Point(268, 178)
        Me.lblVatNo.Name = "lblVatNo"
        Me.lblVatNo.Size = New System.Drawing.Size(69, 16)
        Me.lblVatNo.TabIndex = 16
        Me.lblVatNo.Text = "&Vat No. :"
        Me.lblVatNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.Location = New System.Drawing.Point(56, 206)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(52, 16)
        Me.lblEmail.TabIndex = 18
        Me.lblEmail.Text = "&Email :"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMobile
        '
        Me.lblMobile.AutoSize = True
        Me.lblMobile.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobile.Location = New System.Drawing.Point(48, 178)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(60, 16)
        Me.lblMobile.TabIndex = 14
        Me.lblMobile.Text = "&Mobile :"
        Me.lblMobile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPhon
        '
        Me.lblPhon.AutoSize = True
        Me.lblPhon.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhon.Location = New System.Drawing.Point(278, 150)
        Me.lblPhon.Name = "lblPhon"
        Me.lblPhon.Size = New System.Drawing.Size(59, 16)
        Me.lblPhon.TabIndex = 12
        Me.lblPhon.Text = "&Phone :"
        Me.lblPhon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.Location = New System.Drawing.Point(63, 150)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(45, 16)
        Me.lblCity.TabIndex = 10
        Me.lblCity.Text = "&City :"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblParty_Type
        '
        Me.lblParty_Type.AutoSize = True
        Me.lblParty_Type.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParty_Type.Location = New System.Drawing.Point(245, 38)
        Me.lblParty_Type.Name = "lblParty_Type"
        Me.lblParty_Type.Size = New System.Drawing.Size(92, 16)
        Me.lblParty_Type.TabIndex = 3
        Me.lblParty_Type.Text = "&Party Type :"
        Me.lblParty_Type.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TL
        '
        Me.TL.AutoSize = False
        Me.TL.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.TL.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TLAdd, Me.TLSave, Me.TLSearch, Me.TLDelete, Me.ToolStripSeparator2, Me.TLFirst, Me.TLPrivious, Me.TLNext, Me.TLLast, Me.ToolStripSeparator3, Me.TLExit})
        Me.TL.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.TL.Location = New System.Drawing.Point(0, 0)
        Me.TL.Name = "TL"
        Me.TL.Size = New System.Drawing.Size(482, 39)
        Me.TL.TabIndex = 0
        Me.TL.Text = "ToolStrip"
        '
        'TLAdd
        '
        Me.TLAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLAdd.Image = CType(resources.GetObject("TLAdd.Image"), System.Drawing.Image)
        Me.TLAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLAdd.Name = "TLAdd"
        Me.TLAdd.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLAdd.Size = New System.Drawing.Size(46, 36)
        Me.TLAdd.Text = "Add"
        Me.TLAdd.ToolTipText = "(F2),(Ctrl+A) - To Add New Record"
        '
        'TLSave
        '
        Me.TLSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLSave.Image = CType(resources.GetObject("TLSave.Image"), System.Drawing.Image)
        Me.TLSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLSave.Name = "TLSave"
        Me.TLSave.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLSave.Size = New System.Drawing.Size(46, 36)
        Me.TLSave.Text = "Save"
        Me.TLSave.ToolTipText = "(F10),(Ctrl+S) - To Save Record"
        '
        'TLSearch
        '
        Me.TLSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLSearch.Image = CType(resources.GetObject("TLSearch.Image"), System.Drawing.Image)
        Me.TLSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLSearch.Name = "TLSearch"
        Me.TLSearch.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLSearch.Size = New System.Drawing.Size(46, 36)
        Me.TLSearch.Text = "Search"
        Me.TLSearch.ToolTipText = "(F3),(Ctrl+E) - To Search Record"
        '
        'TLDelete
        '
        Me.TLDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLDelete.Image = CType(resources.GetObject("TLDelete.Image"), System.Drawing.Image)
        Me.TLDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLDelete.Name = "TLDelete"
        Me.TLDelete.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLDelete.Size = New System.Drawing.Size(46, 36)
        Me.TLDelete.Text = "Delete"
        Me.TLDelete.ToolTipText = "(Ctrl+D) - To Delete Record"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'TLFirst
        '
        Me.TLFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLFirst.Image = CType(resources.GetObject("TLFirst.Image"), System.Drawing.Image)
        Me.TLFirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLFirst.Name = "TLFirst"
        Me.TLFirst.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.TLFirst.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLFirst.Size = New System.Drawing.Size(46, 36)
        Me.TLFirst.Text = "First"
        Me.TLFirst.ToolTipText = "(F6),(Ctrl+F) - To Move First Record"
        '
        'TLPrivious
        '
        Me.TLPrivious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLPrivious.Image = CType(resources.GetObject("TLPrivious.Image"), System.Drawing.Image)
        Me.TLPrivious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLPrivious.Name = "TLPrivious"
        Me.TLPrivious.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLPrivious.Size = New System.Drawing.Size(46, 36)
        Me.TLPrivious.Text = "Privous"
        Me.TLPrivious.ToolTipText = "(F7),(Ctrl+P) - To Move Previous Record"
        '
        'TLNext
        '
        Me.TLNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLNext.Image = CType(resources.GetObject("TLNext.Image"), System.Drawing.Image)
        Me.TLNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLNext.Name = "TLNext"
        Me.TLNext.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLNext.Size = New System.Drawing.Size(46, 36)
        Me.TLNext.Text = "Next"
        Me.TLNext.ToolTipText = "(F8),(Ctrl+N) - To Move Next Record"
        '
        'TLLast
        '
        Me.TLLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLLast.Image = CType(resources.GetObject("TLLast.Image"), System.Drawing.Image)
        Me.TLLast.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLLast.Name = "TLLast"
        Me.TLLast.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLLast.Size = New System.Drawing.Size(46, 36)
        Me.TLLast.Text = "Last"
        Me.TLLast.ToolTipText = "(F9),(Ctrl+L) - To Move Last Record"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 39)
        '
        'TLExit
        '
        Me.TLExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLExit.Image = CType(resources.GetObject("TLExit.Image"), System.Drawing.Image)
        Me.TLExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLExit.Name = "TLExit"
        Me.TLExit.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLExit.Size = New System.Drawing.Size(46, 36)
        Me.TLExit.Text = "Exit"
        Me.TLExit.ToolTipText = "(Ctrl+X) - To Close Form"
        '
        'FrmPartyMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(482, 303)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPartyMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Party Master"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TL.ResumeLayout(False)
        Me.TL.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblUnit As System.Windows.Forms.Label
    Friend WithEvents lblParty_Code_No As System.Windows.Forms.Label
    Friend WithEvents lblParty_Name As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblParty_Type As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblVatNo As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents lblPhon As System.Windows.Forms.Label
    Friend WithEvents lblWeb As System.Windows.Forms.Label
    Friend WithEvents lblCharge As System.Windows.Forms.Label
    Friend WithEvents txtParty_Code_No As UserControlLibrery.NumericTextBox
    Friend WithEvents txtAdd1 As UserControlLibrery.NumericTextBox
    Friend WithEvents txtParty_Name As UserControlLibrery.NumericTextBox
    Friend WithEvents txtAdd2 As UserControlLibrery.NumericTextBox
    Friend WithEvents txtCity As UserControlLibrery.NumericTextBox
    Friend WithEvents txtPhone As UserControlLibrery.NumericTextBox
    Friend WithEvents txtVatNo As UserControlLibrery.NumericTextBox
    Friend WithEvents txtWebsite As UserControlLibrery.NumericTextBox
    Friend WithEvents txtEmail As UserControlLibrery.NumericTextBox
    Friend WithEvents txtMobile As UserControlLibrery.NumericTextBox
    Friend WithEvents txtcharge As UserControlLibrery.NumericTextBox
    Friend WithEvents cmbParty_Type As UserControlLibrery.ComboBoxX
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents TL As System.Windows.Forms.ToolStrip
    Friend WithEvents TLAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents TLSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents TLSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents TLDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TLFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents TLPrivious As System.Windows.Forms.ToolStripButton
    Friend WithEvents TLNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents TLLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TLExit As System.Windows.Forms.ToolStripButton
End Class
End Namespace
