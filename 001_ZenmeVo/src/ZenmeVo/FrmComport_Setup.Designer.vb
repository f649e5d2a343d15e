Namespace ZenmeVo
Partial Class FrmComport_Setup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmComport_Setup))
        Me.lblComPort = New System.Windows.Forms.Label()
        Me.lblBuad_Rate = New System.Windows.Forms.Label()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnQuery_Indicator_Setting = New System.Windows.Forms.Button()
        Me.chkIsQuery_Indicator = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNewReplace_Char = New UserControlLibrery.NumericTextBox()
        Me.txtOldReplace_Char = New UserControlLibrery.NumericTextBox()
        Me.chkIsChar_Replace = New System.Windows.Forms.CheckBox()
        Me.btnFlexy_Setting = New System.Windows.Forms.Button()
        Me.btnLoad_Indcator_Setting = New System.Windows.Forms.Button()
        Me.chkDtr_Enable = New System.Windows.Forms.CheckBox()
        Me.chkIs_Selected = New System.Windows.Forms.CheckBox()
        Me.txtCompany_Type = New UserControlLibrery.NumericTextBox()
        Me.txtPrintSize = New UserControlLibrery.NumericTextBox()
        Me.txtSrNo = New UserControlLibrery.NumericTextBox()
        Me.txtRs232_Ethernet = New UserControlLibrery.NumericTextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.opsEthernet = New System.Windows.Forms.RadioButton()
        Me.opsRS232 = New System.Windows.Forms.RadioButton()
        Me.lblRefresh_Rate = New System.Windows.Forms.Label()
        Me.txtRefresh_Rate = New UserControlLibrery.NumericTextBox()
        Me.cmbStart_Char = New UserControlLibrery.ComboBoxX(Me.components)
        Me.txt_String_Starting_Value = New UserControlLibrery.NumericTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chk_Is_Reverse_String = New System.Windows.Forms.CheckBox()
        Me.txtComCode = New UserControlLibrery.NumericTextBox()
        Me.lblStartStringLen = New System.Windows.Forms.Label()
        Me.txtDecimal_Point_In_String = New UserControlLibrery.NumericTextBox()
        Me.lblStringChar_Len = New System.Windows.Forms.Label()
        Me.chkIsDecimal_Point_In_String = New System.Windows.Forms.CheckBox()
        Me.lblStringCharFormat = New System.Windows.Forms.Label()
        Me.txtStartFrom = New UserControlLibrery.NumericTextBox()
        Me.txtTotal_String_Len = New UserControlLibrery.NumericTextBox()
        Me.txtFormat = New UserControlLibrery.NumericTextBox()
        Me.txtDescription = New UserControlLibrery.NumericTextBox()
        Me.lblTotal_String_Len = New System.Windows.Forms.Label()
        Me.txtChar_Len = New UserControlLibrery.NumericTextBox()
        Me.pnlRs232 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblStopbits = New System.Windows.Forms.Label()
        Me.lblFlow_Control = New System.Windows.Forms.Label()
        Me.cmbStopBits = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmbFlow_Control = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblData_Bit = New System.Windows.Forms.Label()
        Me.lstCompPort = New System.Windows.Forms.ListBox()
        Me.txtPort_Name = New UserControlLibrery.NumericTextBox()
        Me.lblParity = New System.Windows.Forms.Label()
        Me.cmbData_Bit = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblType = New System.Windows.Forms.Label()
        Me.cmbParity = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmbWeighing_Type = New UserControlLibrery.ComboBoxX(Me.components)
        Me.CmbBuad_Rate = New UserControlLibrery.ComboBoxX(Me.components)
        Me.pnlEthernet = New System.Windows.Forms.Panel()
        Me.lblIP_User_Name = New System.Windows.Forms.Label()
        Me.txtIP_User_Name = New UserControlLibrery.NumericTextBox()
        Me.lblIP = New System.Windows.Forms.Label()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.txtPort_IP = New UserControlLibrery.NumericTextBox()
        Me.txtIP = New UserControlLibrery.NumericTextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.chkView_String_data = New System.Windows.Forms.CheckBox()
        Me.txtString_Data = New System.Windows.Forms.RichTextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.lblMainWeigh = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmbLocal_Indicator_Name = New UserControlLibrery.ComboBoxX(Me.components)
        Me.btnSelect_Com = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblSelected_Indicator = New System.Windows.Forms.Label()
        Me.TabExport_Import = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.opsImport = New System.Windows.Forms.RadioButton()
        Me.opsExport = New System.Windows.Forms.RadioButton()
        Me.grpImport_Indicator = New System.Windows.Forms.GroupBox()
        Me.lstImport_Indicator_File_List = New System.Windows.Forms.ListBox()
        Me.btnImpot_Indicator_Setting = New System.Windows.Forms.Button()
        Me.grpExport_Indicator = New System.Windows.Forms.GroupBox()
        Me.btnExport_Indicator_Setting = New System.Windows.Forms.Button()
        Me.cmbExport_Indicator_Name = New UserControlLibrery.ComboBoxX(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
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
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlMain.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlRs232.SuspendLayout()
        Me.pnlEthernet.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabExport_Import.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpImport_Indicator.SuspendLayout()
        Me.grpExport_Indicator.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TL.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblComPort
        '
        Me.lblComPort.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblComPort.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblComPort.Location = New System.Drawing.Point(129, 9)
        Me.lblComPort.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblComPort.Name = "lblComPort"
        Me.lblComPort.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblComPort.Size = New System.Drawing.Size(124, 20)
        Me.lblComPort.TabIndex = 0
        Me.lblComPort.Text = "&Comp Port"
        Me.ToolTip1.SetToolTip(Me.lblComPort, "Comport")
        '
        'lblBuad_Rate
        '
        Me.lblBuad_Rate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblBuad_Rate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblBuad_Rate.Location = New System.Drawing.Point(132, 41)
        Me.lblBuad_Rate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBuad_Rate.Name = "lblBuad_Rate"
        Me.lblBuad_Rate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblBuad_Rate.Size = New System.Drawing.Size(121, 20)
        Me.lblBuad_Rate.TabIndex = 4
        Me.lblBuad_Rate.Text = "&Buad Rate "
        Me.ToolTip1.SetToolTip(Me.lblBuad_Rate, "Buad Rate")
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.TabControl1)
        Me.pnlMain.Controls.Add(Me.Panel3)
        Me.pnlMain.Controls.Add(Me.TL)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(1107, 731)
        Me.pnlMain.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabExport_Import)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 90)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1107, 641)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Silver
        Me.TabPage1.Controls.Add(Me.btnQuery_Indicator_Setting)
        Me.TabPage1.Controls.Add(Me.chkIsQuery_Indicator)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.txtNewReplace_Char)
        Me.TabPage1.Controls.Add(Me.txtOldReplace_Char)
        Me.TabPage1.Controls.Add(Me.chkIsChar_Replace)
        Me.TabPage1.Controls.Add(Me.btnFlexy_Setting)
        Me.TabPage1.Controls.Add(Me.btnLoad_Indcator_Setting)
        Me.TabPage1.Controls.Add(Me.chkDtr_Enable)
        Me.TabPage1.Controls.Add(Me.chkIs_Selected)
        Me.TabPage1.Controls.Add(Me.txtCompany_Type)
        Me.TabPage1.Controls.Add(Me.txtPrintSize)
        Me.TabPage1.Controls.Add(Me.txtSrNo)
        Me.TabPage1.Controls.Add(Me.txtRs232_Ethernet)
        Me.TabPage1.Controls.Add(Me.lblDescription)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.lblRefresh_Rate)
        Me.TabPage1.Controls.Add(Me.txtRefresh_Rate)
        Me.TabPage1.Controls.Add(Me.cmbStart_Char)
        Me.TabPage1.Controls.Add(Me.txt_String_Starting_Value)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.chk_Is_Reverse_String)
        Me.TabPage1.Controls.Add(Me.txtComCode)
        Me.TabPage1.Controls.Add(Me.lblStartStringLen)
        Me.TabPage1.Controls.Add(Me.txtDecimal_Point_In_String)
        Me.TabPage1.Controls.Add(Me.lblStringChar_Len)
        Me.TabPage1.Controls.Add(Me.chkIsDecimal_Point_In_String)
        Me.TabPage1.Controls.Add(Me.lblStringCharFormat)
        Me.TabPage1.Controls.Add(Me.txtStartFrom)
        Me.TabPage1.Controls.Add(Me.txtTotal_String_Len)
        Me.TabPage1.Controls.Add(Me.txtFormat)
        Me.TabPage1.Controls.Add(Me.txtDescription)
        Me.TabPage1.Controls.Add(Me.lblTotal_String_Len)
        Me.TabPage1.Controls.Add(Me.txtChar_Len)
        Me.TabPage1.Controls.Add(Me.pnlRs232)
        Me.TabPage1.Controls.Add(Me.pnlEthernet)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1099, 612)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Setting"
        '
        'btnQuery_Indicator_Setting
        '
        Me.btnQuery_Indicator_Setting.AutoSize = True
        Me.btnQuery_Indicator_Setting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQuery_Indicator_Setting.Location = New System.Drawing.Point(874, 557)
        Me.btnQuery_Indicator_Setting.Margin = New System.Windows.Forms.Padding(4)
        Me.btnQuery_Indicator_Setting.Name = "btnQuery_Indicator_Setting"
        Me.btnQuery_Indicator_Setting.Size = New System.Drawing.Size(192, 40)
        Me.btnQuery_Indicator_Setting.TabIndex = 55
        Me.btnQuery_Indicator_Setting.Text = "Query Indicator Setting"
        Me.btnQuery_Indicator_Setting.UseVisualStyleBackColor = True
        Me.btnQuery_Indicator_Setting.Visible = False
        '
        'chkIsQuery_Indicator
        '
        Me.chkIsQuery_Indicator.AutoSize = True
        Me.chkIsQuery_Indicator.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.chkIsQuery_Indicator.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkIsQuery_Indicator.Location = New System.Drawing.Point(441, 575)
        Me.chkIsQuery_Indicator.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsQuery_Indicator.Name = "chkIsQuery_Indicator"
        Me.chkIsQuery_Indicator.Size = New System.Drawing.Size(181, 22)
        Me.chkIsQuery_Indicator.TabIndex = 54
        Me.chkIsQuery_Indicator.Text = "Is Query Indicator"
        Me.ToolTip1.SetToolTip(Me.chkIsQuery_Indicator, "When Require To Send Command to Indicator Active this Facility" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For Exa:  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "L =" & _
        " Lock Weight At the Time Click First or Second Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "U = Unlock Weigh" & _
        "t After Save Ticket" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "T = Tare = Zero indicator" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.chkIsQuery_Indicator.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(730, 548)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(23, 14)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "To"
        Me.ToolTip1.SetToolTip(Me.Label6, "Parity")
        '
        'txtNewReplace_Char
        '
        Me.txtNewReplace_Char.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewReplace_Char.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewReplace_Char.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewReplace_Char.iFormat = "#####"
        Me.txtNewReplace_Char.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtNewReplace_Char.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtNewReplace_Char.iMax = 0
        Me.txtNewReplace_Char.iMin = 0
        Me.txtNewReplace_Char.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txtNewReplace_Char.Location = New System.Drawing.Point(758, 543)
        Me.txtNewReplace_Char.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNewReplace_Char.MaxLength = 5
        Me.txtNewReplace_Char.Name = "txtNewReplace_Char"
        Me.txtNewReplace_Char.Size = New System.Drawing.Size(91, 26)
        Me.txtNewReplace_Char.TabIndex = 52
        '
        'txtOldReplace_Char
        '
        Me.txtOldReplace_Char.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOldReplace_Char.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOldReplace_Char.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOldReplace_Char.iFormat = "#####"
        Me.txtOldReplace_Char.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtOldReplace_Char.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtOldReplace_Char.iMax = 0
        Me.txtOldReplace_Char.iMin = 0
        Me.txtOldReplace_Char.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txtOldReplace_Char.Location = New System.Drawing.Point(631, 543)
        Me.txtOldReplace_Char.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOldReplace_Char.MaxLength = 5
        Me.txtOldReplace_Char.Name = "txtOldReplace_Char"
        Me.txtOldReplace_Char.Size = New System.Drawing.Size(91, 26)
        Me.txtOldReplace_Char.TabIndex = 51
        '
        'chkIsChar_Replace
        '
        Me.chkIsChar_Replace.AutoSize = True
        Me.chkIsChar_Replace.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.chkIsChar_Replace.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkIsChar_Replace.Location = New System.Drawing.Point(441, 545)
        Me.chkIsChar_Replace.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsChar_Replace.Name = "chkIsChar_Replace"
        Me.chkIsChar_Replace.Size = New System.Drawing.Size(159, 22)
        Me.chkIsChar_Replace.TabIndex = 50
        Me.chkIsChar_Replace.Text = "Is Char Replace"
        Me.ToolTip1.SetToolTip(Me.chkIsChar_Replace, "When require Replace Char in Weight String" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For Exa: Decimal" & _
        "(.) to""0""")
        Me.chkIsChar_Replace.UseVisualStyleBackColor = True
        '
        'btnFlexy_Setting
        '
        Me.btnFlexy_Setting.AutoSize = True
        Me.btnFlexy_Setting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFlexy_Setting.Location = New System.Drawing.Point(873, 509)
        Me.btnFlexy_Setting.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFlexy_Setting.Name = "btnFlexy_Setting"
        Me.btnFlexy_Setting.Size = New System.Drawing.Size(193, 40)
        Me.btnFlexy_Setting.TabIndex = 49
        Me.btnFlexy_Setting.Text = "Flexy Setting"
        Me.btnFlexy_Setting.UseVisualStyleBackColor = True
        Me.btnFlexy_Setting.Visible = False
        '
        'btnLoad_Indcator_Setting
        '
        Me.btnLoad_Indcator_Setting.AutoSize = True
        Me.btnLoad_Indcator_Setting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoad_Indcator_Setting.Location = New System.Drawing.Point(874, 458)
        Me.btnLoad_Indcator_Setting.Margin = New System.Windows.Forms.Padding(4)
        Me.btnLoad_Indcator_Setting.Name = "btnLoad_Indcator_Setting"
        Me.btnLoad_Indcator_Setting.Size = New System.Drawing.Size(192, 43)
        Me.btnLoad_Indcator_Setting.TabIndex = 48
        Me.btnLoad_Indcator_Setting.Text = "Load Indicator Setting"
        Me.btnLoad_Indcator_Setting.UseVisualStyleBackColor = True
        '
        'chkDtr_Enable
        '
        Me.chkDtr_Enable.AutoSize = True
        Me.chkDtr_Enable.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.chkDtr_Enable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkDtr_Enable.Location = New System.Drawing.Point(441, 515)
        Me.chkDtr_Enable.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDtr_Enable.Name = "chkDtr_Enable"
        Me.chkDtr_Enable.Size = New System.Drawing.Size(137, 22)
        Me.chkDtr_Enable.TabIndex = 46
        Me.chkDtr_Enable.Text = "Is Dtr Enable"
        Me.chkDtr_Enable.UseVisualStyleBackColor = True
        '
        'chkIs_Selected
        '
        Me.chkIs_Selected.AutoSize = True
        Me.chkIs_Selected.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.chkIs_Selected.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkIs_Selected.Location = New System.Drawing.Point(158, 519)
        Me.chkIs_Selected.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIs_Selected.Name = "chkIs_Selected"
        Me.chkIs_Selected.Size = New System.Drawing.Size(137, 24)
        Me.chkIs_Selected.TabIndex = 45
        Me.chkIs_Selected.Text = "Is Selected"
        Me.chkIs_Selected.UseVisualStyleBackColor = True
        Me.chkIs_Selected.Visible = False
        '
        'txtCompany_Type
        '
        Me.txtCompany_Type.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany_Type.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany_Type.iFormat = "###########.00"
        Me.txtCompany_Type.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtCompany_Type.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtCompany_Type.iMax = 0
        Me.txtCompany_Type.iMin = 0
        Me.txtCompany_Type.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Decimal
        Me.txtCompany_Type.Location = New System.Drawing.Point(239, 487)
        Me.txtCompany_Type.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompany_Type.Name = "txtCompany_Type"
        Me.txtCompany_Type.Size = New System.Drawing.Size(50, 26)
        Me.txtCompany_Type.TabIndex = 44
        Me.txtCompany_Type.Text = "0"
        Me.txtCompany_Type.Visible = False
        '
        'txtPrintSize
        '
        Me.txtPrintSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrintSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrintSize.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrintSize.iFormat = "###########.00"
        Me.txtPrintSize.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtPrintSize.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtPrintSize.iMax = 0
        Me.txtPrintSize.iMin = 0
        Me.txtPrintSize.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Decimal
        Me.txtPrintSize.Location = New System.Drawing.Point(180, 487)
        Me.txtPrintSize.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrintSize.Name = "txtPrintSize"
        Me.txtPrintSize.Size = New System.Drawing.Size(50, 26)
        Me.txtPrintSize.TabIndex = 42
        Me.txtPrintSize.Text = "0"
        Me.txtPrintSize.Visible = False
        '
        'txtSrNo
        '
        Me.txtSrNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSrNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSrNo.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSrNo.iFormat = "###########.00"
        Me.txtSrNo.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtSrNo.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtSrNo.iMax = 0
        Me.txtSrNo.iMin = 0
        Me.txtSrNo.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Decimal
        Me.txtSrNo.Location = New System.Drawing.Point(122, 485)
        Me.txtSrNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSrNo.Name = "txtSrNo"
        Me.txtSrNo.Size = New System.Drawing.Size(50, 26)
        Me.txtSrNo.TabIndex = 41
        Me.txtSrNo.Text = "0"
        Me.txtSrNo.Visible = False
        '
        'txtRs232_Ethernet
        '
        Me.txtRs232_Ethernet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRs232_Ethernet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRs232_Ethernet.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRs232_Ethernet.iFormat = "###########.00"
        Me.txtRs232_Ethernet.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtRs232_Ethernet.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtRs232_Ethernet.iMax = 0
        Me.txtRs232_Ethernet.iMin = 0
        Me.txtRs232_Ethernet.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txtRs232_Ethernet.Location = New System.Drawing.Point(839, 18)
        Me.txtRs232_Ethernet.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRs232_Ethernet.Name = "txtRs232_Ethernet"
        Me.txtRs232_Ethernet.Size = New System.Drawing.Size(50, 26)
        Me.txtRs232_Ethernet.TabIndex = 40
        Me.txtRs232_Ethernet.Visible = False
        '
        'lblDescription
        '
        Me.lblDescription.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblDescription.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblDescription.Location = New System.Drawing.Point(177, 71)
        Me.lblDescription.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblDescription.Size = New System.Drawing.Size(256, 23)
        Me.lblDescription.TabIndex = 1
        Me.lblDescription.Text = "Weight Indicator Name"
        Me.ToolTip1.SetToolTip(Me.lblDescription, "Weight Indicator")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.opsEthernet)
        Me.GroupBox1.Controls.Add(Me.opsRS232)
        Me.GroupBox1.Location = New System.Drawing.Point(439, 12)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(305, 49)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'opsEthernet
        '
        Me.opsEthernet.AutoSize = True
        Me.opsEthernet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opsEthernet.ForeColor = System.Drawing.Color.Maroon
        Me.opsEthernet.Location = New System.Drawing.Point(163, 15)
        Me.opsEthernet.Margin = New System.Windows.Forms.Padding(4)
        Me.opsEthernet.Name = "opsEthernet"
        Me.opsEthernet.Size = New System.Drawing.Size(101, 24)
        Me.opsEthernet.TabIndex = 1
        Me.opsEthernet.Text = "Ethernet"
        Me.opsEthernet.UseVisualStyleBackColor = True
        '
        'opsRS232
        '
        Me.opsRS232.AutoSize = True
        Me.opsRS232.Checked = True
        Me.opsRS232.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opsRS232.ForeColor = System.Drawing.Color.Maroon
        Me.opsRS232.Location = New System.Drawing.Point(41, 16)
        Me.opsRS232.Margin = New System.Windows.Forms.Padding(4)
        Me.opsRS232.Name = "opsRS232"
        Me.opsRS232.Size = New System.Drawing.Size(85, 24)
        Me.opsRS232.TabIndex = 0
        Me.opsRS232.TabStop = True
        Me.opsRS232.Text = "RS232"
        Me.opsRS232.UseVisualStyleBackColor = True
        '
        'lblRefresh_Rate
        '
        Me.lblRefresh_Rate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblRefresh_Rate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblRefresh_Rate.Location = New System.Drawing.Point(637, 293)
        Me.lblRefresh_Rate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRefresh_Rate.Name = "lblRefresh_Rate"
        Me.lblRefresh_Rate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblRefresh_Rate.Size = New System.Drawing.Size(145, 20)
        Me.lblRefresh_Rate.TabIndex = 6
        Me.lblRefresh_Rate.Text = "Refresh Rate "
        '
        'txtRefresh_Rate
        '
        Me.txtRefresh_Rate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRefresh_Rate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRefresh_Rate.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRefresh_Rate.iFormat = "#####"
        Me.txtRefresh_Rate.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtRefresh_Rate.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtRefresh_Rate.iMax = 0
        Me.txtRefresh_Rate.iMin = 0
        Me.txtRefresh_Rate.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Decimal
        Me.txtRefresh_Rate.Location = New System.Drawing.Point(787, 289)
        Me.txtRefresh_Rate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefresh_Rate.MaxLength = 5
        Me.txtRefresh_Rate.Name = "txtRefresh_Rate"
        Me.txtRefresh_Rate.Size = New System.Drawing.Size(51, 26)
        Me.txtRefresh_Rate.TabIndex = 7
        Me.txtRefresh_Rate.Text = "100"
        Me.ToolTip1.SetToolTip(Me.txtRefresh_Rate, "Define String Lan Char.")
        '
        'cmbStart_Char
        '
        Me.cmbStart_Char.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStart_Char.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStart_Char.FormattingEnabled = True
        Me.cmbStart_Char.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbStart_Char.iIsFiler = False
        Me.cmbStart_Char.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbStart_Char.Items.AddRange(New Object() {"STX", "ETX", "NAK", "EOT", "New_Cr", "New_CrLf", "New_Lf", "NewLine", "NewSpace", "CrLf-To-`"})
        Me.cmbStart_Char.Location = New System.Drawing.Point(631, 422)
        Me.cmbStart_Char.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbStart_Char.MaxLength = 20
        Me.cmbStart_Char.Name = "cmbStart_Char"
        Me.cmbStart_Char.Size = New System.Drawing.Size(145, 28)
        Me.cmbStart_Char.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.cmbStart_Char, "Use this option when Indicator is give one string in one line. ")
        '
        'txt_String_Starting_Value
        '
        Me.txt_String_Starting_Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_String_Starting_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_String_Starting_Value.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_String_Starting_Value.iFormat = "###########.00"
        Me.txt_String_Starting_Value.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txt_String_Starting_Value.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txt_String_Starting_Value.iMax = 0
        Me.txt_String_Starting_Value.iMin = 0
        Me.txt_String_Starting_Value.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txt_String_Starting_Value.Location = New System.Drawing.Point(441, 423)
        Me.txt_String_Starting_Value.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_String_Starting_Value.MaxLength = 15
        Me.txt_String_Starting_Value.Name = "txt_String_Starting_Value"
        Me.txt_String_Starting_Value.Size = New System.Drawing.Size(182, 26)
        Me.txt_String_Starting_Value.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.txt_String_Starting_Value, "Define charactor for string starting. ")
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(210, 427)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(223, 20)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "String Starting Value "
        Me.ToolTip1.SetToolTip(Me.Label2, "Enter String Starting Value")
        '
        'chk_Is_Reverse_String
        '
        Me.chk_Is_Reverse_String.AutoSize = True
        Me.chk_Is_Reverse_String.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.chk_Is_Reverse_String.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chk_Is_Reverse_String.Location = New System.Drawing.Point(441, 485)
        Me.chk_Is_Reverse_String.Margin = New System.Windows.Forms.Padding(4)
        Me.chk_Is_Reverse_String.Name = "chk_Is_Reverse_String"
        Me.chk_Is_Reverse_String.Size = New System.Drawing.Size(174, 22)
        Me.chk_Is_Reverse_String.TabIndex = 19
        Me.chk_Is_Reverse_String.Text = "Is Reverse String"
        Me.ToolTip1.SetToolTip(Me.chk_Is_Reverse_String, "If Indicator will show in reverce string then tickmark this option.")
        Me.chk_Is_Reverse_String.UseVisualStyleBackColor = True
        '
        'txtComCode
        '
        Me.txtComCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComCode.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComCode.iFormat = "###########.00"
        Me.txtComCode.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtComCode.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtComCode.iMax = 0
        Me.txtComCode.iMin = 0
        Me.txtComCode.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txtComCode.Location = New System.Drawing.Point(895, 18)
        Me.txtComCode.Margin = New System.Windows.Forms.Padding(4)
        Me.txtComCode.Name = "txtComCode"
        Me.txtComCode.Size = New System.Drawing.Size(50, 26)
        Me.txtComCode.TabIndex = 19
        Me.txtComCode.Visible = False
        '
        'lblStartStringLen
        '
        Me.lblStartStringLen.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblStartStringLen.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblStartStringLen.Location = New System.Drawing.Point(177, 325)
        Me.lblStartStringLen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStartStringLen.Name = "lblStartStringLen"
        Me.lblStartStringLen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblStartStringLen.Size = New System.Drawing.Size(256, 20)
        Me.lblStartStringLen.TabIndex = 8
        Me.lblStartStringLen.Text = "Weight Data &Start Index "
        Me.ToolTip1.SetToolTip(Me.lblStartStringLen, "Weight Data Start Index")
        '
        'txtDecimal_Point_In_String
        '
        Me.txtDecimal_Point_In_String.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDecimal_Point_In_String.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDecimal_Point_In_String.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDecimal_Point_In_String.iFormat = "#####"
        Me.txtDecimal_Point_In_String.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtDecimal_Point_In_String.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtDecimal_Point_In_String.iMax = 0
        Me.txtDecimal_Point_In_String.iMin = 0
        Me.txtDecimal_Point_In_String.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Decimal
        Me.txtDecimal_Point_In_String.Location = New System.Drawing.Point(712, 456)
        Me.txtDecimal_Point_In_String.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDecimal_Point_In_String.MaxLength = 2
        Me.txtDecimal_Point_In_String.Name = "txtDecimal_Point_In_String"
        Me.txtDecimal_Point_In_String.Size = New System.Drawing.Size(35, 26)
        Me.txtDecimal_Point_In_String.TabIndex = 18
        Me.txtDecimal_Point_In_String.Text = "0"
        '
        'lblStringChar_Len
        '
        Me.lblStringChar_Len.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblStringChar_Len.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblStringChar_Len.Location = New System.Drawing.Point(235, 359)
        Me.lblStringChar_Len.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStringChar_Len.Name = "lblStringChar_Len"
        Me.lblStringChar_Len.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblStringChar_Len.Size = New System.Drawing.Size(197, 20)
        Me.lblStringChar_Len.TabIndex = 10
        Me.lblStringChar_Len.Text = "No Of Weight Digit "
        Me.ToolTip1.SetToolTip(Me.lblStringChar_Len, "Enter No Of Weight Digit")
        '
        'chkIsDecimal_Point_In_String
        '
        Me.chkIsDecimal_Point_In_String.AutoSize = True
        Me.chkIsDecimal_Point_In_String.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.chkIsDecimal_Point_In_String.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkIsDecimal_Point_In_String.Location = New System.Drawing.Point(441, 458)
        Me.chkIsDecimal_Point_In_String.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsDecimal_Point_In_String.Name = "chkIsDecimal_Point_In_String"
        Me.chkIsDecimal_Point_In_String.Size = New System.Drawing.Size(240, 22)
        Me.chkIsDecimal_Point_In_String.TabIndex = 17
        Me.chkIsDecimal_Point_In_String.Text = "Is Decimal Point In String"
        Me.ToolTip1.SetToolTip(Me.chkIsDecimal_Point_In_String, "When require Decimal Point in Weight then Tickmark this option.")
        Me.chkIsDecimal_Point_In_String.UseVisualStyleBackColor = True
        '
        'lblStringCharFormat
        '
        Me.lblStringCharFormat.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblStringCharFormat.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblStringCharFormat.Location = New System.Drawing.Point(217, 393)
        Me.lblStringCharFormat.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStringCharFormat.Name = "lblStringCharFormat"
        Me.lblStringCharFormat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblStringCharFormat.Size = New System.Drawing.Size(216, 20)
        Me.lblStringCharFormat.TabIndex = 12
        Me.lblStringCharFormat.Text = "Weight Digit &Format "
        Me.ToolTip1.SetToolTip(Me.lblStringCharFormat, "Enter Weight Digit Format")
        '
        'txtStartFrom
        '
        Me.txtStartFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStartFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStartFrom.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStartFrom.iFormat = "#####"
        Me.txtStartFrom.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtStartFrom.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtStartFrom.iMax = 0
        Me.txtStartFrom.iMin = 0
        Me.txtStartFrom.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Decimal
        Me.txtStartFrom.Location = New System.Drawing.Point(441, 322)
        Me.txtStartFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStartFrom.MaxLength = 3
        Me.txtStartFrom.Name = "txtStartFrom"
        Me.txtStartFrom.Size = New System.Drawing.Size(183, 26)
        Me.txtStartFrom.TabIndex = 9
        '
        'txtTotal_String_Len
        '
        Me.txtTotal_String_Len.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal_String_Len.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_String_Len.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal_String_Len.iFormat = "####"
        Me.txtTotal_String_Len.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtTotal_String_Len.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtTotal_String_Len.iMax = 0
        Me.txtTotal_String_Len.iMin = 0
        Me.txtTotal_String_Len.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Decimal
        Me.txtTotal_String_Len.Location = New System.Drawing.Point(441, 289)
        Me.txtTotal_String_Len.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal_String_Len.MaxLength = 3
        Me.txtTotal_String_Len.Name = "txtTotal_String_Len"
        Me.txtTotal_String_Len.Size = New System.Drawing.Size(182, 26)
        Me.txtTotal_String_Len.TabIndex = 5
        '
        'txtFormat
        '
        Me.txtFormat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormat.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFormat.iFormat = "###########.00"
        Me.txtFormat.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtFormat.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtFormat.iMax = 0
        Me.txtFormat.iMin = 0
        Me.txtFormat.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txtFormat.Location = New System.Drawing.Point(441, 389)
        Me.txtFormat.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFormat.MaxLength = 15
        Me.txtFormat.Name = "txtFormat"
        Me.txtFormat.Size = New System.Drawing.Size(182, 26)
        Me.txtFormat.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.txtFormat, "Format is weight digit display format,")
        '
        'txtDescription
        '
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.iFormat = "###########.00"
        Me.txtDescription.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtDescription.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtDescription.iMax = 0
        Me.txtDescription.iMin = 0
        Me.txtDescription.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txtDescription.Location = New System.Drawing.Point(441, 69)
        Me.txtDescription.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDescription.MaxLength = 30
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(305, 26)
        Me.txtDescription.TabIndex = 2
        '
        'lblTotal_String_Len
        '
        Me.lblTotal_String_Len.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTotal_String_Len.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblTotal_String_Len.Location = New System.Drawing.Point(193, 292)
        Me.lblTotal_String_Len.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTotal_String_Len.Name = "lblTotal_String_Len"
        Me.lblTotal_String_Len.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTotal_String_Len.Size = New System.Drawing.Size(240, 20)
        Me.lblTotal_String_Len.TabIndex = 4
        Me.lblTotal_String_Len.Text = "Length Of Weight String "
        Me.ToolTip1.SetToolTip(Me.lblTotal_String_Len, "Length Of Weight String")
        '
        'txtChar_Len
        '
        Me.txtChar_Len.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChar_Len.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChar_Len.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChar_Len.iFormat = "#####"
        Me.txtChar_Len.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtChar_Len.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtChar_Len.iMax = 0
        Me.txtChar_Len.iMin = 0
        Me.txtChar_Len.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Decimal
        Me.txtChar_Len.Location = New System.Drawing.Point(441, 356)
        Me.txtChar_Len.Margin = New System.Windows.Forms.Padding(4)
        Me.txtChar_Len.MaxLength = 3
        Me.txtChar_Len.Name = "txtChar_Len"
        Me.txtChar_Len.Size = New System.Drawing.Size(182, 26)
        Me.txtChar_Len.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtChar_Len, "Define String Lan Char.")
        '
        'pnlRs232
        '
        Me.pnlRs232.Controls.Add(Me.Label3)
        Me.pnlRs232.Controls.Add(Me.lblComPort)
        Me.pnlRs232.Controls.Add(Me.lblStopbits)
        Me.pnlRs232.Controls.Add(Me.lblFlow_Control)
        Me.pnlRs232.Controls.Add(Me.cmbStopBits)
        Me.pnlRs232.Controls.Add(Me.lblBuad_Rate)
        Me.pnlRs232.Controls.Add(Me.cmbFlow_Control)
        Me.pnlRs232.Controls.Add(Me.lblData_Bit)
        Me.pnlRs232.Controls.Add(Me.lstCompPort)
        Me.pnlRs232.Controls.Add(Me.txtPort_Name)
        Me.pnlRs232.Controls.Add(Me.lblParity)
        Me.pnlRs232.Controls.Add(Me.cmbData_Bit)
        Me.pnlRs232.Controls.Add(Me.lblType)
        Me.pnlRs232.Controls.Add(Me.cmbParity)
        Me.pnlRs232.Controls.Add(Me.cmbWeighing_Type)
        Me.pnlRs232.Controls.Add(Me.CmbBuad_Rate)
        Me.pnlRs232.Location = New System.Drawing.Point(179, 102)
        Me.pnlRs232.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlRs232.Name = "pnlRs232"
        Me.pnlRs232.Size = New System.Drawing.Size(719, 180)
        Me.pnlRs232.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(568, 4)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 86)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Available COM No Display in Box, Please Click on Releted COM No."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblStopbits
        '
        Me.lblStopbits.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblStopbits.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblStopbits.Location = New System.Drawing.Point(472, 150)
        Me.lblStopbits.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStopbits.Name = "lblStopbits"
        Me.lblStopbits.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblStopbits.Size = New System.Drawing.Size(103, 20)
        Me.lblStopbits.TabIndex = 13
        Me.lblStopbits.Text = "Stopbits "
        Me.ToolTip1.SetToolTip(Me.lblStopbits, "StopBit")
        '
        'lblFlow_Control
        '
        Me.lblFlow_Control.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblFlow_Control.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblFlow_Control.Location = New System.Drawing.Point(109, 113)
        Me.lblFlow_Control.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFlow_Control.Name = "lblFlow_Control"
        Me.lblFlow_Control.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblFlow_Control.Size = New System.Drawing.Size(144, 20)
        Me.lblFlow_Control.TabIndex = 7
        Me.lblFlow_Control.Text = "&Flow Control "
        Me.ToolTip1.SetToolTip(Me.lblFlow_Control, "Flow Control")
        '
        'cmbStopBits
        '
        Me.cmbStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStopBits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStopBits.FormattingEnabled = True
        Me.cmbStopBits.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbStopBits.iIsFiler = False
        Me.cmbStopBits.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbStopBits.Items.AddRange(New Object() {"8", "7", "4", "2", "1"})
        Me.cmbStopBits.Location = New System.Drawing.Point(579, 145)
        Me.cmbStopBits.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbStopBits.Name = "cmbStopBits"
        Me.cmbStopBits.Size = New System.Drawing.Size(104, 28)
        Me.cmbStopBits.TabIndex = 14
        '
        'cmbFlow_Control
        '
        Me.cmbFlow_Control.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFlow_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFlow_Control.FormattingEnabled = True
        Me.cmbFlow_Control.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbFlow_Control.iIsFiler = False
        Me.cmbFlow_Control.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbFlow_Control.Items.AddRange(New Object() {"8", "7", "4", "2", "1"})
        Me.cmbFlow_Control.Location = New System.Drawing.Point(261, 108)
        Me.cmbFlow_Control.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFlow_Control.Name = "cmbFlow_Control"
        Me.cmbFlow_Control.Size = New System.Drawing.Size(183, 28)
        Me.cmbFlow_Control.TabIndex = 8
        '
        'lblData_Bit
        '
        Me.lblData_Bit.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblData_Bit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblData_Bit.Location = New System.Drawing.Point(143, 78)
        Me.lblData_Bit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblData_Bit.Name = "lblData_Bit"
        Me.lblData_Bit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblData_Bit.Size = New System.Drawing.Size(111, 20)
        Me.lblData_Bit.TabIndex = 5
        Me.lblData_Bit.Text = "&Data Bits "
        Me.ToolTip1.SetToolTip(Me.lblData_Bit, "Data Bits")
        '
        'lstCompPort
        '
        Me.lstCompPort.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lstCompPort.FormattingEnabled = True
        Me.lstCompPort.ItemHeight = 16
        Me.lstCompPort.Location = New System.Drawing.Point(453, 5)
        Me.lstCompPort.Margin = New System.Windows.Forms.Padding(4)
        Me.lstCompPort.Name = "lstCompPort"
        Me.lstCompPort.Size = New System.Drawing.Size(112, 84)
        Me.lstCompPort.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.lstCompPort, "Available Comport Display here. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Just click and select it.")
        '
        'txtPort_Name
        '
        Me.txtPort_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPort_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPort_Name.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPort_Name.iFormat = "###########.00"
        Me.txtPort_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtPort_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtPort_Name.iMax = 0
        Me.txtPort_Name.iMin = 0
        Me.txtPort_Name.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txtPort_Name.Location = New System.Drawing.Point(261, 5)
        Me.txtPort_Name.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPort_Name.MaxLength = 6
        Me.txtPort_Name.Name = "txtPort_Name"
        Me.txtPort_Name.Size = New System.Drawing.Size(183, 26)
        Me.txtPort_Name.TabIndex = 1
        '
        'lblParity
        '
        Me.lblParity.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblParity.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblParity.Location = New System.Drawing.Point(492, 113)
        Me.lblParity.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblParity.Name = "lblParity"
        Me.lblParity.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblParity.Size = New System.Drawing.Size(80, 20)
        Me.lblParity.TabIndex = 11
        Me.lblParity.Text = "&Parity "
        Me.ToolTip1.SetToolTip(Me.lblParity, "Parity")
        '
        'cmbData_Bit
        '
        Me.cmbData_Bit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbData_Bit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbData_Bit.FormattingEnabled = True
        Me.cmbData_Bit.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbData_Bit.iIsFiler = False
        Me.cmbData_Bit.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbData_Bit.Items.AddRange(New Object() {"8", "7", "4", "2", "1"})
        Me.cmbData_Bit.Location = New System.Drawing.Point(261, 73)
        Me.cmbData_Bit.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbData_Bit.Name = "cmbData_Bit"
        Me.cmbData_Bit.Size = New System.Drawing.Size(183, 28)
        Me.cmbData_Bit.TabIndex = 6
        '
        'lblType
        '
        Me.lblType.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblType.Location = New System.Drawing.Point(89, 150)
        Me.lblType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblType.Name = "lblType"
        Me.lblType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblType.Size = New System.Drawing.Size(164, 20)
        Me.lblType.TabIndex = 9
        Me.lblType.Text = "&Weighing Type "
        Me.ToolTip1.SetToolTip(Me.lblType, "Weighing Type")
        '
        'cmbParity
        '
        Me.cmbParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbParity.FormattingEnabled = True
        Me.cmbParity.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbParity.iIsFiler = False
        Me.cmbParity.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbParity.Items.AddRange(New Object() {"8", "7", "4", "2", "1"})
        Me.cmbParity.Location = New System.Drawing.Point(579, 108)
        Me.cmbParity.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbParity.Name = "cmbParity"
        Me.cmbParity.Size = New System.Drawing.Size(104, 28)
        Me.cmbParity.TabIndex = 12
        '
        'cmbWeighing_Type
        '
        Me.cmbWeighing_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWeighing_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWeighing_Type.FormattingEnabled = True
        Me.cmbWeighing_Type.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbWeighing_Type.iIsFiler = False
        Me.cmbWeighing_Type.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbWeighing_Type.Items.AddRange(New Object() {"WeighBridge"})
        Me.cmbWeighing_Type.Location = New System.Drawing.Point(260, 145)
        Me.cmbWeighing_Type.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbWeighing_Type.MaxLength = 20
        Me.cmbWeighing_Type.Name = "cmbWeighing_Type"
        Me.cmbWeighing_Type.Size = New System.Drawing.Size(183, 28)
        Me.cmbWeighing_Type.TabIndex = 10
        '
        'CmbBuad_Rate
        '
        Me.CmbBuad_Rate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBuad_Rate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbBuad_Rate.FormattingEnabled = True
        Me.CmbBuad_Rate.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.CmbBuad_Rate.iIsFiler = False
        Me.CmbBuad_Rate.iLostFoucsColor = System.Drawing.Color.Empty
        Me.CmbBuad_Rate.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600"})
        Me.CmbBuad_Rate.Location = New System.Drawing.Point(261, 37)
        Me.CmbBuad_Rate.Margin = New System.Windows.Forms.Padding(4)
        Me.CmbBuad_Rate.Name = "CmbBuad_Rate"
        Me.CmbBuad_Rate.Size = New System.Drawing.Size(183, 28)
        Me.CmbBuad_Rate.TabIndex = 4
        '
        'pnlEthernet
        '
        Me.pnlEthernet.Controls.Add(Me.lblIP_User_Name)
        Me.pnlEthernet.Controls.Add(Me.txtIP_User_Name)
        Me.pnlEthernet.Controls.Add(Me.lblIP)
        Me.pnlEthernet.Controls.Add(Me.lblPort)
        Me.pnlEthernet.Controls.Add(Me.txtPort_IP)
        Me.pnlEthernet.Controls.Add(Me.txtIP)
        Me.pnlEthernet.Location = New System.Drawing.Point(161, 102)
        Me.pnlEthernet.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlEthernet.Name = "pnlEthernet"
        Me.pnlEthernet.Size = New System.Drawing.Size(737, 180)
        Me.pnlEthernet.TabIndex = 20
        '
        'lblIP_User_Name
        '
        Me.lblIP_User_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblIP_User_Name.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblIP_User_Name.Location = New System.Drawing.Point(119, 76)
        Me.lblIP_User_Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIP_User_Name.Name = "lblIP_User_Name"
        Me.lblIP_User_Name.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblIP_User_Name.Size = New System.Drawing.Size(147, 20)
        Me.lblIP_User_Name.TabIndex = 8
        Me.lblIP_User_Name.Text = "IP User Name "
        Me.ToolTip1.SetToolTip(Me.lblIP_User_Name, "IP User Name")
        Me.lblIP_User_Name.Visible = False
        '
        'txtIP_User_Name
        '
        Me.txtIP_User_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIP_User_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIP_User_Name.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIP_User_Name.iFormat = "###########.00"
        Me.txtIP_User_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtIP_User_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtIP_User_Name.iMax = 0
        Me.txtIP_User_Name.iMin = 0
        Me.txtIP_User_Name.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txtIP_User_Name.Location = New System.Drawing.Point(279, 74)
        Me.txtIP_User_Name.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIP_User_Name.MaxLength = 6
        Me.txtIP_User_Name.Name = "txtIP_User_Name"
        Me.txtIP_User_Name.Size = New System.Drawing.Size(183, 26)
        Me.txtIP_User_Name.TabIndex = 9
        Me.txtIP_User_Name.Visible = False
        '
        'lblIP
        '
        Me.lblIP.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblIP.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblIP.Location = New System.Drawing.Point(17, 9)
        Me.lblIP.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblIP.Size = New System.Drawing.Size(255, 20)
        Me.lblIP.TabIndex = 0
        Me.lblIP.Text = " IP Address of Indicator "
        Me.ToolTip1.SetToolTip(Me.lblIP, "IP Address Of Indicator")
        '
        'lblPort
        '
        Me.lblPort.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblPort.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblPort.Location = New System.Drawing.Point(177, 42)
        Me.lblPort.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPort.Size = New System.Drawing.Size(93, 20)
        Me.lblPort.TabIndex = 1
        Me.lblPort.Text = "Port No "
        Me.ToolTip1.SetToolTip(Me.lblPort, "Port No")
        '
        'txtPort_IP
        '
        Me.txtPort_IP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPort_IP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPort_IP.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPort_IP.iFormat = "###########.00"
        Me.txtPort_IP.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtPort_IP.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtPort_IP.iMax = 0
        Me.txtPort_IP.iMin = 0
        Me.txtPort_IP.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txtPort_IP.Location = New System.Drawing.Point(280, 39)
        Me.txtPort_IP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPort_IP.MaxLength = 6
        Me.txtPort_IP.Name = "txtPort_IP"
        Me.txtPort_IP.Size = New System.Drawing.Size(183, 26)
        Me.txtPort_IP.TabIndex = 7
        '
        'txtIP
        '
        Me.txtIP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIP.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIP.iFormat = "###########.00"
        Me.txtIP.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtIP.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtIP.iMax = 0
        Me.txtIP.iMin = 0
        Me.txtIP.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txtIP.Location = New System.Drawing.Point(280, 6)
        Me.txtIP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIP.MaxLength = 15
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New System.Drawing.Size(305, 26)
        Me.txtIP.TabIndex = 5
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Silver
        Me.TabPage2.Controls.Add(Me.chkView_String_data)
        Me.TabPage2.Controls.Add(Me.txtString_Data)
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Controls.Add(Me.lblSelected_Indicator)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1099, 612)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Test Comport"
        '
        'chkView_String_data
        '
        Me.chkView_String_data.AutoSize = True
        Me.chkView_String_data.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkView_String_data.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkView_String_data.Location = New System.Drawing.Point(461, 261)
        Me.chkView_String_data.Margin = New System.Windows.Forms.Padding(4)
        Me.chkView_String_data.Name = "chkView_String_data"
        Me.chkView_String_data.Size = New System.Drawing.Size(153, 22)
        Me.chkView_String_data.TabIndex = 7
        Me.chkView_String_data.Text = "View String Data"
        Me.chkView_String_data.UseVisualStyleBackColor = True
        '
        'txtString_Data
        '
        Me.txtString_Data.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtString_Data.Location = New System.Drawing.Point(4, 290)
        Me.txtString_Data.Margin = New System.Windows.Forms.Padding(4)
        Me.txtString_Data.Name = "txtString_Data"
        Me.txtString_Data.Size = New System.Drawing.Size(1089, 318)
        Me.txtString_Data.TabIndex = 6
        Me.txtString_Data.Text = ""
        Me.txtString_Data.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btnConnect)
        Me.Panel2.Controls.Add(Me.lblMainWeigh)
        Me.Panel2.Location = New System.Drawing.Point(296, 145)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(483, 109)
        Me.Panel2.TabIndex = 2
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(143, 57)
        Me.btnConnect.Margin = New System.Windows.Forms.Padding(4)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(211, 34)
        Me.btnConnect.TabIndex = 1
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'lblMainWeigh
        '
        Me.lblMainWeigh.BackColor = System.Drawing.Color.Black
        Me.lblMainWeigh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMainWeigh.Font = New System.Drawing.Font("DS-Digital", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMainWeigh.ForeColor = System.Drawing.Color.Red
        Me.lblMainWeigh.Location = New System.Drawing.Point(141, 11)
        Me.lblMainWeigh.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMainWeigh.Name = "lblMainWeigh"
        Me.lblMainWeigh.Size = New System.Drawing.Size(211, 41)
        Me.lblMainWeigh.TabIndex = 0
        Me.lblMainWeigh.Text = "0.0"
        Me.lblMainWeigh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cmbLocal_Indicator_Name)
        Me.Panel1.Controls.Add(Me.btnSelect_Com)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(296, 16)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(483, 86)
        Me.Panel1.TabIndex = 0
        '
        'cmbLocal_Indicator_Name
        '
        Me.cmbLocal_Indicator_Name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocal_Indicator_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLocal_Indicator_Name.FormattingEnabled = True
        Me.cmbLocal_Indicator_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbLocal_Indicator_Name.iIsFiler = False
        Me.cmbLocal_Indicator_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbLocal_Indicator_Name.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600"})
        Me.cmbLocal_Indicator_Name.Location = New System.Drawing.Point(21, 38)
        Me.cmbLocal_Indicator_Name.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbLocal_Indicator_Name.Name = "cmbLocal_Indicator_Name"
        Me.cmbLocal_Indicator_Name.Size = New System.Drawing.Size(305, 28)
        Me.cmbLocal_Indicator_Name.TabIndex = 1
        '
        'btnSelect_Com
        '
        Me.btnSelect_Com.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelect_Com.Location = New System.Drawing.Point(336, 34)
        Me.btnSelect_Com.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSelect_Com.Name = "btnSelect_Com"
        Me.btnSelect_Com.Size = New System.Drawing.Size(124, 34)
        Me.btnSelect_Com.TabIndex = 2
        Me.btnSelect_Com.Text = "Select"
        Me.ToolTip1.SetToolTip(Me.btnSelect_Com, "Save Weight Indicator in Local PC when u click on this.")
        Me.btnSelect_Com.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(43, 12)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(267, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select Weight Indicator"
        '
        'lblSelected_Indicator
        '
        Me.lblSelected_Indicator.AutoSize = True
        Me.lblSelected_Indicator.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelected_Indicator.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSelected_Indicator.Location = New System.Drawing.Point(308, 112)
        Me.lblSelected_Indicator.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSelected_Indicator.Name = "lblSelected_Indicator"
        Me.lblSelected_Indicator.Size = New System.Drawing.Size(218, 25)
        Me.lblSelected_Indicator.TabIndex = 1
        Me.lblSelected_Indicator.Text = "Weight Indicator :"
        '
        'TabExport_Import
        '
        Me.TabExport_Import.BackColor = System.Drawing.Color.Silver
        Me.TabExport_Import.Controls.Add(Me.GroupBox2)
        Me.TabExport_Import.Controls.Add(Me.grpImport_Indicator)
        Me.TabExport_Import.Controls.Add(Me.grpExport_Indicator)
        Me.TabExport_Import.Location = New System.Drawing.Point(4, 25)
        Me.TabExport_Import.Margin = New System.Windows.Forms.Padding(4)
        Me.TabExport_Import.Name = "TabExport_Import"
        Me.TabExport_Import.Size = New System.Drawing.Size(1099, 612)
        Me.TabExport_Import.TabIndex = 2
        Me.TabExport_Import.Text = "Export/Import"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.opsImport)
        Me.GroupBox2.Controls.Add(Me.opsExport)
        Me.GroupBox2.Location = New System.Drawing.Point(388, 31)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(305, 49)
        Me.GroupBox2.TabIndex = 38
        Me.GroupBox2.TabStop = False
        '
        'opsImport
        '
        Me.opsImport.AutoSize = True
        Me.opsImport.Checked = True
        Me.opsImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opsImport.ForeColor = System.Drawing.Color.Maroon
        Me.opsImport.Location = New System.Drawing.Point(53, 16)
        Me.opsImport.Margin = New System.Windows.Forms.Padding(4)
        Me.opsImport.Name = "opsImport"
        Me.opsImport.Size = New System.Drawing.Size(83, 24)
        Me.opsImport.TabIndex = 1
        Me.opsImport.TabStop = True
        Me.opsImport.Text = "Import"
        Me.ToolTip1.SetToolTip(Me.opsImport, "Indicator Setting XML File List,")
        Me.opsImport.UseVisualStyleBackColor = True
        '
        'opsExport
        '
        Me.opsExport.AutoSize = True
        Me.opsExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opsExport.ForeColor = System.Drawing.Color.Maroon
        Me.opsExport.Location = New System.Drawing.Point(164, 16)
        Me.opsExport.Margin = New System.Windows.Forms.Padding(4)
        Me.opsExport.Name = "opsExport"
        Me.opsExport.Size = New System.Drawing.Size(84, 24)
        Me.opsExport.TabIndex = 0
        Me.opsExport.Text = "Export"
        Me.opsExport.UseVisualStyleBackColor = True
        '
        'grpImport_Indicator
        '
        Me.grpImport_Indicator.Controls.Add(Me.lstImport_Indicator_File_List)
        Me.grpImport_Indicator.Controls.Add(Me.btnImpot_Indicator_Setting)
        Me.grpImport_Indicator.Location = New System.Drawing.Point(258, 88)
        Me.grpImport_Indicator.Margin = New System.Windows.Forms.Padding(4)
        Me.grpImport_Indicator.Name = "grpImport_Indicator"
        Me.grpImport_Indicator.Padding = New System.Windows.Forms.Padding(4)
        Me.grpImport_Indicator.Size = New System.Drawing.Size(563, 515)
        Me.grpImport_Indicator.TabIndex = 39
        Me.grpImport_Indicator.TabStop = False
        Me.ToolTip1.SetToolTip(Me.grpImport_Indicator, "Indicator Setting XML File List,")
        '
        'lstImport_Indicator_File_List
        '
        Me.lstImport_Indicator_File_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstImport_Indicator_File_List.FormattingEnabled = True
        Me.lstImport_Indicator_File_List.ItemHeight = 20
        Me.lstImport_Indicator_File_List.Location = New System.Drawing.Point(19, 23)
        Me.lstImport_Indicator_File_List.Margin = New System.Windows.Forms.Padding(4)
        Me.lstImport_Indicator_File_List.Name = "lstImport_Indicator_File_List"
        Me.lstImport_Indicator_File_List.Size = New System.Drawing.Size(522, 404)
        Me.lstImport_Indicator_File_List.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.lstImport_Indicator_File_List, "Indicator Setting XML File List," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-> Select File name and Click Import But" & _
        "ton Setting Will Import in Software and Can Use it." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-> Select File name and Delete key press for Delete Setting File")
        '
        'btnImpot_Indicator_Setting
        '
        Me.btnImpot_Indicator_Setting.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImpot_Indicator_Setting.Location = New System.Drawing.Point(183, 446)
        Me.btnImpot_Indicator_Setting.Margin = New System.Windows.Forms.Padding(4)
        Me.btnImpot_Indicator_Setting.Name = "btnImpot_Indicator_Setting"
        Me.btnImpot_Indicator_Setting.Size = New System.Drawing.Size(183, 52)
        Me.btnImpot_Indicator_Setting.TabIndex = 15
        Me.btnImpot_Indicator_Setting.Text = "Import Indicator Setting"
        Me.ToolTip1.SetToolTip(Me.btnImpot_Indicator_Setting, "Import Indicator Setting From XML File which We Export Before")
        Me.btnImpot_Indicator_Setting.UseVisualStyleBackColor = True
        '
        'grpExport_Indicator
        '
        Me.grpExport_Indicator.Controls.Add(Me.btnExport_Indicator_Setting)
        Me.grpExport_Indicator.Controls.Add(Me.cmbExport_Indicator_Name)
        Me.grpExport_Indicator.Controls.Add(Me.Label5)
        Me.grpExport_Indicator.Location = New System.Drawing.Point(258, 88)
        Me.grpExport_Indicator.Margin = New System.Windows.Forms.Padding(4)
        Me.grpExport_Indicator.Name = "grpExport_Indicator"
        Me.grpExport_Indicator.Padding = New System.Windows.Forms.Padding(4)
        Me.grpExport_Indicator.Size = New System.Drawing.Size(563, 458)
        Me.grpExport_Indicator.TabIndex = 40
        Me.grpExport_Indicator.TabStop = False
        '
        'btnExport_Indicator_Setting
        '
        Me.btnExport_Indicator_Setting.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport_Indicator_Setting.Location = New System.Drawing.Point(264, 87)
        Me.btnExport_Indicator_Setting.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExport_Indicator_Setting.Name = "btnExport_Indicator_Setting"
        Me.btnExport_Indicator_Setting.Size = New System.Drawing.Size(183, 52)
        Me.btnExport_Indicator_Setting.TabIndex = 16
        Me.btnExport_Indicator_Setting.Text = "Export Indicator Setting"
        Me.ToolTip1.SetToolTip(Me.btnExport_Indicator_Setting, "Export Current Indicator Setting")
        Me.btnExport_Indicator_Setting.UseVisualStyleBackColor = True
        '
        'cmbExport_Indicator_Name
        '
        Me.cmbExport_Indicator_Name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExport_Indicator_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExport_Indicator_Name.FormattingEnabled = True
        Me.cmbExport_Indicator_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbExport_Indicator_Name.iIsFiler = False
        Me.cmbExport_Indicator_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbExport_Indicator_Name.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600"})
        Me.cmbExport_Indicator_Name.Location = New System.Drawing.Point(264, 34)
        Me.cmbExport_Indicator_Name.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbExport_Indicator_Name.Name = "cmbExport_Indicator_Name"
        Me.cmbExport_Indicator_Name.Size = New System.Drawing.Size(277, 28)
        Me.cmbExport_Indicator_Name.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(27, 41)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(210, 18)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Select Weight Indicator :"
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = CType(resources.GetObject("Panel3.BackgroundImage"), System.Drawing.Image)
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 48)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1107, 42)
        Me.Panel3.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1107, 42)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Com Port Setup"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TL
        '
        Me.TL.AutoSize = False
        Me.TL.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.TL.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TLAdd, Me.TLSave, Me.TLSearch, Me.TLDelete, Me.ToolStripSeparator2, Me.TLFirst, Me.TLPrivious, Me.TLNext, Me.TLLast, Me.ToolStripSeparator3, Me.TLExit})
        Me.TL.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.TL.Location = New System.Drawing.Point(0, 0)
        Me.TL.Name = "TL"
        Me.TL.Size = New System.Drawing.Size(1107, 48)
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
        Me.TLAdd.Size = New System.Drawing.Size(46, 45)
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
        Me.TLSave.Size = New System.Drawing.Size(46, 45)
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
        Me.TLSearch.Size = New System.Drawing.Size(46, 45)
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
        Me.TLDelete.Size = New System.Drawing.Size(46, 45)
        Me.TLDelete.Text = "Delete"
        Me.TLDelete.ToolTipText = "(Ctrl+D) - To Delete Record"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 48)
        '
        'TLFirst
        '
        Me.TLFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLFirst.Image = CType(resources.GetObject("TLFirst.Image"), System.Drawing.Image)
        Me.TLFirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLFirst.Name = "TLFirst"
        Me.TLFirst.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.TLFirst.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLFirst.Size = New System.Drawing.Size(46, 45)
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
        Me.TLPrivious.Size = New System.Drawing.Size(46, 45)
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
        Me.TLNext.Size = New System.Drawing.Size(46, 45)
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
        Me.TLLast.Size = New System.Drawing.Size(46, 45)
        Me.TLLast.Text = "Last"
        Me.TLLast.ToolTipText = "(F9),(Ctrl+L) - To Move Last Record"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 48)
        '
        'TLExit
        '
        Me.TLExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLExit.Image = CType(resources.GetObject("TLExit.Image"), System.Drawing.Image)
        Me.TLExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLExit.Name = "TLExit"
        Me.TLExit.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLExit.Size = New System.Drawing.Size(46, 45)
        Me.TLExit.Text = "Exit"
        Me.TLExit.ToolTipText = "(Ctrl+X) - To Close Form"
        '
        'Timer1
        '
        '
        'FrmComport_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1107, 731)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmComport_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Com Port Setup"
        Me.pnlMain.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlRs232.ResumeLayout(False)
        Me.pnlRs232.PerformLayout()
        Me.pnlEthernet.ResumeLayout(False)
        Me.pnlEthernet.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabExport_Import.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpImport_Indicator.ResumeLayout(False)
        Me.grpExport_Indicator.ResumeLayout(False)
        Me.grpExport_Indicator.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.TL.ResumeLayout(False)
        Me.TL.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
