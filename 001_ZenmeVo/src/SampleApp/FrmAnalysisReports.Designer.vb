Namespace SampleApp
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAnalysisReports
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAnalysisReports))
        Me.TrvReports = New System.Windows.Forms.TreeView()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.chk_Select_Net_Weight_Date = New System.Windows.Forms.CheckBox()
        Me.cmb_Ticket_Status = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblTicket_Status = New System.Windows.Forms.Label()
        Me.Pr = New System.Windows.Forms.ProgressBar()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.chkSlipRegisterIsPortrate = New System.Windows.Forms.CheckBox()
        Me.cmbUserName = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.cmb_Field03_Name = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmb_Field02_Name = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmb_Field01_Name = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmbVehicleName = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmbItem_Name = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmbParty_Name = New UserControlLibrery.ComboBoxX(Me.components)
        Me.txtToSlipNo = New UserControlLibrery.NumericTextBox()
        Me.txtFromSlipNo = New UserControlLibrery.NumericTextBox()
        Me.lblToSlipNo = New System.Windows.Forms.Label()
        Me.lblFronSlipNo = New System.Windows.Forms.Label()
        Me.lbl_Field03_Name = New System.Windows.Forms.Label()
        Me.lbl_Field02_Name = New System.Windows.Forms.Label()
        Me.lbl_Field01_Name = New System.Windows.Forms.Label()
        Me.lblvihecleName = New System.Windows.Forms.Label()
        Me.DtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.lblToDate = New System.Windows.Forms.Label()
        Me.GrpReport = New System.Windows.Forms.GroupBox()
        Me.lblReportName = New System.Windows.Forms.Label()
        Me.DtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.lblFromDate = New System.Windows.Forms.Label()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.lblParty = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_Export = New System.Windows.Forms.Button()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GrpReport.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TrvReports
        '
        Me.TrvReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TrvReports.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrvReports.Location = New System.Drawing.Point(0, 0)
        Me.TrvReports.Name = "TrvReports"
        Me.TrvReports.Size = New System.Drawing.Size(231, 487)
        Me.TrvReports.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 37)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TrvReports)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.chk_Select_Net_Weight_Date)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmb_Ticket_Status)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblTicket_Status)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Pr)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.chkSlipRegisterIsPortrate)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmbUserName)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblUserName)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmb_Field03_Name)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmb_Field02_Name)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmb_Field01_Name)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmbVehicleName)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmbItem_Name)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmbParty_Name)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtToSlipNo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtFromSlipNo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblToSlipNo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblFronSlipNo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbl_Field03_Name)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbl_Field02_Name)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbl_Field01_Name)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblvihecleName)
        Me.SplitContainer1.Panel2.Controls.Add(Me.DtpToDate)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblToDate)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GrpReport)
        Me.SplitContainer1.Panel2.Controls.Add(Me.DtpFrom)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblFromDate)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblItem)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblParty)
        Me.SplitContainer1.Size = New System.Drawing.Size(697, 487)
        Me.SplitContainer1.SplitterDistance = 231
        Me.SplitContainer1.SplitterWidth = 1
        Me.SplitContainer1.TabIndex = 1
        Me.SplitContainer1.TabStop = False
        '
        'chk_Select_Net_Weight_Date
        '
        Me.chk_Select_Net_Weight_Date.AutoSize = True
        Me.chk_Select_Net_Weight_Date.Location = New System.Drawing.Point(315, 345)
        Me.chk_Select_Net_Weight_Date.Name = "chk_Select_Net_Weight_Date"
        Me.chk_Select_Net_Weight_Date.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_Select_Net_Weight_Date.Size = New System.Drawing.Size(139, 17)
        Me.chk_Select_Net_Weight_Date.TabIndex = 25
        Me.chk_Select_Net_Weight_Date.Text = "Select Net Weight Date"
        Me.chk_Select_Net_Weight_Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_Select_Net_Weight_Date.UseVisualStyleBackColor = True
        Me.chk_Select_Net_Weight_Date.Visible = False
        '
        'cmb_Ticket_Status
        '
        Me.cmb_Ticket_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Ticket_Status.FormattingEnabled = True
        Me.cmb_Ticket_Status.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmb_Ticket_Status.iIsFiler = False
        Me.cmb_Ticket_Status.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmb_Ticket_Status.Location = New System.Drawing.Point(160, 311)
        Me.cmb_Ticket_Status.Name = "cmb_Ticket_Status"
        Me.cmb_Ticket_Status.Size = New System.Drawing.Size(297, 24)
        Me.cmb_Ticket_Status.TabIndex = 24
        '
        'lblTicket_Status
        '
        Me.lblTicket_Status.AutoSize = True
        Me.lblTicket_Status.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTicket_Status.ForeColor = System.Drawing.Color.Navy
        Me.lblTicket_Status.Location = New System.Drawing.Point(15, 314)
        Me.lblTicket_Status.Name = "lblTicket_Status"
        Me.lblTicket_Status.Size = New System.Drawing.Size(102, 14)
        Me.lblTicket_Status.TabIndex = 23
        Me.lblTicket_Status.Text = "Ticket Status :"
        '
        'Pr
        '
        Me.Pr.Location = New System.Drawing.Point(4, 415)
        Me.Pr.MarqueeAnimationSpeed = 0
        Me.Pr.Name = "Pr"
        Me.Pr.Size = New System.Drawing.Size(219, 23)
        Me.Pr.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.Pr.TabIndex = 27
        Me.Pr.Visible = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(389, 414)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(73, 24)
        Me.Button1.TabIndex = 28
        Me.Button1.Text = "Clear Filter"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'chkSlipRegisterIsPortrate
        '
        Me.chkSlipRegisterIsPortrate.AutoSize = True
        Me.chkSlipRegisterIsPortrate.Location = New System.Drawing.Point(391, 368)
        Me.chkSlipRegisterIsPortrate.Name = "chkSlipRegisterIsPortrate"
        Me.chkSlipRegisterIsPortrate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkSlipRegisterIsPortrate.Size = New System.Drawing.Size(63, 17)
        Me.chkSlipRegisterIsPortrate.TabIndex = 26
        Me.chkSlipRegisterIsPortrate.Text = "Portrate"
        Me.chkSlipRegisterIsPortrate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSlipRegisterIsPortrate.UseVisualStyleBackColor = True
        Me.chkSlipRegisterIsPortrate.Visible = False
        '
        'cmbUserName
        '
        Me.cmbUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUserName.FormattingEnabled = True
        Me.cmbUserName.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbUserName.iIsFiler = False
        Me.cmbUserName.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbUserName.Location = New System.Drawing.Point(160, 281)
        Me.cmbUserName.Name = "cmbUserName"
        Me.cmbUserName.Size = New System.Drawing.Size(297, 24)
        Me.cmbUserName.TabIndex = 22
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.ForeColor = System.Drawing.Color.Navy
        Me.lblUserName.Location = New System.Drawing.Point(15, 284)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(85, 14)
        Me.lblUserName.TabIndex = 21
        Me.lblUserName.Text = "User Name:"
        '
        'cmb_Field03_Name
        '
        Me.cmb_Field03_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Field03_Name.FormattingEnabled = True
        Me.cmb_Field03_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmb_Field03_Name.iIsFiler = False
        Me.cmb_Field03_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmb_Field03_Name.Location = New System.Drawing.Point(160, 251)
        Me.cmb_Field03_Name.Name = "cmb_Field03_Name"
        Me.cmb_Field03_Name.Size = New System.Drawing.Size(297, 24)
        Me.cmb_Field03_Name.TabIndex = 20
        '
        'cmb_Field02_Name
        '
        Me.cmb_Field02_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Field02_Name.FormattingEnabled = True
        Me.cmb_Field02_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmb_Field02_Name.iIsFiler = False
        Me.cmb_Field02_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmb_Field02_Name.Location = New System.Drawing.Point(160, 221)
        Me.cmb_Field02_Name.Name = "cmb_Field02_Name"
        Me.cmb_Field02_Name.Size = New System.Drawing.Size(297, 24)
        Me.cmb_Field02_Name.TabIndex = 18
        '
        'cmb_Field01_Name
        '
        Me.cmb_Field01_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Field01_Name.FormattingEnabled = True
        Me.cmb_Field01_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmb_Field01_Name.iIsFiler = False
        Me.cmb_Field01_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmb_Field01_Name.Location = New System.Drawing.Point(160, 194)
        Me.cmb_Field01_Name.Name = "cmb_Field01_Name"
        Me.cmb_Field01_Name.Size = New System.Drawing.Size(297, 24)
        Me.cmb_Field01_Name.TabIndex = 16
        '
        'cmbVehicleName
        '
        Me.cmbVehicleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVehicleName.FormattingEnabled = True
        Me.cmbVehicleName.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbVehicleName.iIsFiler = False
        Me.cmbVehicleName.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbVehicleName.Location = New System.Drawing.Point(160, 135)
        Me.cmbVehicleName.Name = "cmbVehicleName"
        Me.cmbVehicleName.Size = New System.Drawing.Size(297, 24)
        Me.cmbVehicleName.TabIndex = 10
        '
        'cmbItem_Name
        '
        Me.cmbItem_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbItem_Name.FormattingEnabled = True
        Me.cmbItem_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbItem_Name.iIsFiler = False
        Me.cmbItem_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbItem_Name.Location = New System.Drawing.Point(160, 107)
        Me.cmbItem_Name.Name = "cmbItem_Name"
        Me.cmbItem_Name.Size = New System.Drawing.Size(297, 24)
        Me.cmbItem_Name.TabIndex = 8
        '
        'cmbParty_Name
        '
        Me.cmbParty_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbParty_Name.FormattingEnabled = True
        Me.cmbParty_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbParty_Name.iIsFiler = False
        Me.cmbParty_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbParty_Name.Location = New System.Drawing.Point(160, 80)
        Me.cmbParty_Name.Name = "cmbParty_Name"
        Me.cmbParty_Name.Size = New System.Drawing.Size(297, 24)
        Me.cmbParty_Name.TabIndex = 6
        '
        'txtToSlipNo
        '
        Me.txtToSlipNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtToSlipNo.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtToSlipNo.iFormat = "#######"
        Me.txtToSlipNo.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtToSlipNo.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtToSlipNo.iMax = 0
        Me.txtToSlipNo.iMin = 0
        Me.txtToSlipNo.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Numeric
        Me.txtToSlipNo.Location = New System.Drawing.Point(366, 168)
        Me.txtToSlipNo.Name = "txtToSlipNo"
        Me.txtToSlipNo.Size = New System.Drawing.Size(92, 22)
        Me.txtToSlipNo.TabIndex = 13
        '
        'txtFromSlipNo
        '
        Me.txtFromSlipNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFromSlipNo.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFromSlipNo.iFormat = "######"
        Me.txtFromSlipNo.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtFromSlipNo.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtFromSlipNo.iMax = 0
        Me.txtFromSlipNo.iMin = 0
        Me.txtFromSlipNo.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Numeric
        Me.txtFromSlipNo.Location = New System.Drawing.Point(160, 165)
        Me.txtFromSlipNo.Name = "txtFromSlipNo"
        Me.txtFromSlipNo.Size = New System.Drawing.Size(95, 22)
        Me.txtFromSlipNo.TabIndex = 12
        '
        'lblToSlipNo
        '
        Me.lblToSlipNo.AutoSize = True
        Me.lblToSlipNo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToSlipNo.ForeColor = System.Drawing.Color.Navy
        Me.lblToSlipNo.Location = New System.Drawing.Point(287, 171)
        Me.lblToSlipNo.Name = "lblToSlipNo"
        Me.lblToSlipNo.Size = New System.Drawing.Size(79, 14)
        Me.lblToSlipNo.TabIndex = 14
        Me.lblToSlipNo.Text = "&To Slip No:"
        '
        'lblFronSlipNo
        '
        Me.lblFronSlipNo.AutoSize = True
        Me.lblFronSlipNo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFronSlipNo.ForeColor = System.Drawing.Color.Navy
        Me.lblFronSlipNo.Location = New System.Drawing.Point(15, 168)
        Me.lblFronSlipNo.Name = "lblFronSlipNo"
        Me.lblFronSlipNo.Size = New System.Drawing.Size(97, 14)
        Me.lblFronSlipNo.TabIndex = 11
        Me.lblFronSlipNo.Text = "F&rom Slip No:"
        '
        'lbl_Field03_Name
        '
        Me.lbl_Field03_Name.AutoSize = True
        Me.lbl_Field03_Name.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field03_Name.ForeColor = System.Drawing.Color.Navy
        Me.lbl_Field03_Name.Location = New System.Drawing.Point(15, 254)
        Me.lbl_Field03_Name.Name = "lbl_Field03_Name"
        Me.lbl_Field03_Name.Size = New System.Drawing.Size(104, 14)
        Me.lbl_Field03_Name.TabIndex = 19
        Me.lbl_Field03_Name.Text = "Field03 Name:"
        '
        'lbl_Field02_Name
        '
        Me.lbl_Field02_Name.AutoSize = True
        Me.lbl_Field02_Name.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field02_Name.ForeColor = System.Drawing.Color.Navy
        Me.lbl_Field02_Name.Location = New System.Drawing.Point(15, 224)
        Me.lbl_Field02_Name.Name = "lbl_Field02_Name"
        Me.lbl_Field02_Name.Size = New System.Drawing.Size(104, 14)
        Me.lbl_Field02_Name.TabIndex = 17
        Me.lbl_Field02_Name.Text = "Field02 Name:"
        '
        'lbl_Field01_Name
        '
        Me.lbl_Field01_Name.AutoSize = True
        Me.lbl_Field01_Name.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field01_Name.ForeColor = System.Drawing.Color.Navy
        Me.lbl_Field01_Name.Location = New System.Drawing.Point(15, 197)
        Me.lbl_Field01_Name.Name = "lbl_Field01_Name"
        Me.lbl_Field01_Name.Size = New System.Drawing.Size(109, 14)
        Me.lbl_Field01_Name.TabIndex = 15
        Me.lbl_Field01_Name.Text = "Field01_Name:"
        '
        'lblvihecleName
        '
        Me.lblvihecleName.AutoSize = True
        Me.lblvihecleName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvihecleName.ForeColor = System.Drawing.Color.Navy
        Me.lblvihecleName.Location = New System.Drawing.Point(15, 138)
        Me.lblvihecleName.Name = "lblvihecleName"
        Me.lblvihecleName.Size = New System.Drawing.Size(102, 14)
        Me.lblvihecleName.TabIndex = 9
        Me.lblvihecleName.Text = "&Vehicle Name:"
        '
        'DtpToDate
        '
        Me.DtpToDate.CustomFormat = "dd/MM/yyyy"
        Me.DtpToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpToDate.Location = New System.Drawing.Point(354, 51)
        Me.DtpToDate.Name = "DtpToDate"
        Me.DtpToDate.Size = New System.Drawing.Size(103, 22)
        Me.DtpToDate.TabIndex = 4
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToDate.ForeColor = System.Drawing.Color.Navy
        Me.lblToDate.Location = New System.Drawing.Point(287, 56)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(63, 14)
        Me.lblToDate.TabIndex = 3
        Me.lblToDate.Text = "&To Date:"
        '
        'GrpReport
        '
        Me.GrpReport.Controls.Add(Me.lblReportName)
        Me.GrpReport.Location = New System.Drawing.Point(4, -2)
        Me.GrpReport.Name = "GrpReport"
        Me.GrpReport.Size = New System.Drawing.Size(458, 42)
        Me.GrpReport.TabIndex = 0
        Me.GrpReport.TabStop = False
        '
        'lblReportName
        '
        Me.lblReportName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblReportName.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportName.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblReportName.Location = New System.Drawing.Point(3, 16)
        Me.lblReportName.Name = "lblReportName"
        Me.lblReportName.Size = New System.Drawing.Size(452, 23)
        Me.lblReportName.TabIndex = 0
        Me.lblReportName.Text = "Report Name"
        Me.lblReportName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DtpFrom
        '
        Me.DtpFrom.CustomFormat = "dd/MM/yyyy"
        Me.DtpFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpFrom.Location = New System.Drawing.Point(160, 51)
        Me.DtpFrom.Name = "DtpFrom"
        Me.DtpFrom.ShowCheckBox = True
        Me.DtpFrom.Size = New System.Drawing.Size(103, 22)
        Me.DtpFrom.TabIndex = 2
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromDate.ForeColor = System.Drawing.Color.Navy
        Me.lblFromDate.Location = New System.Drawing.Point(14, 56)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(81, 14)
        Me.lblFromDate.TabIndex = 1
        Me.lblFromDate.Text = "&From Date:"
        '
        'lblItem
        '
        Me.lblItem.AutoSize = True
        Me.lblItem.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem.ForeColor = System.Drawing.Color.Navy
        Me.lblItem.Location = New System.Drawing.Point(14, 110)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(85, 14)
        Me.lblItem.TabIndex = 7
        Me.lblItem.Text = "&Item Name:"
        '
        'lblParty
        '
        Me.lblParty.AutoSize = True
        Me.lblParty.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParty.ForeColor = System.Drawing.Color.Navy
        Me.lblParty.Location = New System.Drawing.Point(14, 83)
        Me.lblParty.Name = "lblParty"
        Me.lblParty.Size = New System.Drawing.Size(90, 14)
        Me.lblParty.TabIndex = 5
        Me.lblParty.Text = "&Party Name:"
        '
        'BackgroundWorker1
        '
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "Folder 1.png")
        Me.ImgList.Images.SetKeyName(1, "Rep 1.gif")
        Me.ImgList.Images.SetKeyName(2, "Rep 2.png")
        Me.ImgList.Images.SetKeyName(3, "Rep 3.gif")
        Me.ImgList.Images.SetKeyName(4, "Rep 3.png")
        Me.ImgList.Images.SetKeyName(5, "Rep 4.png")
        Me.ImgList.Images.SetKeyName(6, "Rep 5.png")
        Me.ImgList.Images.SetKeyName(7, "Rep 6.png")
        Me.ImgList.Images.SetKeyName(8, "Rep 7.png")
        Me.ImgList.Images.SetKeyName(9, "Rep 8.png")
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(610, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 28)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnShow
        '
        Me.btnShow.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShow.Location = New System.Drawing.Point(530, 8)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(75, 28)
        Me.btnShow.TabIndex = 1
        Me.btnShow.Text = "&Show"
        Me.btnShow.UseVisualStyleBackColor = True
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
        Me.lblHeading.Size = New System.Drawing.Size(697, 37)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Analysis Reports"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btn_Export)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnShow)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 481)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(697, 43)
        Me.Panel1.TabIndex = 2
        '
        'btn_Export
        '
        Me.btn_Export.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Export.Location = New System.Drawing.Point(11, 8)
        Me.btn_Export.Name = "btn_Export"
        Me.btn_Export.Size = New System.Drawing.Size(75, 28)
        Me.btn_Export.TabIndex = 0
        Me.btn_Export.Text = "&Export"
        Me.btn_Export.UseVisualStyleBackColor = True
        '
        'FrmAnalysisReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(697, 524)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.lblHeading)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAnalysisReports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Analysis Reports"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GrpReport.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TrvReports As System.Windows.Forms.TreeView
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents lbl_Field02_Name As System.Windows.Forms.Label
    Friend WithEvents lbl_Field01_Name As System.Windows.Forms.Label
    Friend WithEvents lblvihecleName As System.Windows.Forms.Label
    Friend WithEvents Pr As System.Windows.Forms.ProgressBar
    Friend WithEvents DtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents GrpReport As System.Windows.Forms.GroupBox
    Friend WithEvents lblReportName As System.Windows.Forms.Label
    Friend WithEvents DtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents lblItem As System.Windows.Forms.Label
    Friend WithEvents lblParty As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents lbl_Field03_Name As System.Windows.Forms.Label
    Friend WithEvents lblFronSlipNo As System.Windows.Forms.Label
    Friend WithEvents lblToSlipNo As System.Windows.Forms.Label
    Friend WithEvents txtFromSlipNo As UserControlLibrery.NumericTextBox
    Friend WithEvents txtToSlipNo As UserControlLibrery.NumericTextBox
    Friend WithEvents cmb_Field03_Name As UserControlLibrery.ComboBoxX
    Friend WithEvents cmb_Field02_Name As UserControlLibrery.ComboBoxX
    Friend WithEvents cmb_Field01_Name As UserControlLibrery.ComboBoxX
    Friend WithEvents cmbVehicleName As UserControlLibrery.ComboBoxX
    Friend WithEvents cmbItem_Name As UserControlLibrery.ComboBoxX
    Friend WithEvents cmbParty_Name As UserControlLibrery.ComboBoxX
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmbUserName As UserControlLibrery.ComboBoxX
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents chkSlipRegisterIsPortrate As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmb_Ticket_Status As UserControlLibrery.ComboBoxX
    Friend WithEvents lblTicket_Status As System.Windows.Forms.Label
    Friend WithEvents chk_Select_Net_Weight_Date As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Export As System.Windows.Forms.Button
End Class
End Namespace
