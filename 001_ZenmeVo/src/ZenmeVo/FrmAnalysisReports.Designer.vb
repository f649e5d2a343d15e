Namespace ZenmeVo
Partial Class FrmAnalysisReports
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAnalysisReports))
        Me.Pr = New System.Windows.Forms.ProgressBar()
        Me.TabFilter = New System.Windows.Forms.TabControl()
        Me.TabParty = New System.Windows.Forms.TabPage()
        Me.Lst_Party = New System.Windows.Forms.CheckedListBox()
        Me.TabSupp = New System.Windows.Forms.TabPage()
        Me.Lst_Supp = New System.Windows.Forms.CheckedListBox()
        Me.TabProduct = New System.Windows.Forms.TabPage()
        Me.Lst_Product = New System.Windows.Forms.CheckedListBox()
        Me.TabVehicle = New System.Windows.Forms.TabPage()
        Me.Lst_Vehicle = New System.Windows.Forms.CheckedListBox()
        Me.TabField01 = New System.Windows.Forms.TabPage()
        Me.Lst_Field01 = New System.Windows.Forms.CheckedListBox()
        Me.TabField02 = New System.Windows.Forms.TabPage()
        Me.Lst_Field02 = New System.Windows.Forms.CheckedListBox()
        Me.TabField03 = New System.Windows.Forms.TabPage()
        Me.Lst_Field03 = New System.Windows.Forms.CheckedListBox()
        Me.TabUser = New System.Windows.Forms.TabPage()
        Me.Lst_User = New System.Windows.Forms.CheckedListBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.lblDate_Type = New System.Windows.Forms.Label()
        Me.chkSummary_Reports_With_Detail = New System.Windows.Forms.CheckBox()
        Me.txtPcs = New UserControlLibrery.NumericTextBox()
        Me.TrvReports = New System.Windows.Forms.TreeView()
        Me.lblPcs = New System.Windows.Forms.Label()
        Me.cmbSupplier = New UserControlLibrery.ComboBoxX(Me.components)
        Me.txtField06 = New UserControlLibrery.NumericTextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnView = New System.Windows.Forms.Button()
        Me.btnClear_Filter = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblField06 = New System.Windows.Forms.Label()
        Me.lblSupplier = New System.Windows.Forms.Label()
        Me.txtField05 = New UserControlLibrery.NumericTextBox()
        Me.lblField05 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnField_Setting = New System.Windows.Forms.Button()
        Me.txtField04 = New UserControlLibrery.NumericTextBox()
        Me.cmbParty_Name = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblField04 = New System.Windows.Forms.Label()
        Me.lblParty = New System.Windows.Forms.Label()
        Me.cmbDate_type = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblPayment_Mode = New System.Windows.Forms.Label()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.cmbPayment_Mode = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblFromDate = New System.Windows.Forms.Label()
        Me.cmb_Ticket_Status = New UserControlLibrery.ComboBoxX(Me.components)
        Me.DtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.lblTicket_Status = New System.Windows.Forms.Label()
        Me.lblToDate = New System.Windows.Forms.Label()
        Me.DtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.chkSlipRegisterIsPortrait = New System.Windows.Forms.CheckBox()
        Me.lblvihecleName = New System.Windows.Forms.Label()
        Me.cmbUserName = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lbl_Field01_Name = New System.Windows.Forms.Label()
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.cmbTime_type = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lbl_Field02_Name = New System.Windows.Forms.Label()
        Me.DtpTo_time = New System.Windows.Forms.DateTimePicker()
        Me.lbl_Field03_Name = New System.Windows.Forms.Label()
        Me.DtpFrom_Time = New System.Windows.Forms.DateTimePicker()
        Me.lblFronSlipNo = New System.Windows.Forms.Label()
        Me.lblTime_type = New System.Windows.Forms.Label()
        Me.lblToSlipNo = New System.Windows.Forms.Label()
        Me.lblTo_Time = New System.Windows.Forms.Label()
        Me.txtFromSlipNo = New UserControlLibrery.NumericTextBox()
        Me.cmbItem_Name = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmbVehicleName = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmb_Field01_Name = New UserControlLibrery.ComboBoxX(Me.components)
        Me.txtToSlipNo = New UserControlLibrery.NumericTextBox()
        Me.lblFrom_Time = New System.Windows.Forms.Label()
        Me.cmb_Field02_Name = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmb_Field03_Name = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblWB_Type = New System.Windows.Forms.Label()
        Me.cmbWB_Type = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmbDiesel_In_Out_Type = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblDiesel_In_Out_Type = New System.Windows.Forms.Label()
        Me.cmbInOut_Type = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblInOut_Type = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.TabFilter.SuspendLayout()
        Me.TabParty.SuspendLayout()
        Me.TabSupp.SuspendLayout()
        Me.TabProduct.SuspendLayout()
        Me.TabVehicle.SuspendLayout()
        Me.TabField01.SuspendLayout()
        Me.TabField02.SuspendLayout()
        Me.TabField03.SuspendLayout()
        Me.TabUser.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pr
        '
        Me.Pr.Location = New System.Drawing.Point(329, 7)
        Me.Pr.Margin = New System.Windows.Forms.Padding(4)
        Me.Pr.MarqueeAnimationSpeed = 0
        Me.Pr.Name = "Pr"
        Me.Pr.Size = New System.Drawing.Size(312, 38)
        Me.Pr.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.Pr.TabIndex = 1
        Me.Pr.Visible = False
        '
        'TabFilter
        '
        Me.TabFilter.Controls.Add(Me.TabParty)
        Me.TabFilter.Controls.Add(Me.TabSupp)
        Me.TabFilter.Controls.Add(Me.TabProduct)
        Me.TabFilter.Controls.Add(Me.TabVehicle)
        Me.TabFilter.Controls.Add(Me.TabField01)
        Me.TabFilter.Controls.Add(Me.TabField02)
        Me.TabFilter.Controls.Add(Me.TabField03)
        Me.TabFilter.Controls.Add(Me.TabUser)
        Me.TabFilter.Location = New System.Drawing.Point(911, 316)
        Me.TabFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.TabFilter.Multiline = True
        Me.TabFilter.Name = "TabFilter"
        Me.TabFilter.SelectedIndex = 0
        Me.TabFilter.Size = New System.Drawing.Size(383, 316)
        Me.TabFilter.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabFilter.TabIndex = 47
        Me.TabFilter.Visible = False
        '
        'TabParty
        '
        Me.TabParty.Controls.Add(Me.Lst_Party)
        Me.TabParty.Location = New System.Drawing.Point(4, 46)
        Me.TabParty.Margin = New System.Windows.Forms.Padding(4)
        Me.TabParty.Name = "TabParty"
        Me.TabParty.Padding = New System.Windows.Forms.Padding(4)
        Me.TabParty.Size = New System.Drawing.Size(375, 266)
        Me.TabParty.TabIndex = 0
        Me.TabParty.Text = "Party"
        Me.TabParty.UseVisualStyleBackColor = True
        '
        'Lst_Party
        '
        Me.Lst_Party.CheckOnClick = True
        Me.Lst_Party.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_Party.FormattingEnabled = True
        Me.Lst_Party.Location = New System.Drawing.Point(4, 4)
        Me.Lst_Party.Margin = New System.Windows.Forms.Padding(4)
        Me.Lst_Party.Name = "Lst_Party"
        Me.Lst_Party.Size = New System.Drawing.Size(367, 258)
        Me.Lst_Party.TabIndex = 1
        '
        'TabSupp
        '
        Me.TabSupp.Controls.Add(Me.Lst_Supp)
        Me.TabSupp.Location = New System.Drawing.Point(4, 46)
        Me.TabSupp.Margin = New System.Windows.Forms.Padding(4)
        Me.TabSupp.Name = "TabSupp"
        Me.TabSupp.Padding = New System.Windows.Forms.Padding(4)
        Me.TabSupp.Size = New System.Drawing.Size(375, 266)
        Me.TabSupp.TabIndex = 1
        Me.TabSupp.Text = "Supplier"
        Me.TabSupp.UseVisualStyleBackColor = True
        '
        'Lst_Supp
        '
        Me.Lst_Supp.CheckOnClick = True
        Me.Lst_Supp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_Supp.FormattingEnabled = True
        Me.Lst_Supp.Location = New System.Drawing.Point(4, 4)
        Me.Lst_Supp.Margin = New System.Windows.Forms.Padding(4)
        Me.Lst_Supp.Name = "Lst_Supp"
        Me.Lst_Supp.Size = New System.Drawing.Size(367, 258)
        Me.Lst_Supp.TabIndex = 2
        '
        'TabProduct
        '
        Me.TabProduct.Controls.Add(Me.Lst_Product)
        Me.TabProduct.Location = New System.Drawing.Point(4, 46)
        Me.TabProduct.Margin = New System.Windows.Forms.Padding(4)
        Me.TabProduct.Name = "TabProduct"
        Me.TabProduct.Size = New System.Drawing.Size(375, 266)
        Me.TabProduct.TabIndex = 4
        Me.TabProduct.Text = "Product"
        Me.TabProduct.UseVisualStyleBackColor = True
        '
        'Lst_Product
        '
        Me.Lst_Product.CheckOnClick = True
        Me.Lst_Product.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_Product.FormattingEnabled = True
        Me.Lst_Product.Location = New System.Drawing.Point(0, 0)
        Me.Lst_Product.Margin = New System.Windows.Forms.Padding(4)
        Me.Lst_Product.Name = "Lst_Product"
        Me.Lst_Product.Size = New System.Drawing.Size(375, 266)
        Me.Lst_Product.TabIndex = 3
        '
        'TabVehicle
        '
        Me.TabVehicle.Controls.Add(Me.Lst_Vehicle)
        Me.TabVehicle.Location = New System.Drawing.Point(4, 46)
        Me.TabVehicle.Margin = New System.Windows.Forms.Padding(4)
        Me.TabVehicle.Name = "TabVehicle"
        Me.TabVehicle.Size = New System.Drawing.Size(375, 266)
        Me.TabVehicle.TabIndex = 2
        Me.TabVehicle.Text = "Vehicle"
        Me.TabVehicle.UseVisualStyleBackColor = True
        '
        'Lst_Vehicle
        '
        Me.Lst_Vehicle.CheckOnClick = True
        Me.Lst_Vehicle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_Vehicle.FormattingEnabled = True
        Me.Lst_Vehicle.Location = New System.Drawing.Point(0, 0)
        Me.Lst_Vehicle.Margin = New System.Windows.Forms.Padding(4)
        Me.Lst_Vehicle.Name = "Lst_Vehicle"
        Me.Lst_Vehicle.Size = New System.Drawing.Size(375, 266)
        Me.Lst_Vehicle.TabIndex = 4
        '
        'TabField01
        '
        Me.TabField01.Controls.Add(Me.Lst_Field01)
        Me.TabField01.Location = New System.Drawing.Point(4, 46)
        Me.TabField01.Margin = New System.Windows.Forms.Padding(4)
        Me.TabField01.Name = "TabField01"
        Me.TabField01.Size = New System.Drawing.Size(375, 266)
        Me.TabField01.TabIndex = 3
        Me.TabField01.Text = "Field01"
        Me.TabField01.UseVisualStyleBackColor = True
        '
        'Lst_Field01
        '
        Me.Lst_Field01.CheckOnClick = True
        Me.Lst_Field01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_Field01.FormattingEnabled = True
        Me.Lst_Field01.Location = New System.Drawing.Point(0, 0)
        Me.Lst_Field01.Margin = New System.Windows.Forms.Padding(4)
        Me.Lst_Field01.Name = "Lst_Field01"
        Me.Lst_Field01.Size = New System.Drawing.Size(375, 266)
        Me.Lst_Field01.TabIndex = 4
        '
        'TabField02
        '
        Me.TabField02.Controls.Add(Me.Lst_Field02)
        Me.TabField02.Location = New System.Drawing.Point(4, 46)
        Me.TabField02.Margin = New System.Windows.Forms.Padding(4)
        Me.TabField02.Name = "TabField02"
        Me.TabField02.Size = New System.Drawing.Size(375, 266)
        Me.TabField02.TabIndex = 5
        Me.TabField02.Text = "Field02"
        Me.TabField02.UseVisualStyleBackColor = True
        '
        'Lst_Field02
        '
        Me.Lst_Field02.CheckOnClick = True
        Me.Lst_Field02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_Field02.FormattingEnabled = True
        Me.Lst_Field02.Location = New System.Drawing.Point(0, 0)
        Me.Lst_Field02.Margin = New System.Windows.Forms.Padding(4)
        Me.Lst_Field02.Name = "Lst_Field02"
        Me.Lst_Field02.Size = New System.Drawing.Size(375, 266)
        Me.Lst_Field02.TabIndex = 5
        '
        'TabField03
        '
        Me.TabField03.Controls.Add(Me.Lst_Field03)
        Me.TabField03.Location = New System.Drawing.Point(4, 46)
        Me.TabField03.Margin = New System.Windows.Forms.Padding(4)
        Me.TabField03.Name = "TabField03"
        Me.TabField03.Size = New System.Drawing.Size(375, 266)
        Me.TabField03.TabIndex = 6
        Me.TabField03.Text = "Field03"
        Me.TabField03.UseVisualStyleBackColor = True
        '
        'Lst_Field03
        '
        Me.Lst_Field03.CheckOnClick = True
        Me.Lst_Field03.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_Field03.FormattingEnabled = True
        Me.Lst_Field03.Location = New System.Drawing.Point(0, 0)
        Me.Lst_Field03.Margin = New System.Windows.Forms.Padding(4)
        Me.Lst_Field03.Name = "Lst_Field03"
        Me.Lst_Field03.Size = New System.Drawing.Size(375, 266)
        Me.Lst_Field03.TabIndex = 5
        '
        'TabUser
        '
        Me.TabUser.Controls.Add(Me.Lst_User)
        Me.TabUser.Location = New System.Drawing.Point(4, 46)
        Me.TabUser.Margin = New System.Windows.Forms.Padding(4)
        Me.TabUser.Name = "TabUser"
        Me.TabUser.Size = New System.Drawing.Size(375, 266)
        Me.TabUser.TabIndex = 7
        Me.TabUser.Text = "USER"
        Me.TabUser.UseVisualStyleBackColor = True
        '
        'Lst_User
        '
        Me.Lst_User.CheckOnClick = True
        Me.Lst_User.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_User.FormattingEnabled = True
        Me.Lst_User.Location = New System.Drawing.Point(0, 0)
        Me.Lst_User.Margin = New System.Windows.Forms.Padding(4)
        Me.Lst_User.Name = "Lst_User"
        Me.Lst_User.Size = New System.Drawing.Size(375, 266)
        Me.Lst_User.TabIndex = 2
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "A2.png")
        Me.ImgList.Images.SetKeyName(1, "A1.png")
        Me.ImgList.Images.SetKeyName(2, "B1.png")
        Me.ImgList.Images.SetKeyName(3, "B2.png")
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.Transparent
        Me.lblHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblHeading.ForeColor = System.Drawing.Color.White
        Me.lblHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblHeading.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(1295, 42)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "REPORTS"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDate_Type
        '
        Me.lblDate_Type.AutoSize = True
        Me.lblDate_Type.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate_Type.ForeColor = System.Drawing.Color.Navy
        Me.lblDate_Type.Location = New System.Drawing.Point(916, 59)
        Me.lblDate_Type.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDate_Type.Name = "lblDate_Type"
        Me.lblDate_Type.Size = New System.Drawing.Size(103, 18)
        Me.lblDate_Type.TabIndex = 37
        Me.lblDate_Type.Text = "Date Type :"
        '
        'chkSummary_Reports_With_Detail
        '
        Me.chkSummary_Reports_With_Detail.AutoSize = True
        Me.chkSummary_Reports_With_Detail.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSummary_Reports_With_Detail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSummary_Reports_With_Detail.Location = New System.Drawing.Point(484, 607)
        Me.chkSummary_Reports_With_Detail.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSummary_Reports_With_Detail.Name = "chkSummary_Reports_With_Detail"
        Me.chkSummary_Reports_With_Detail.Size = New System.Drawing.Size(258, 21)
        Me.chkSummary_Reports_With_Detail.TabIndex = 35
        Me.chkSummary_Reports_With_Detail.Text = "Summary Reports With Detail"
        Me.chkSummary_Reports_With_Detail.UseVisualStyleBackColor = True
        Me.chkSummary_Reports_With_Detail.Visible = False
        '
        'txtPcs
        '
        Me.txtPcs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtPcs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtPcs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPcs.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPcs.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPcs.iFormat = "######"
        Me.txtPcs.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtPcs.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtPcs.iMax = CType(0, Long)
        Me.txtPcs.iMin = CType(0, Long)
        Me.txtPcs.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Numeric
        Me.txtPcs.Location = New System.Drawing.Point(517, 528)
        Me.txtPcs.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPcs.Name = "txtPcs"
        Me.txtPcs.Size = New System.Drawing.Size(357, 30)
        Me.txtPcs.TabIndex = 34
        '
        'TrvReports
        '
        Me.TrvReports.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrvReports.Location = New System.Drawing.Point(0, 41)
        Me.TrvReports.Margin = New System.Windows.Forms.Padding(4)
        Me.TrvReports.Name = "TrvReports"
        Me.TrvReports.Size = New System.Drawing.Size(328, 568)
        Me.TrvReports.TabIndex = 0
        '
        'lblPcs
        '
        Me.lblPcs.AutoSize = True
        Me.lblPcs.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPcs.ForeColor = System.Drawing.Color.Navy
        Me.lblPcs.Location = New System.Drawing.Point(349, 538)
        Me.lblPcs.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPcs.Name = "lblPcs"
        Me.lblPcs.Size = New System.Drawing.Size(47, 18)
        Me.lblPcs.TabIndex = 33
        Me.lblPcs.Text = "Pcs :"
        '
        'cmbSupplier
        '
        Me.cmbSupplier.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbSupplier.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSupplier.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSupplier.FormattingEnabled = True
        Me.cmbSupplier.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbSupplier.iIsFiler = False
        Me.cmbSupplier.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbSupplier.Location = New System.Drawing.Point(517, 165)
        Me.cmbSupplier.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbSupplier.Name = "cmbSupplier"
        Me.cmbSupplier.Size = New System.Drawing.Size(356, 33)
        Me.cmbSupplier.TabIndex = 12
        '
        'txtField06
        '
        Me.txtField06.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtField06.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtField06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField06.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField06.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtField06.iFormat = "######"
        Me.txtField06.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtField06.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtField06.iMax = CType(0, Long)
        Me.txtField06.iMin = CType(0, Long)
        Me.txtField06.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Numeric
        Me.txtField06.Location = New System.Drawing.Point(517, 495)
        Me.txtField06.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField06.Name = "txtField06"
        Me.txtField06.Size = New System.Drawing.Size(357, 30)
        Me.txtField06.TabIndex = 32
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnExport)
        Me.Panel1.Controls.Add(Me.btnView)
        Me.Panel1.Controls.Add(Me.btnClear_Filter)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.Pr)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 635)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1295, 52)
        Me.Panel1.TabIndex = 48
        '
        'btnExport
        '
        Me.btnExport.BackColor = System.Drawing.Color.Transparent
        Me.btnExport.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnExport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnExport.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Desktop
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.ForeColor = System.Drawing.Color.White
        Me.btnExport.Location = New System.Drawing.Point(15, 7)
        Me.btnExport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(100, 34)
        Me.btnExport.TabIndex = 0
        Me.btnExport.Text = "&Export"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnView
        '
        Me.btnView.BackColor = System.Drawing.Color.Transparent
        Me.btnView.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnView.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnView.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Desktop
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnView.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnView.ForeColor = System.Drawing.Color.White
        Me.btnView.Location = New System.Drawing.Point(936, 9)
        Me.btnView.Margin = New System.Windows.Forms.Padding(4)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(100, 34)
        Me.btnView.TabIndex = 2
        Me.btnView.Text = "&View"
        Me.btnView.UseVisualStyleBackColor = True
        '
        'btnClear_Filter
        '
        Me.btnClear_Filter.BackColor = System.Drawing.Color.Transparent
        Me.btnClear_Filter.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClear_Filter.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnClear_Filter.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Desktop
        Me.btnClear_Filter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear_Filter.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear_Filter.ForeColor = System.Drawing.Color.White
        Me.btnClear_Filter.Location = New System.Drawing.Point(1044, 9)
        Me.btnClear_Filter.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClear_Filter.Name = "btnClear_Filter"
        Me.btnClear_Filter.Size = New System.Drawing.Size(135, 34)
        Me.btnClear_Filter.TabIndex = 3
        Me.btnClear_Filter.Text = "Clear Filter"
        Me.btnClear_Filter.UseVisualStyleBackColor = True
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
        Me.btnClose.Location = New System.Drawing.Point(1187, 7)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 34)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblField06
        '
        Me.lblField06.AutoSize = True
        Me.lblField06.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField06.ForeColor = System.Drawing.Color.Navy
        Me.lblField06.Location = New System.Drawing.Point(349, 503)
        Me.lblField06.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblField06.Name = "lblField06"
        Me.lblField06.Size = New System.Drawing.Size(132, 18)
        Me.lblField06.TabIndex = 31
        Me.lblField06.Text = "Field06 Name :"
        '
        'lblSupplier
        '
        Me.lblSupplier.AutoSize = True
        Me.lblSupplier.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplier.ForeColor = System.Drawing.Color.Navy
        Me.lblSupplier.Location = New System.Drawing.Point(349, 174)
        Me.lblSupplier.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSupplier.Name = "lblSupplier"
        Me.lblSupplier.Size = New System.Drawing.Size(85, 18)
        Me.lblSupplier.TabIndex = 11
        Me.lblSupplier.Text = "&Supplier :"
        '
        'txtField05
        '
        Me.txtField05.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtField05.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtField05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField05.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField05.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtField05.iFormat = "######"
        Me.txtField05.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtField05.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtField05.iMax = CType(0, Long)
        Me.txtField05.iMin = CType(0, Long)
        Me.txtField05.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Numeric
        Me.txtField05.Location = New System.Drawing.Point(517, 462)
        Me.txtField05.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField05.Name = "txtField05"
        Me.txtField05.Size = New System.Drawing.Size(357, 30)
        Me.txtField05.TabIndex = 30
        '
        'lblField05
        '
        Me.lblField05.AutoSize = True
        Me.lblField05.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField05.ForeColor = System.Drawing.Color.Navy
        Me.lblField05.Location = New System.Drawing.Point(349, 469)
        Me.lblField05.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblField05.Name = "lblField05"
        Me.lblField05.Size = New System.Drawing.Size(132, 18)
        Me.lblField05.TabIndex = 29
        Me.lblField05.Text = "Field05 Name :"
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.btnField_Setting)
        Me.Panel2.Controls.Add(Me.lblHeading)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1295, 42)
        Me.Panel2.TabIndex = 1
        '
        'btnField_Setting
        '
        Me.btnField_Setting.BackColor = System.Drawing.Color.Transparent
        Me.btnField_Setting.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnField_Setting.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnField_Setting.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Desktop
        Me.btnField_Setting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnField_Setting.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnField_Setting.ForeColor = System.Drawing.Color.White
        Me.btnField_Setting.Location = New System.Drawing.Point(1141, 4)
        Me.btnField_Setting.Margin = New System.Windows.Forms.Padding(4)
        Me.btnField_Setting.Name = "btnField_Setting"
        Me.btnField_Setting.Size = New System.Drawing.Size(151, 34)
        Me.btnField_Setting.TabIndex = 1
        Me.btnField_Setting.Text = "Field Setting"
        Me.btnField_Setting.UseVisualStyleBackColor = True
        '
        'txtField04
        '
        Me.txtField04.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtField04.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtField04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField04.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField04.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtField04.iFormat = "######"
        Me.txtField04.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtField04.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtField04.iMax = CType(0, Long)
        Me.txtField04.iMin = CType(0, Long)
        Me.txtField04.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Numeric
        Me.txtField04.Location = New System.Drawing.Point(517, 427)
        Me.txtField04.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField04.Name = "txtField04"
        Me.txtField04.Size = New System.Drawing.Size(357, 30)
        Me.txtField04.TabIndex = 28
        '
        'cmbParty_Name
        '
        Me.cmbParty_Name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbParty_Name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbParty_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbParty_Name.FormattingEnabled = True
        Me.cmbParty_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbParty_Name.iIsFiler = False
        Me.cmbParty_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbParty_Name.Location = New System.Drawing.Point(517, 127)
        Me.cmbParty_Name.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbParty_Name.Name = "cmbParty_Name"
        Me.cmbParty_Name.Size = New System.Drawing.Size(356, 33)
        Me.cmbParty_Name.TabIndex = 10
        '
        'lblField04
        '
        Me.lblField04.AutoSize = True
        Me.lblField04.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField04.ForeColor = System.Drawing.Color.Navy
        Me.lblField04.Location = New System.Drawing.Point(349, 433)
        Me.lblField04.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblField04.Name = "lblField04"
        Me.lblField04.Size = New System.Drawing.Size(132, 18)
        Me.lblField04.TabIndex = 27
        Me.lblField04.Text = "Field04 Name :"
        '
        'lblParty
        '
        Me.lblParty.AutoSize = True
        Me.lblParty.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParty.ForeColor = System.Drawing.Color.Navy
        Me.lblParty.Location = New System.Drawing.Point(349, 135)
        Me.lblParty.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblParty.Name = "lblParty"
        Me.lblParty.Size = New System.Drawing.Size(112, 18)
        Me.lblParty.TabIndex = 9
        Me.lblParty.Text = "&Party Name:"
        '
        'cmbDate_type
        '
        Me.cmbDate_type.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbDate_type.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDate_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDate_type.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDate_type.FormattingEnabled = True
        Me.cmbDate_type.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbDate_type.iIsFiler = False
        Me.cmbDate_type.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbDate_type.Items.AddRange(New Object() {"Gross Date", "Tare Date", "Net Date"})
        Me.cmbDate_type.Location = New System.Drawing.Point(1075, 50)
        Me.cmbDate_type.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDate_type.Name = "cmbDate_type"
        Me.cmbDate_type.Size = New System.Drawing.Size(215, 33)
        Me.cmbDate_type.TabIndex = 38
        '
        'lblPayment_Mode
        '
        Me.lblPayment_Mode.AutoSize = True
        Me.lblPayment_Mode.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayment_Mode.ForeColor = System.Drawing.Color.Navy
        Me.lblPayment_Mode.Location = New System.Drawing.Point(916, 138)
        Me.lblPayment_Mode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPayment_Mode.Name = "lblPayment_Mode"
        Me.lblPayment_Mode.Size = New System.Drawing.Size(142, 18)
        Me.lblPayment_Mode.TabIndex = 41
        Me.lblPayment_Mode.Text = "Payment Mode :"
        '
        'lblItem
        '
        Me.lblItem.AutoSize = True
        Me.lblItem.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem.ForeColor = System.Drawing.Color.Navy
        Me.lblItem.Location = New System.Drawing.Point(349, 212)
        Me.lblItem.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(108, 18)
        Me.lblItem.TabIndex = 13
        Me.lblItem.Text = "&Item Name:"
        '
        'cmbPayment_Mode
        '
        Me.cmbPayment_Mode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPayment_Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPayment_Mode.FormattingEnabled = True
        Me.cmbPayment_Mode.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbPayment_Mode.iIsFiler = False
        Me.cmbPayment_Mode.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbPayment_Mode.Items.AddRange(New Object() {"Cash", "Credit/On Ac"})
        Me.cmbPayment_Mode.Location = New System.Drawing.Point(1075, 129)
        Me.cmbPayment_Mode.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbPayment_Mode.Name = "cmbPayment_Mode"
        Me.cmbPayment_Mode.Size = New System.Drawing.Size(215, 33)
        Me.cmbPayment_Mode.TabIndex = 42
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromDate.ForeColor = System.Drawing.Color.Navy
        Me.lblFromDate.Location = New System.Drawing.Point(349, 59)
        Me.lblFromDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(101, 18)
        Me.lblFromDate.TabIndex = 1
        Me.lblFromDate.Text = "&From Date:"
        '
        'cmb_Ticket_Status
        '
        Me.cmb_Ticket_Status.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmb_Ticket_Status.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmb_Ticket_Status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Ticket_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Ticket_Status.FormattingEnabled = True
        Me.cmb_Ticket_Status.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmb_Ticket_Status.iIsFiler = False
        Me.cmb_Ticket_Status.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmb_Ticket_Status.Location = New System.Drawing.Point(1075, 170)
        Me.cmb_Ticket_Status.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Ticket_Status.Name = "cmb_Ticket_Status"
        Me.cmb_Ticket_Status.Size = New System.Drawing.Size(215, 33)
        Me.cmb_Ticket_Status.TabIndex = 44
        '
        'DtpFrom
        '
        Me.DtpFrom.CustomFormat = "dd/MM/yyyy"
        Me.DtpFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpFrom.Location = New System.Drawing.Point(517, 54)
        Me.DtpFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.DtpFrom.Name = "DtpFrom"
        Me.DtpFrom.ShowCheckBox = True
        Me.DtpFrom.Size = New System.Drawing.Size(151, 26)
        Me.DtpFrom.TabIndex = 2
        '
        'lblTicket_Status
        '
        Me.lblTicket_Status.AutoSize = True
        Me.lblTicket_Status.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTicket_Status.ForeColor = System.Drawing.Color.Navy
        Me.lblTicket_Status.Location = New System.Drawing.Point(916, 178)
        Me.lblTicket_Status.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTicket_Status.Name = "lblTicket_Status"
        Me.lblTicket_Status.Size = New System.Drawing.Size(127, 18)
        Me.lblTicket_Status.TabIndex = 43
        Me.lblTicket_Status.Text = "Ticket Status :"
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToDate.ForeColor = System.Drawing.Color.Navy
        Me.lblToDate.Location = New System.Drawing.Point(672, 60)
        Me.lblToDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(71, 17)
        Me.lblToDate.TabIndex = 3
        Me.lblToDate.Text = "To Date :"
        '
        'DtpToDate
        '
        Me.DtpToDate.CustomFormat = "dd/MM/yyyy"
        Me.DtpToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpToDate.Location = New System.Drawing.Point(748, 54)
        Me.DtpToDate.Margin = New System.Windows.Forms.Padding(4)
        Me.DtpToDate.Name = "DtpToDate"
        Me.DtpToDate.Size = New System.Drawing.Size(129, 26)
        Me.DtpToDate.TabIndex = 4
        '
        'chkSlipRegisterIsPortrait
        '
        Me.chkSlipRegisterIsPortrait.AutoSize = True
        Me.chkSlipRegisterIsPortrait.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkSlipRegisterIsPortrait.Location = New System.Drawing.Point(781, 607)
        Me.chkSlipRegisterIsPortrait.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSlipRegisterIsPortrait.Name = "chkSlipRegisterIsPortrait"
        Me.chkSlipRegisterIsPortrait.Size = New System.Drawing.Size(89, 21)
        Me.chkSlipRegisterIsPortrait.TabIndex = 36
        Me.chkSlipRegisterIsPortrait.Text = "Portrait"
        Me.chkSlipRegisterIsPortrait.UseVisualStyleBackColor = True
        Me.chkSlipRegisterIsPortrait.Visible = False
        '
        'lblvihecleName
        '
        Me.lblvihecleName.AutoSize = True
        Me.lblvihecleName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvihecleName.ForeColor = System.Drawing.Color.Navy
        Me.lblvihecleName.Location = New System.Drawing.Point(349, 251)
        Me.lblvihecleName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblvihecleName.Name = "lblvihecleName"
        Me.lblvihecleName.Size = New System.Drawing.Size(124, 18)
        Me.lblvihecleName.TabIndex = 15
        Me.lblvihecleName.Text = "&Vehicle Name:"
        '
        'cmbUserName
        '
        Me.cmbUserName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUserName.FormattingEnabled = True
        Me.cmbUserName.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbUserName.iIsFiler = False
        Me.cmbUserName.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbUserName.Location = New System.Drawing.Point(1075, 209)
        Me.cmbUserName.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbUserName.Name = "cmbUserName"
        Me.cmbUserName.Size = New System.Drawing.Size(215, 33)
        Me.cmbUserName.TabIndex = 46
        '
        'lbl_Field01_Name
        '
        Me.lbl_Field01_Name.AutoSize = True
        Me.lbl_Field01_Name.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field01_Name.ForeColor = System.Drawing.Color.Navy
        Me.lbl_Field01_Name.Location = New System.Drawing.Point(349, 289)
        Me.lbl_Field01_Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Field01_Name.Name = "lbl_Field01_Name"
        Me.lbl_Field01_Name.Size = New System.Drawing.Size(133, 18)
        Me.lbl_Field01_Name.TabIndex = 17
        Me.lbl_Field01_Name.Text = "Field01_Name:"
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.ForeColor = System.Drawing.Color.Navy
        Me.lblUserName.Location = New System.Drawing.Point(917, 217)
        Me.lblUserName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(110, 18)
        Me.lblUserName.TabIndex = 45
        Me.lblUserName.Text = "User Name :"
        '
        'cmbTime_type
        '
        Me.cmbTime_type.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbTime_type.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTime_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTime_type.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTime_type.FormattingEnabled = True
        Me.cmbTime_type.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbTime_type.iIsFiler = False
        Me.cmbTime_type.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbTime_type.Items.AddRange(New Object() {"Gross Date", "Tare Date", "Net Date"})
        Me.cmbTime_type.Location = New System.Drawing.Point(1075, 90)
        Me.cmbTime_type.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTime_type.Name = "cmbTime_type"
        Me.cmbTime_type.Size = New System.Drawing.Size(215, 33)
        Me.cmbTime_type.TabIndex = 40
        '
        'lbl_Field02_Name
        '
        Me.lbl_Field02_Name.AutoSize = True
        Me.lbl_Field02_Name.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field02_Name.ForeColor = System.Drawing.Color.Navy
        Me.lbl_Field02_Name.Location = New System.Drawing.Point(349, 327)
        Me.lbl_Field02_Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Field02_Name.Name = "lbl_Field02_Name"
        Me.lbl_Field02_Name.Size = New System.Drawing.Size(127, 18)
        Me.lbl_Field02_Name.TabIndex = 19
        Me.lbl_Field02_Name.Text = "Field02 Name:"
        '
        'DtpTo_time
        '
        Me.DtpTo_time.CustomFormat = "HH:mm:ss"
        Me.DtpTo_time.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpTo_time.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpTo_time.Location = New System.Drawing.Point(752, 92)
        Me.DtpTo_time.Margin = New System.Windows.Forms.Padding(4)
        Me.DtpTo_time.Name = "DtpTo_time"
        Me.DtpTo_time.ShowUpDown = True
        Me.DtpTo_time.Size = New System.Drawing.Size(121, 26)
        Me.DtpTo_time.TabIndex = 8
        Me.DtpTo_time.Value = New Date(2019, 11, 13, 18, 29, 0, 0)
        '
        'lbl_Field03_Name
        '
        Me.lbl_Field03_Name.AutoSize = True
        Me.lbl_Field03_Name.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field03_Name.ForeColor = System.Drawing.Color.Navy
        Me.lbl_Field03_Name.Location = New System.Drawing.Point(349, 366)
        Me.lbl_Field03_Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Field03_Name.Name = "lbl_Field03_Name"
        Me.lbl_Field03_Name.Size = New System.Drawing.Size(127, 18)
        Me.lbl_Field03_Name.TabIndex = 21
        Me.lbl_Field03_Name.Text = "Field03 Name:"
        '
        'DtpFrom_Time
        '
        Me.DtpFrom_Time.Checked = False
        Me.DtpFrom_Time.CustomFormat = "HH:mm:ss"
        Me.DtpFrom_Time.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpFrom_Time.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpFrom_Time.Location = New System.Drawing.Point(517, 92)
        Me.DtpFrom_Time.Margin = New System.Windows.Forms.Padding(4)
        Me.DtpFrom_Time.Name = "DtpFrom_Time"
        Me.DtpFrom_Time.ShowCheckBox = True
        Me.DtpFrom_Time.ShowUpDown = True
        Me.DtpFrom_Time.Size = New System.Drawing.Size(131, 26)
        Me.DtpFrom_Time.TabIndex = 6
        '
        'lblFronSlipNo
        '
        Me.lblFronSlipNo.AutoSize = True
        Me.lblFronSlipNo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFronSlipNo.ForeColor = System.Drawing.Color.Navy
        Me.lblFronSlipNo.Location = New System.Drawing.Point(349, 402)
        Me.lblFronSlipNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFronSlipNo.Name = "lblFronSlipNo"
        Me.lblFronSlipNo.Size = New System.Drawing.Size(118, 18)
        Me.lblFronSlipNo.TabIndex = 23
        Me.lblFronSlipNo.Text = "F&rom Slip No:"
        '
        'lblTime_type
        '
        Me.lblTime_type.AutoSize = True
        Me.lblTime_type.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime_type.ForeColor = System.Drawing.Color.Navy
        Me.lblTime_type.Location = New System.Drawing.Point(916, 98)
        Me.lblTime_type.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTime_type.Name = "lblTime_type"
        Me.lblTime_type.Size = New System.Drawing.Size(104, 18)
        Me.lblTime_type.TabIndex = 39
        Me.lblTime_type.Text = "Time Type :"
        '
        'lblToSlipNo
        '
        Me.lblToSlipNo.AutoSize = True
        Me.lblToSlipNo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToSlipNo.ForeColor = System.Drawing.Color.Navy
        Me.lblToSlipNo.Location = New System.Drawing.Point(645, 402)
        Me.lblToSlipNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblToSlipNo.Name = "lblToSlipNo"
        Me.lblToSlipNo.Size = New System.Drawing.Size(95, 18)
        Me.lblToSlipNo.TabIndex = 25
        Me.lblToSlipNo.Text = "&To Slip No:"
        '
        'lblTo_Time
        '
        Me.lblTo_Time.AutoSize = True
        Me.lblTo_Time.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo_Time.ForeColor = System.Drawing.Color.Navy
        Me.lblTo_Time.Location = New System.Drawing.Point(663, 97)
        Me.lblTo_Time.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTo_Time.Name = "lblTo_Time"
        Me.lblTo_Time.Size = New System.Drawing.Size(84, 18)
        Me.lblTo_Time.TabIndex = 7
        Me.lblTo_Time.Text = "To Time :"
        '
        'txtFromSlipNo
        '
        Me.txtFromSlipNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFromSlipNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFromSlipNo.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFromSlipNo.iFormat = "######"
        Me.txtFromSlipNo.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtFromSlipNo.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtFromSlipNo.iMax = CType(0, Long)
        Me.txtFromSlipNo.iMin = CType(0, Long)
        Me.txtFromSlipNo.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Numeric_Only
        Me.txtFromSlipNo.Location = New System.Drawing.Point(517, 394)
        Me.txtFromSlipNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFromSlipNo.Name = "txtFromSlipNo"
        Me.txtFromSlipNo.Size = New System.Drawing.Size(119, 30)
        Me.txtFromSlipNo.TabIndex = 24
        '
        'cmbItem_Name
        '
        Me.cmbItem_Name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbItem_Name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbItem_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbItem_Name.FormattingEnabled = True
        Me.cmbItem_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbItem_Name.iIsFiler = False
        Me.cmbItem_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbItem_Name.Location = New System.Drawing.Point(517, 204)
        Me.cmbItem_Name.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbItem_Name.Name = "cmbItem_Name"
        Me.cmbItem_Name.Size = New System.Drawing.Size(356, 33)
        Me.cmbItem_Name.TabIndex = 14
        '
        'cmbVehicleName
        '
        Me.cmbVehicleName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbVehicleName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbVehicleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVehicleName.FormattingEnabled = True
        Me.cmbVehicleName.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbVehicleName.iIsFiler = False
        Me.cmbVehicleName.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbVehicleName.Location = New System.Drawing.Point(517, 242)
        Me.cmbVehicleName.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbVehicleName.Name = "cmbVehicleName"
        Me.cmbVehicleName.Size = New System.Drawing.Size(356, 33)
        Me.cmbVehicleName.TabIndex = 16
        '
        'cmb_Field01_Name
        '
        Me.cmb_Field01_Name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmb_Field01_Name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmb_Field01_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Field01_Name.FormattingEnabled = True
        Me.cmb_Field01_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmb_Field01_Name.iIsFiler = False
        Me.cmb_Field01_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmb_Field01_Name.Location = New System.Drawing.Point(517, 281)
        Me.cmb_Field01_Name.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Field01_Name.Name = "cmb_Field01_Name"
        Me.cmb_Field01_Name.Size = New System.Drawing.Size(356, 33)
        Me.cmb_Field01_Name.TabIndex = 18
        '
        'txtToSlipNo
        '
        Me.txtToSlipNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtToSlipNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtToSlipNo.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtToSlipNo.iFormat = "#######"
        Me.txtToSlipNo.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtToSlipNo.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtToSlipNo.iMax = CType(0, Long)
        Me.txtToSlipNo.iMin = CType(0, Long)
        Me.txtToSlipNo.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Numeric_Only
        Me.txtToSlipNo.Location = New System.Drawing.Point(755, 394)
        Me.txtToSlipNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtToSlipNo.Name = "txtToSlipNo"
        Me.txtToSlipNo.Size = New System.Drawing.Size(119, 30)
        Me.txtToSlipNo.TabIndex = 26
        '
        'lblFrom_Time
        '
        Me.lblFrom_Time.AutoSize = True
        Me.lblFrom_Time.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom_Time.ForeColor = System.Drawing.Color.Navy
        Me.lblFrom_Time.Location = New System.Drawing.Point(349, 97)
        Me.lblFrom_Time.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFrom_Time.Name = "lblFrom_Time"
        Me.lblFrom_Time.Size = New System.Drawing.Size(107, 18)
        Me.lblFrom_Time.TabIndex = 5
        Me.lblFrom_Time.Text = "From Time :"
        '
        'cmb_Field02_Name
        '
        Me.cmb_Field02_Name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmb_Field02_Name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmb_Field02_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Field02_Name.FormattingEnabled = True
        Me.cmb_Field02_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmb_Field02_Name.iIsFiler = False
        Me.cmb_Field02_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmb_Field02_Name.Location = New System.Drawing.Point(517, 319)
        Me.cmb_Field02_Name.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Field02_Name.Name = "cmb_Field02_Name"
        Me.cmb_Field02_Name.Size = New System.Drawing.Size(356, 33)
        Me.cmb_Field02_Name.TabIndex = 20
        '
        'cmb_Field03_Name
        '
        Me.cmb_Field03_Name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmb_Field03_Name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmb_Field03_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Field03_Name.FormattingEnabled = True
        Me.cmb_Field03_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmb_Field03_Name.iIsFiler = False
        Me.cmb_Field03_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmb_Field03_Name.Location = New System.Drawing.Point(517, 357)
        Me.cmb_Field03_Name.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Field03_Name.Name = "cmb_Field03_Name"
        Me.cmb_Field03_Name.Size = New System.Drawing.Size(356, 33)
        Me.cmb_Field03_Name.TabIndex = 22
        '
        'lblWB_Type
        '
        Me.lblWB_Type.AutoSize = True
        Me.lblWB_Type.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWB_Type.ForeColor = System.Drawing.Color.Navy
        Me.lblWB_Type.Location = New System.Drawing.Point(917, 257)
        Me.lblWB_Type.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblWB_Type.Name = "lblWB_Type"
        Me.lblWB_Type.Size = New System.Drawing.Size(91, 18)
        Me.lblWB_Type.TabIndex = 49
        Me.lblWB_Type.Text = "WB Type :"
        '
        'cmbWB_Type
        '
        Me.cmbWB_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWB_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWB_Type.FormattingEnabled = True
        Me.cmbWB_Type.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbWB_Type.iIsFiler = False
        Me.cmbWB_Type.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbWB_Type.Location = New System.Drawing.Point(1076, 249)
        Me.cmbWB_Type.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbWB_Type.Name = "cmbWB_Type"
        Me.cmbWB_Type.Size = New System.Drawing.Size(215, 33)
        Me.cmbWB_Type.TabIndex = 50
        '
        'cmbDiesel_In_Out_Type
        '
        Me.cmbDiesel_In_Out_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiesel_In_Out_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDiesel_In_Out_Type.FormattingEnabled = True
        Me.cmbDiesel_In_Out_Type.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbDiesel_In_Out_Type.iIsFiler = False
        Me.cmbDiesel_In_Out_Type.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbDiesel_In_Out_Type.Location = New System.Drawing.Point(1076, 288)
        Me.cmbDiesel_In_Out_Type.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDiesel_In_Out_Type.Name = "cmbDiesel_In_Out_Type"
        Me.cmbDiesel_In_Out_Type.Size = New System.Drawing.Size(215, 33)
        Me.cmbDiesel_In_Out_Type.TabIndex = 52
        '
        'lblDiesel_In_Out_Type
        '
        Me.lblDiesel_In_Out_Type.AutoSize = True
        Me.lblDiesel_In_Out_Type.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiesel_In_Out_Type.ForeColor = System.Drawing.Color.Navy
        Me.lblDiesel_In_Out_Type.Location = New System.Drawing.Point(917, 297)
        Me.lblDiesel_In_Out_Type.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDiesel_In_Out_Type.Name = "lblDiesel_In_Out_Type"
        Me.lblDiesel_In_Out_Type.Size = New System.Drawing.Size(117, 18)
        Me.lblDiesel_In_Out_Type.TabIndex = 51
        Me.lblDiesel_In_Out_Type.Text = "In Out Type :"
        '
        'cmbInOut_Type
        '
        Me.cmbInOut_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInOut_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInOut_Type.FormattingEnabled = True
        Me.cmbInOut_Type.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbInOut_Type.iIsFiler = False
        Me.cmbInOut_Type.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbInOut_Type.Location = New System.Drawing.Point(517, 562)
        Me.cmbInOut_Type.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbInOut_Type.Name = "cmbInOut_Type"
        Me.cmbInOut_Type.Size = New System.Drawing.Size(215, 33)
        Me.cmbInOut_Type.TabIndex = 54
        '
        'lblInOut_Type
        '
        Me.lblInOut_Type.AutoSize = True
        Me.lblInOut_Type.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInOut_Type.ForeColor = System.Drawing.Color.Navy
        Me.lblInOut_Type.Location = New System.Drawing.Point(349, 571)
        Me.lblInOut_Type.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInOut_Type.Name = "lblInOut_Type"
        Me.lblInOut_Type.Size = New System.Drawing.Size(117, 18)
        Me.lblInOut_Type.TabIndex = 53
        Me.lblInOut_Type.Text = "In Out Type :"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Font = New System.Drawing.Font("Verdana", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(5, 609)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(320, 20)
        Me.LinkLabel1.TabIndex = 55
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Download Crystal Report Module"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'FrmAnalysisReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1295, 687)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.cmbInOut_Type)
        Me.Controls.Add(Me.lblInOut_Type)
        Me.Controls.Add(Me.cmbDiesel_In_Out_Type)
        Me.Controls.Add(Me.lblDiesel_In_Out_Type)
        Me.Controls.Add(Me.cmbWB_Type)
        Me.Controls.Add(Me.lblWB_Type)
        Me.Controls.Add(Me.TabFilter)
        Me.Controls.Add(Me.lblDate_Type)
        Me.Controls.Add(Me.chkSummary_Reports_With_Detail)
        Me.Controls.Add(Me.txtPcs)
        Me.Controls.Add(Me.TrvReports)
        Me.Controls.Add(Me.lblPcs)
        Me.Controls.Add(Me.cmbSupplier)
        Me.Controls.Add(Me.txtField06)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblField06)
        Me.Controls.Add(Me.lblSupplier)
        Me.Controls.Add(Me.txtField05)
        Me.Controls.Add(Me.lblField05)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtField04)
        Me.Controls.Add(Me.cmbParty_Name)
        Me.Controls.Add(Me.lblField04)
        Me.Controls.Add(Me.lblParty)
        Me.Controls.Add(Me.cmbDate_type)
        Me.Controls.Add(Me.lblPayment_Mode)
        Me.Controls.Add(Me.lblItem)
        Me.Controls.Add(Me.cmbPayment_Mode)
        Me.Controls.Add(Me.lblFromDate)
        Me.Controls.Add(Me.cmb_Ticket_Status)
        Me.Controls.Add(Me.DtpFrom)
        Me.Controls.Add(Me.lblTicket_Status)
        Me.Controls.Add(Me.lblToDate)
        Me.Controls.Add(Me.DtpToDate)
        Me.Controls.Add(Me.chkSlipRegisterIsPortrait)
        Me.Controls.Add(Me.lblvihecleName)
        Me.Controls.Add(Me.cmbUserName)
        Me.Controls.Add(Me.lbl_Field01_Name)
        Me.Controls.Add(Me.lblUserName)
        Me.Controls.Add(Me.cmbTime_type)
        Me.Controls.Add(Me.lbl_Field02_Name)
        Me.Controls.Add(Me.DtpTo_time)
        Me.Controls.Add(Me.lbl_Field03_Name)
        Me.Controls.Add(Me.DtpFrom_Time)
        Me.Controls.Add(Me.lblFronSlipNo)
        Me.Controls.Add(Me.lblTime_type)
        Me.Controls.Add(Me.lblToSlipNo)
        Me.Controls.Add(Me.lblTo_Time)
        Me.Controls.Add(Me.txtFromSlipNo)
        Me.Controls.Add(Me.cmbItem_Name)
        Me.Controls.Add(Me.cmbVehicleName)
        Me.Controls.Add(Me.cmb_Field01_Name)
        Me.Controls.Add(Me.txtToSlipNo)
        Me.Controls.Add(Me.lblFrom_Time)
        Me.Controls.Add(Me.cmb_Field02_Name)
        Me.Controls.Add(Me.cmb_Field03_Name)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "FrmAnalysisReports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Analysis Reports"
        Me.TabFilter.ResumeLayout(False)
        Me.TabParty.ResumeLayout(False)
        Me.TabSupp.ResumeLayout(False)
        Me.TabProduct.ResumeLayout(False)
        Me.TabVehicle.ResumeLayout(False)
        Me.TabField01.ResumeLayout(False)
        Me.TabField02.ResumeLayout(False)
        Me.TabField03.ResumeLayout(False)
        Me.TabUser.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
