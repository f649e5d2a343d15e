Namespace ZenmeVo
Partial Class FrmQuery_Report
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmQuery_Report))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.opsReport_Design = New System.Windows.Forms.RadioButton()
        Me.opsReport_View = New System.Windows.Forms.RadioButton()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.grpDesingMode = New System.Windows.Forms.GroupBox()
        Me.btnUDF_Filter = New System.Windows.Forms.Button()
        Me.chkIsExport_Header = New System.Windows.Forms.CheckBox()
        Me.cmbView_Both_Export = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblView_Both_Export = New System.Windows.Forms.Label()
        Me.chkIsExport = New System.Windows.Forms.CheckBox()
        Me.chkIsAudit = New System.Windows.Forms.CheckBox()
        Me.txtRep_SrNo = New UserControlLibrery.NumericTextBox()
        Me.btnImport_Design = New System.Windows.Forms.Button()
        Me.btnExport_Design = New System.Windows.Forms.Button()
        Me.chkIsBatch = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtQuery_String = New UserControlLibrery.NumericTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkIsVehicle = New System.Windows.Forms.CheckBox()
        Me.btnDelete_Report = New System.Windows.Forms.Button()
        Me.txtRepCode = New UserControlLibrery.NumericTextBox()
        Me.btnDesing_Report = New System.Windows.Forms.Button()
        Me.btnSave_Report = New System.Windows.Forms.Button()
        Me.chkIsUser = New System.Windows.Forms.CheckBox()
        Me.chkIsPayMode = New System.Windows.Forms.CheckBox()
        Me.chkIsTicket_Status = New System.Windows.Forms.CheckBox()
        Me.chkIsTicket_No = New System.Windows.Forms.CheckBox()
        Me.chkIsPcs = New System.Windows.Forms.CheckBox()
        Me.chkIsField06 = New System.Windows.Forms.CheckBox()
        Me.chkIsField05 = New System.Windows.Forms.CheckBox()
        Me.chkIsField04 = New System.Windows.Forms.CheckBox()
        Me.chkIsField03 = New System.Windows.Forms.CheckBox()
        Me.chkIsField02 = New System.Windows.Forms.CheckBox()
        Me.chkIsField01 = New System.Windows.Forms.CheckBox()
        Me.chkIsItem = New System.Windows.Forms.CheckBox()
        Me.chkIsSupplier = New System.Windows.Forms.CheckBox()
        Me.chkIsParty = New System.Windows.Forms.CheckBox()
        Me.chkIsTime = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkIsDt = New System.Windows.Forms.CheckBox()
        Me.txtOrder_By = New UserControlLibrery.NumericTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtWhere_String = New UserControlLibrery.NumericTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtReport_Name = New UserControlLibrery.NumericTextBox()
        Me.lblReport_Name = New System.Windows.Forms.Label()
        Me.TrvReports = New System.Windows.Forms.TreeView()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.Pr = New System.Windows.Forms.ProgressBar()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnClear_Filter = New System.Windows.Forms.Button()
        Me.btnView = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.grpReport_View = New System.Windows.Forms.GroupBox()
        Me.pnlFlexi_Field = New System.Windows.Forms.Panel()
        Me.txtBatch_No = New UserControlLibrery.NumericTextBox()
        Me.lblBatch = New System.Windows.Forms.Label()
        Me.cmbInOut_Type = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblInOut_Type = New System.Windows.Forms.Label()
        Me.lblDate_Type = New System.Windows.Forms.Label()
        Me.cmbDate_type = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmbWB_Type = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblWB_Type = New System.Windows.Forms.Label()
        Me.txtPcs = New UserControlLibrery.NumericTextBox()
        Me.lblPcs = New System.Windows.Forms.Label()
        Me.cmbSupplier = New UserControlLibrery.ComboBoxX(Me.components)
        Me.txtField06 = New UserControlLibrery.NumericTextBox()
        Me.lblField06 = New System.Windows.Forms.Label()
        Me.lblSupplier = New System.Windows.Forms.Label()
        Me.txtField05 = New UserControlLibrery.NumericTextBox()
        Me.lblField05 = New System.Windows.Forms.Label()
        Me.txtField04 = New UserControlLibrery.NumericTextBox()
        Me.cmbParty_Name = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblField04 = New System.Windows.Forms.Label()
        Me.lblParty = New System.Windows.Forms.Label()
        Me.lblPayment_Mode = New System.Windows.Forms.Label()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.cmbPayment_Mode = New UserControlLibrery.ComboBoxX(Me.components)
        Me.lblFromDate = New System.Windows.Forms.Label()
        Me.cmb_Ticket_Status = New UserControlLibrery.ComboBoxX(Me.components)
        Me.DtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.lblTicket_Status = New System.Windows.Forms.Label()
        Me.lblToDate = New System.Windows.Forms.Label()
        Me.DtpToDate = New System.Windows.Forms.DateTimePicker()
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
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.grpDesingMode.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.grpReport_View.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.lblHeading)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1372, 42)
        Me.Panel2.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.opsReport_Design)
        Me.Panel1.Controls.Add(Me.opsReport_View)
        Me.Panel1.Location = New System.Drawing.Point(1081, 2)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(287, 37)
        Me.Panel1.TabIndex = 1
        '
        'opsReport_Design
        '
        Me.opsReport_Design.AutoSize = True
        Me.opsReport_Design.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opsReport_Design.Location = New System.Drawing.Point(140, 7)
        Me.opsReport_Design.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.opsReport_Design.Name = "opsReport_Design"
        Me.opsReport_Design.Size = New System.Drawing.Size(132, 22)
        Me.opsReport_Design.TabIndex = 1
        Me.opsReport_Design.Text = "Report Design"
        Me.opsReport_Design.UseVisualStyleBackColor = True
        Me.opsReport_Design.Visible = False
        '
        'opsReport_View
        '
        Me.opsReport_View.AutoSize = True
        Me.opsReport_View.Checked = True
        Me.opsReport_View.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opsReport_View.Location = New System.Drawing.Point(7, 7)
        Me.opsReport_View.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.opsReport_View.Name = "opsReport_View"
        Me.opsReport_View.Size = New System.Drawing.Size(115, 22)
        Me.opsReport_View.TabIndex = 0
        Me.opsReport_View.TabStop = True
        Me.opsReport_View.Text = "Report View"
        Me.opsReport_View.UseVisualStyleBackColor = True
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.Transparent
        Me.lblHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblHeading.ForeColor = System.Drawing.Color.Black
        Me.lblHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblHeading.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(1372, 42)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Report"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpDesingMode
        '
        Me.grpDesingMode.Controls.Add(Me.btnUDF_Filter)
        Me.grpDesingMode.Controls.Add(Me.chkIsExport_Header)
        Me.grpDesingMode.Controls.Add(Me.cmbView_Both_Export)
        Me.grpDesingMode.Controls.Add(Me.lblView_Both_Export)
        Me.grpDesingMode.Controls.Add(Me.chkIsExport)
        Me.grpDesingMode.Controls.Add(Me.chkIsAudit)
        Me.grpDesingMode.Controls.Add(Me.txtRep_SrNo)
        Me.grpDesingMode.Controls.Add(Me.btnImport_Design)
        Me.grpDesingMode.Controls.Add(Me.btnExport_Design)
        Me.grpDesingMode.Controls.Add(Me.chkIsBatch)
        Me.grpDesingMode.Controls.Add(Me.Panel3)
        Me.grpDesingMode.Controls.Add(Me.chkIsVehicle)
        Me.grpDesingMode.Controls.Add(Me.btnDelete_Report)
        Me.grpDesingMode.Controls.Add(Me.txtRepCode)
        Me.grpDesingMode.Controls.Add(Me.btnDesing_Report)
        Me.grpDesingMode.Controls.Add(Me.btnSave_Report)
        Me.grpDesingMode.Controls.Add(Me.chkIsUser)
        Me.grpDesingMode.Controls.Add(Me.chkIsPayMode)
        Me.grpDesingMode.Controls.Add(Me.chkIsTicket_Status)
        Me.grpDesingMode.Controls.Add(Me.chkIsTicket_No)
        Me.grpDesingMode.Controls.Add(Me.chkIsPcs)
        Me.grpDesingMode.Controls.Add(Me.chkIsField06)
        Me.grpDesingMode.Controls.Add(Me.chkIsField05)
        Me.grpDesingMode.Controls.Add(Me.chkIsField04)
        Me.grpDesingMode.Controls.Add(Me.chkIsField03)
        Me.grpDesingMode.Controls.Add(Me.chkIsField02)
        Me.grpDesingMode.Controls.Add(Me.chkIsField01)
        Me.grpDesingMode.Controls.Add(Me.chkIsItem)
        Me.grpDesingMode.Controls.Add(Me.chkIsSupplier)
        Me.grpDesingMode.Controls.Add(Me.chkIsParty)
        Me.grpDesingMode.Controls.Add(Me.chkIsTime)
        Me.grpDesingMode.Controls.Add(Me.Label4)
        Me.grpDesingMode.Controls.Add(Me.chkIsDt)
        Me.grpDesingMode.Controls.Add(Me.txtOrder_By)
        Me.grpDesingMode.Controls.Add(Me.Label3)
        Me.grpDesingMode.Controls.Add(Me.txtWhere_String)
        Me.grpDesingMode.Controls.Add(Me.Label2)
        Me.grpDesingMode.Controls.Add(Me.Label1)
        Me.grpDesingMode.Controls.Add(Me.txtReport_Name)
        Me.grpDesingMode.Controls.Add(Me.lblReport_Name)
        Me.grpDesingMode.Location = New System.Drawing.Point(372, 41)
        Me.grpDesingMode.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpDesingMode.Name = "grpDesingMode"
        Me.grpDesingMode.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpDesingMode.Size = New System.Drawing.Size(996, 588)
        Me.grpDesingMode.TabIndex = 3
        Me.grpDesingMode.TabStop = False
        '
        'btnUDF_Filter
        '
        Me.btnUDF_Filter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUDF_Filter.Location = New System.Drawing.Point(416, 503)
        Me.btnUDF_Filter.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnUDF_Filter.Name = "btnUDF_Filter"
        Me.btnUDF_Filter.Size = New System.Drawing.Size(147, 38)
        Me.btnUDF_Filter.TabIndex = 110
        Me.btnUDF_Filter.Text = "UDF Filter"
        Me.btnUDF_Filter.UseVisualStyleBackColor = True
        '
        'chkIsExport_Header
        '
        Me.chkIsExport_Header.AutoSize = True
        Me.chkIsExport_Header.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsExport_Header.Location = New System.Drawing.Point(664, 503)
        Me.chkIsExport_Header.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsExport_Header.Name = "chkIsExport_Header"
        Me.chkIsExport_Header.Size = New System.Drawing.Size(163, 21)
        Me.chkIsExport_Header.TabIndex = 109
        Me.chkIsExport_Header.Text = "Is Export Header"
        Me.chkIsExport_Header.UseVisualStyleBackColor = True
        '
        'cmbView_Both_Export
        '
        Me.cmbView_Both_Export.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbView_Both_Export.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbView_Both_Export.FormattingEnabled = True
        Me.cmbView_Both_Export.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbView_Both_Export.iIsFiler = False
        Me.cmbView_Both_Export.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbView_Both_Export.Location = New System.Drawing.Point(188, 505)
        Me.cmbView_Both_Export.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbView_Both_Export.Name = "cmbView_Both_Export"
        Me.cmbView_Both_Export.Size = New System.Drawing.Size(215, 33)
        Me.cmbView_Both_Export.TabIndex = 108
        '
        'lblView_Both_Export
        '
        Me.lblView_Both_Export.AutoSize = True
        Me.lblView_Both_Export.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblView_Both_Export.ForeColor = System.Drawing.Color.Navy
        Me.lblView_Both_Export.Location = New System.Drawing.Point(5, 513)
        Me.lblView_Both_Export.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblView_Both_Export.Name = "lblView_Both_Export"
        Me.lblView_Both_Export.Size = New System.Drawing.Size(160, 18)
        Me.lblView_Both_Export.TabIndex = 107
        Me.lblView_Both_Export.Text = "View Both Export :"
        '
        'chkIsExport
        '
        Me.chkIsExport.AutoSize = True
        Me.chkIsExport.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsExport.Location = New System.Drawing.Point(843, 446)
        Me.chkIsExport.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsExport.Name = "chkIsExport"
        Me.chkIsExport.Size = New System.Drawing.Size(103, 21)
        Me.chkIsExport.TabIndex = 76
        Me.chkIsExport.Text = "Is Export"
        Me.chkIsExport.UseVisualStyleBackColor = True
        Me.chkIsExport.Visible = False
        '
        'chkIsAudit
        '
        Me.chkIsAudit.AutoSize = True
        Me.chkIsAudit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsAudit.Location = New System.Drawing.Point(843, 414)
        Me.chkIsAudit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsAudit.Name = "chkIsAudit"
        Me.chkIsAudit.Size = New System.Drawing.Size(92, 21)
        Me.chkIsAudit.TabIndex = 75
        Me.chkIsAudit.Text = "Is Audit"
        Me.chkIsAudit.UseVisualStyleBackColor = True
        '
        'txtRep_SrNo
        '
        Me.txtRep_SrNo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtRep_SrNo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtRep_SrNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRep_SrNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtRep_SrNo.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRep_SrNo.iFormat = "######"
        Me.txtRep_SrNo.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtRep_SrNo.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtRep_SrNo.iMax = CType(0, Long)
        Me.txtRep_SrNo.iMin = CType(0, Long)
        Me.txtRep_SrNo.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Numeric
        Me.txtRep_SrNo.Location = New System.Drawing.Point(536, 28)
        Me.txtRep_SrNo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtRep_SrNo.Name = "txtRep_SrNo"
        Me.txtRep_SrNo.Size = New System.Drawing.Size(77, 24)
        Me.txtRep_SrNo.TabIndex = 74
        '
        'btnImport_Design
        '
        Me.btnImport_Design.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImport_Design.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnImport_Design.Location = New System.Drawing.Point(847, 546)
        Me.btnImport_Design.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnImport_Design.Name = "btnImport_Design"
        Me.btnImport_Design.Size = New System.Drawing.Size(113, 38)
        Me.btnImport_Design.TabIndex = 71
        Me.btnImport_Design.Text = "Import"
        Me.btnImport_Design.UseVisualStyleBackColor = True
        '
        'btnExport_Design
        '
        Me.btnExport_Design.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport_Design.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExport_Design.Location = New System.Drawing.Point(727, 546)
        Me.btnExport_Design.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnExport_Design.Name = "btnExport_Design"
        Me.btnExport_Design.Size = New System.Drawing.Size(113, 38)
        Me.btnExport_Design.TabIndex = 72
        Me.btnExport_Design.Text = "Export"
        Me.btnExport_Design.UseVisualStyleBackColor = True
        '
        'chkIsBatch
        '
        Me.chkIsBatch.AutoSize = True
        Me.chkIsBatch.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsBatch.Location = New System.Drawing.Point(843, 383)
        Me.chkIsBatch.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsBatch.Name = "chkIsBatch"
        Me.chkIsBatch.Size = New System.Drawing.Size(74, 21)
        Me.chkIsBatch.TabIndex = 68
        Me.chkIsBatch.Text = "Batch"
        Me.chkIsBatch.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtQuery_String)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Location = New System.Drawing.Point(168, 65)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(793, 196)
        Me.Panel3.TabIndex = 67
        '
        'txtQuery_String
        '
        Me.txtQuery_String.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtQuery_String.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtQuery_String.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuery_String.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtQuery_String.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuery_String.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuery_String.iFormat = "######"
        Me.txtQuery_String.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtQuery_String.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtQuery_String.iMax = CType(0, Long)
        Me.txtQuery_String.iMin = CType(0, Long)
        Me.txtQuery_String.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AlphaNumeric
        Me.txtQuery_String.Location = New System.Drawing.Point(0, 0)
        Me.txtQuery_String.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtQuery_String.Multiline = True
        Me.txtQuery_String.Name = "txtQuery_String"
        Me.txtQuery_String.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQuery_String.Size = New System.Drawing.Size(793, 176)
        Me.txtQuery_String.TabIndex = 38
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Brown
        Me.Label5.Location = New System.Drawing.Point(0, 176)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(793, 20)
        Me.Label5.TabIndex = 66
        Me.Label5.Text = "Note : in Select Query Need to Add Table Allias Like A.tblSlip"
        '
        'chkIsVehicle
        '
        Me.chkIsVehicle.AutoSize = True
        Me.chkIsVehicle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsVehicle.Location = New System.Drawing.Point(663, 415)
        Me.chkIsVehicle.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsVehicle.Name = "chkIsVehicle"
        Me.chkIsVehicle.Size = New System.Drawing.Size(111, 21)
        Me.chkIsVehicle.TabIndex = 65
        Me.chkIsVehicle.Text = "Vehicle No"
        Me.chkIsVehicle.UseVisualStyleBackColor = True
        '
        'btnDelete_Report
        '
        Me.btnDelete_Report.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete_Report.Location = New System.Drawing.Point(416, 546)
        Me.btnDelete_Report.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDelete_Report.Name = "btnDelete_Report"
        Me.btnDelete_Report.Size = New System.Drawing.Size(147, 38)
        Me.btnDelete_Report.TabIndex = 64
        Me.btnDelete_Report.Text = "Delete Report"
        Me.btnDelete_Report.UseVisualStyleBackColor = True
        '
        'txtRepCode
        '
        Me.txtRepCode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtRepCode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtRepCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRepCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepCode.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRepCode.iFormat = "######"
        Me.txtRepCode.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtRepCode.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtRepCode.iMax = CType(0, Long)
        Me.txtRepCode.iMin = CType(0, Long)
        Me.txtRepCode.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AlphaNumeric
        Me.txtRepCode.Location = New System.Drawing.Point(891, 25)
        Me.txtRepCode.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtRepCode.Name = "txtRepCode"
        Me.txtRepCode.ReadOnly = True
        Me.txtRepCode.Size = New System.Drawing.Size(77, 30)
        Me.txtRepCode.TabIndex = 63
        '
        'btnDesing_Report
        '
        Me.btnDesing_Report.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesing_Report.Location = New System.Drawing.Point(571, 546)
        Me.btnDesing_Report.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDesing_Report.Name = "btnDesing_Report"
        Me.btnDesing_Report.Size = New System.Drawing.Size(147, 38)
        Me.btnDesing_Report.TabIndex = 62
        Me.btnDesing_Report.Text = "Design Report"
        Me.btnDesing_Report.UseVisualStyleBackColor = True
        '
        'btnSave_Report
        '
        Me.btnSave_Report.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave_Report.Location = New System.Drawing.Point(261, 546)
        Me.btnSave_Report.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSave_Report.Name = "btnSave_Report"
        Me.btnSave_Report.Size = New System.Drawing.Size(147, 38)
        Me.btnSave_Report.TabIndex = 60
        Me.btnSave_Report.Text = "Save Report"
        Me.btnSave_Report.UseVisualStyleBackColor = True
        '
        'chkIsUser
        '
        Me.chkIsUser.AutoSize = True
        Me.chkIsUser.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsUser.Location = New System.Drawing.Point(843, 475)
        Me.chkIsUser.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsUser.Name = "chkIsUser"
        Me.chkIsUser.Size = New System.Drawing.Size(65, 21)
        Me.chkIsUser.TabIndex = 59
        Me.chkIsUser.Text = "User"
        Me.chkIsUser.UseVisualStyleBackColor = True
        '
        'chkIsPayMode
        '
        Me.chkIsPayMode.AutoSize = True
        Me.chkIsPayMode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsPayMode.Location = New System.Drawing.Point(315, 411)
        Me.chkIsPayMode.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsPayMode.Name = "chkIsPayMode"
        Me.chkIsPayMode.Size = New System.Drawing.Size(105, 21)
        Me.chkIsPayMode.TabIndex = 58
        Me.chkIsPayMode.Text = "Pay Mode"
        Me.chkIsPayMode.UseVisualStyleBackColor = True
        '
        'chkIsTicket_Status
        '
        Me.chkIsTicket_Status.AutoSize = True
        Me.chkIsTicket_Status.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsTicket_Status.Location = New System.Drawing.Point(475, 415)
        Me.chkIsTicket_Status.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsTicket_Status.Name = "chkIsTicket_Status"
        Me.chkIsTicket_Status.Size = New System.Drawing.Size(130, 21)
        Me.chkIsTicket_Status.TabIndex = 57
        Me.chkIsTicket_Status.Text = "Ticket Status"
        Me.chkIsTicket_Status.UseVisualStyleBackColor = True
        '
        'chkIsTicket_No
        '
        Me.chkIsTicket_No.AutoSize = True
        Me.chkIsTicket_No.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsTicket_No.Location = New System.Drawing.Point(168, 411)
        Me.chkIsTicket_No.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsTicket_No.Name = "chkIsTicket_No"
        Me.chkIsTicket_No.Size = New System.Drawing.Size(102, 21)
        Me.chkIsTicket_No.TabIndex = 56
        Me.chkIsTicket_No.Text = "Ticket No"
        Me.chkIsTicket_No.UseVisualStyleBackColor = True
        '
        'chkIsPcs
        '
        Me.chkIsPcs.AutoSize = True
        Me.chkIsPcs.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsPcs.Location = New System.Drawing.Point(664, 443)
        Me.chkIsPcs.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsPcs.Name = "chkIsPcs"
        Me.chkIsPcs.Size = New System.Drawing.Size(61, 21)
        Me.chkIsPcs.TabIndex = 55
        Me.chkIsPcs.Text = "PCS"
        Me.chkIsPcs.UseVisualStyleBackColor = True
        '
        'chkIsField06
        '
        Me.chkIsField06.AutoSize = True
        Me.chkIsField06.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsField06.Location = New System.Drawing.Point(475, 471)
        Me.chkIsField06.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsField06.Name = "chkIsField06"
        Me.chkIsField06.Size = New System.Drawing.Size(86, 21)
        Me.chkIsField06.TabIndex = 54
        Me.chkIsField06.Text = "Field06"
        Me.chkIsField06.UseVisualStyleBackColor = True
        '
        'chkIsField05
        '
        Me.chkIsField05.AutoSize = True
        Me.chkIsField05.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsField05.Location = New System.Drawing.Point(315, 471)
        Me.chkIsField05.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsField05.Name = "chkIsField05"
        Me.chkIsField05.Size = New System.Drawing.Size(86, 21)
        Me.chkIsField05.TabIndex = 53
        Me.chkIsField05.Text = "Field05"
        Me.chkIsField05.UseVisualStyleBackColor = True
        '
        'chkIsField04
        '
        Me.chkIsField04.AutoSize = True
        Me.chkIsField04.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsField04.Location = New System.Drawing.Point(168, 468)
        Me.chkIsField04.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsField04.Name = "chkIsField04"
        Me.chkIsField04.Size = New System.Drawing.Size(86, 21)
        Me.chkIsField04.TabIndex = 52
        Me.chkIsField04.Text = "Field04"
        Me.chkIsField04.UseVisualStyleBackColor = True
        '
        'chkIsField03
        '
        Me.chkIsField03.AutoSize = True
        Me.chkIsField03.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsField03.Location = New System.Drawing.Point(475, 443)
        Me.chkIsField03.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsField03.Name = "chkIsField03"
        Me.chkIsField03.Size = New System.Drawing.Size(86, 21)
        Me.chkIsField03.TabIndex = 51
        Me.chkIsField03.Text = "Field03"
        Me.chkIsField03.UseVisualStyleBackColor = True
        '
        'chkIsField02
        '
        Me.chkIsField02.AutoSize = True
        Me.chkIsField02.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsField02.Location = New System.Drawing.Point(315, 443)
        Me.chkIsField02.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsField02.Name = "chkIsField02"
        Me.chkIsField02.Size = New System.Drawing.Size(86, 21)
        Me.chkIsField02.TabIndex = 50
        Me.chkIsField02.Text = "Field02"
        Me.chkIsField02.UseVisualStyleBackColor = True
        '
        'chkIsField01
        '
        Me.chkIsField01.AutoSize = True
        Me.chkIsField01.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsField01.Location = New System.Drawing.Point(168, 439)
        Me.chkIsField01.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsField01.Name = "chkIsField01"
        Me.chkIsField01.Size = New System.Drawing.Size(86, 21)
        Me.chkIsField01.TabIndex = 49
        Me.chkIsField01.Text = "Field01"
        Me.chkIsField01.UseVisualStyleBackColor = True
        '
        'chkIsItem
        '
        Me.chkIsItem.AutoSize = True
        Me.chkIsItem.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsItem.Location = New System.Drawing.Point(664, 475)
        Me.chkIsItem.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsItem.Name = "chkIsItem"
        Me.chkIsItem.Size = New System.Drawing.Size(67, 21)
        Me.chkIsItem.TabIndex = 48
        Me.chkIsItem.Text = "Item"
        Me.chkIsItem.UseVisualStyleBackColor = True
        '
        'chkIsSupplier
        '
        Me.chkIsSupplier.AutoSize = True
        Me.chkIsSupplier.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsSupplier.Location = New System.Drawing.Point(664, 383)
        Me.chkIsSupplier.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsSupplier.Name = "chkIsSupplier"
        Me.chkIsSupplier.Size = New System.Drawing.Size(94, 21)
        Me.chkIsSupplier.TabIndex = 47
        Me.chkIsSupplier.Text = "Supplier"
        Me.chkIsSupplier.UseVisualStyleBackColor = True
        '
        'chkIsParty
        '
        Me.chkIsParty.AutoSize = True
        Me.chkIsParty.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsParty.Location = New System.Drawing.Point(475, 383)
        Me.chkIsParty.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsParty.Name = "chkIsParty"
        Me.chkIsParty.Size = New System.Drawing.Size(71, 21)
        Me.chkIsParty.TabIndex = 46
        Me.chkIsParty.Text = "Party"
        Me.chkIsParty.UseVisualStyleBackColor = True
        '
        'chkIsTime
        '
        Me.chkIsTime.AutoSize = True
        Me.chkIsTime.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsTime.Location = New System.Drawing.Point(315, 383)
        Me.chkIsTime.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsTime.Name = "chkIsTime"
        Me.chkIsTime.Size = New System.Drawing.Size(67, 21)
        Me.chkIsTime.TabIndex = 45
        Me.chkIsTime.Text = "Time"
        Me.chkIsTime.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(91, 383)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 18)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Filter :"
        '
        'chkIsDt
        '
        Me.chkIsDt.AutoSize = True
        Me.chkIsDt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkIsDt.Location = New System.Drawing.Point(168, 383)
        Me.chkIsDt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIsDt.Name = "chkIsDt"
        Me.chkIsDt.Size = New System.Drawing.Size(65, 21)
        Me.chkIsDt.TabIndex = 43
        Me.chkIsDt.Text = "Date"
        Me.chkIsDt.UseVisualStyleBackColor = True
        '
        'txtOrder_By
        '
        Me.txtOrder_By.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtOrder_By.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtOrder_By.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrder_By.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrder_By.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrder_By.iFormat = "######"
        Me.txtOrder_By.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtOrder_By.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtOrder_By.iMax = CType(0, Long)
        Me.txtOrder_By.iMin = CType(0, Long)
        Me.txtOrder_By.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AlphaNumeric
        Me.txtOrder_By.Location = New System.Drawing.Point(168, 319)
        Me.txtOrder_By.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtOrder_By.Multiline = True
        Me.txtOrder_By.Name = "txtOrder_By"
        Me.txtOrder_By.Size = New System.Drawing.Size(793, 49)
        Me.txtOrder_By.TabIndex = 42
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(57, 321)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 18)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "Order By :"
        '
        'txtWhere_String
        '
        Me.txtWhere_String.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtWhere_String.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtWhere_String.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWhere_String.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWhere_String.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWhere_String.iFormat = "######"
        Me.txtWhere_String.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtWhere_String.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtWhere_String.iMax = CType(0, Long)
        Me.txtWhere_String.iMin = CType(0, Long)
        Me.txtWhere_String.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AlphaNumeric
        Me.txtWhere_String.Location = New System.Drawing.Point(168, 266)
        Me.txtWhere_String.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtWhere_String.Multiline = True
        Me.txtWhere_String.Name = "txtWhere_String"
        Me.txtWhere_String.Size = New System.Drawing.Size(793, 45)
        Me.txtWhere_String.TabIndex = 40
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(20, 270)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 18)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Where String :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(24, 69)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 18)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Query String :"
        '
        'txtReport_Name
        '
        Me.txtReport_Name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtReport_Name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtReport_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReport_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReport_Name.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtReport_Name.iFormat = "######"
        Me.txtReport_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtReport_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtReport_Name.iMax = CType(0, Long)
        Me.txtReport_Name.iMin = CType(0, Long)
        Me.txtReport_Name.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AlphaNumeric
        Me.txtReport_Name.Location = New System.Drawing.Point(168, 25)
        Me.txtReport_Name.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtReport_Name.Name = "txtReport_Name"
        Me.txtReport_Name.Size = New System.Drawing.Size(357, 30)
        Me.txtReport_Name.TabIndex = 36
        '
        'lblReport_Name
        '
        Me.lblReport_Name.AutoSize = True
        Me.lblReport_Name.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReport_Name.ForeColor = System.Drawing.Color.Navy
        Me.lblReport_Name.Location = New System.Drawing.Point(23, 33)
        Me.lblReport_Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblReport_Name.Name = "lblReport_Name"
        Me.lblReport_Name.Size = New System.Drawing.Size(128, 18)
        Me.lblReport_Name.TabIndex = 35
        Me.lblReport_Name.Text = "Report Name :"
        '
        'TrvReports
        '
        Me.TrvReports.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrvReports.Location = New System.Drawing.Point(0, 43)
        Me.TrvReports.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TrvReports.Name = "TrvReports"
        Me.TrvReports.Size = New System.Drawing.Size(368, 591)
        Me.TrvReports.TabIndex = 4
        '
        'pnlFooter
        '
        Me.pnlFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFooter.Controls.Add(Me.Pr)
        Me.pnlFooter.Controls.Add(Me.btnExport)
        Me.pnlFooter.Controls.Add(Me.btnClear_Filter)
        Me.pnlFooter.Controls.Add(Me.btnView)
        Me.pnlFooter.Controls.Add(Me.btnClose)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 639)
        Me.pnlFooter.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1372, 49)
        Me.pnlFooter.TabIndex = 5
        '
        'Pr
        '
        Me.Pr.Location = New System.Drawing.Point(372, 6)
        Me.Pr.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Pr.MarqueeAnimationSpeed = 0
        Me.Pr.Name = "Pr"
        Me.Pr.Size = New System.Drawing.Size(331, 33)
        Me.Pr.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.Pr.TabIndex = 66
        Me.Pr.Visible = False
        '
        'btnExport
        '
        Me.btnExport.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Location = New System.Drawing.Point(15, 5)
        Me.btnExport.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(117, 38)
        Me.btnExport.TabIndex = 65
        Me.btnExport.Text = "Export"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnClear_Filter
        '
        Me.btnClear_Filter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear_Filter.Location = New System.Drawing.Point(1123, 5)
        Me.btnClear_Filter.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClear_Filter.Name = "btnClear_Filter"
        Me.btnClear_Filter.Size = New System.Drawing.Size(117, 38)
        Me.btnClear_Filter.TabIndex = 64
        Me.btnClear_Filter.Text = "Clear Filter"
        Me.btnClear_Filter.UseVisualStyleBackColor = True
        '
        'btnView
        '
        Me.btnView.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnView.Location = New System.Drawing.Point(997, 5)
        Me.btnView.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(117, 38)
        Me.btnView.TabIndex = 63
        Me.btnView.Text = "View"
        Me.btnView.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(1248, 5)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(117, 38)
        Me.btnClose.TabIndex = 62
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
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
        'grpReport_View
        '
        Me.grpReport_View.Controls.Add(Me.pnlFlexi_Field)
        Me.grpReport_View.Controls.Add(Me.txtBatch_No)
        Me.grpReport_View.Controls.Add(Me.lblBatch)
        Me.grpReport_View.Controls.Add(Me.cmbInOut_Type)
        Me.grpReport_View.Controls.Add(Me.lblInOut_Type)
        Me.grpReport_View.Controls.Add(Me.lblDate_Type)
        Me.grpReport_View.Controls.Add(Me.cmbDate_type)
        Me.grpReport_View.Controls.Add(Me.cmbWB_Type)
        Me.grpReport_View.Controls.Add(Me.lblWB_Type)
        Me.grpReport_View.Controls.Add(Me.txtPcs)
        Me.grpReport_View.Controls.Add(Me.lblPcs)
        Me.grpReport_View.Controls.Add(Me.cmbSupplier)
        Me.grpReport_View.Controls.Add(Me.txtField06)
        Me.grpReport_View.Controls.Add(Me.lblField06)
        Me.grpReport_View.Controls.Add(Me.lblSupplier)
        Me.grpReport_View.Controls.Add(Me.txtField05)
        Me.grpReport_View.Controls.Add(Me.lblField05)
        Me.grpReport_View.Controls.Add(Me.txtField04)
        Me.grpReport_View.Controls.Add(Me.cmbParty_Name)
        Me.grpReport_View.Controls.Add(Me.lblField04)
        Me.grpReport_View.Controls.Add(Me.lblParty)
        Me.grpReport_View.Controls.Add(Me.lblPayment_Mode)
        Me.grpReport_View.Controls.Add(Me.lblItem)
        Me.grpReport_View.Controls.Add(Me.cmbPayment_Mode)
        Me.grpReport_View.Controls.Add(Me.lblFromDate)
        Me.grpReport_View.Controls.Add(Me.cmb_Ticket_Status)
        Me.grpReport_View.Controls.Add(Me.DtpFrom)
        Me.grpReport_View.Controls.Add(Me.lblTicket_Status)
        Me.grpReport_View.Controls.Add(Me.lblToDate)
        Me.grpReport_View.Controls.Add(Me.DtpToDate)
        Me.grpReport_View.Controls.Add(Me.lblvihecleName)
        Me.grpReport_View.Controls.Add(Me.cmbUserName)
        Me.grpReport_View.Controls.Add(Me.lbl_Field01_Name)
        Me.grpReport_View.Controls.Add(Me.lblUserName)
        Me.grpReport_View.Controls.Add(Me.cmbTime_type)
        Me.grpReport_View.Controls.Add(Me.lbl_Field02_Name)
        Me.grpReport_View.Controls.Add(Me.DtpTo_time)
        Me.grpReport_View.Controls.Add(Me.lbl_Field03_Name)
        Me.grpReport_View.Controls.Add(Me.DtpFrom_Time)
        Me.grpReport_View.Controls.Add(Me.lblFronSlipNo)
        Me.grpReport_View.Controls.Add(Me.lblTime_type)
        Me.grpReport_View.Controls.Add(Me.lblToSlipNo)
        Me.grpReport_View.Controls.Add(Me.lblTo_Time)
        Me.grpReport_View.Controls.Add(Me.txtFromSlipNo)
        Me.grpReport_View.Controls.Add(Me.cmbItem_Name)
        Me.grpReport_View.Controls.Add(Me.cmbVehicleName)
        Me.grpReport_View.Controls.Add(Me.cmb_Field01_Name)
        Me.grpReport_View.Controls.Add(Me.txtToSlipNo)
        Me.grpReport_View.Controls.Add(Me.lblFrom_Time)
        Me.grpReport_View.Controls.Add(Me.cmb_Field02_Name)
        Me.grpReport_View.Controls.Add(Me.cmb_Field03_Name)
        Me.grpReport_View.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpReport_View.Location = New System.Drawing.Point(373, 41)
        Me.grpReport_View.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpReport_View.Name = "grpReport_View"
        Me.grpReport_View.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpReport_View.Size = New System.Drawing.Size(997, 596)
        Me.grpReport_View.TabIndex = 6
        Me.grpReport_View.TabStop = False
        '
        'pnlFlexi_Field
        '
        Me.pnlFlexi_Field.BackColor = System.Drawing.Color.Silver
        Me.pnlFlexi_Field.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlexi_Field.Location = New System.Drawing.Point(549, 254)
        Me.pnlFlexi_Field.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlFlexi_Field.Name = "pnlFlexi_Field"
        Me.pnlFlexi_Field.Size = New System.Drawing.Size(441, 333)
        Me.pnlFlexi_Field.TabIndex = 105
        Me.pnlFlexi_Field.Visible = False
        '
        'txtBatch_No
        '
        Me.txtBatch_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBatch_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBatch_No.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBatch_No.iFormat = "######"
        Me.txtBatch_No.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtBatch_No.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtBatch_No.iMax = CType(0, Long)
        Me.txtBatch_No.iMin = CType(0, Long)
        Me.txtBatch_No.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Numeric
        Me.txtBatch_No.Location = New System.Drawing.Point(184, 561)
        Me.txtBatch_No.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtBatch_No.Name = "txtBatch_No"
        Me.txtBatch_No.Size = New System.Drawing.Size(126, 30)
        Me.txtBatch_No.TabIndex = 104
        '
        'lblBatch
        '
        Me.lblBatch.AutoSize = True
        Me.lblBatch.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBatch.ForeColor = System.Drawing.Color.Navy
        Me.lblBatch.Location = New System.Drawing.Point(15, 569)
        Me.lblBatch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBatch.Name = "lblBatch"
        Me.lblBatch.Size = New System.Drawing.Size(65, 18)
        Me.lblBatch.TabIndex = 103
        Me.lblBatch.Text = "Batch :"
        '
        'cmbInOut_Type
        '
        Me.cmbInOut_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInOut_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInOut_Type.FormattingEnabled = True
        Me.cmbInOut_Type.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbInOut_Type.iIsFiler = False
        Me.cmbInOut_Type.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbInOut_Type.Location = New System.Drawing.Point(184, 524)
        Me.cmbInOut_Type.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbInOut_Type.Name = "cmbInOut_Type"
        Me.cmbInOut_Type.Size = New System.Drawing.Size(215, 33)
        Me.cmbInOut_Type.TabIndex = 102
        '
        'lblInOut_Type
        '
        Me.lblInOut_Type.AutoSize = True
        Me.lblInOut_Type.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInOut_Type.ForeColor = System.Drawing.Color.Navy
        Me.lblInOut_Type.Location = New System.Drawing.Point(16, 533)
        Me.lblInOut_Type.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInOut_Type.Name = "lblInOut_Type"
        Me.lblInOut_Type.Size = New System.Drawing.Size(117, 18)
        Me.lblInOut_Type.TabIndex = 101
        Me.lblInOut_Type.Text = "In Out Type :"
        '
        'lblDate_Type
        '
        Me.lblDate_Type.AutoSize = True
        Me.lblDate_Type.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate_Type.ForeColor = System.Drawing.Color.Navy
        Me.lblDate_Type.Location = New System.Drawing.Point(556, 22)
        Me.lblDate_Type.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDate_Type.Name = "lblDate_Type"
        Me.lblDate_Type.Size = New System.Drawing.Size(103, 18)
        Me.lblDate_Type.TabIndex = 99
        Me.lblDate_Type.Text = "Date Type :"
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
        Me.cmbDate_type.Location = New System.Drawing.Point(723, 14)
        Me.cmbDate_type.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbDate_type.Name = "cmbDate_type"
        Me.cmbDate_type.Size = New System.Drawing.Size(265, 33)
        Me.cmbDate_type.TabIndex = 100
        '
        'cmbWB_Type
        '
        Me.cmbWB_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWB_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWB_Type.FormattingEnabled = True
        Me.cmbWB_Type.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbWB_Type.iIsFiler = False
        Me.cmbWB_Type.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbWB_Type.Location = New System.Drawing.Point(724, 214)
        Me.cmbWB_Type.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbWB_Type.Name = "cmbWB_Type"
        Me.cmbWB_Type.Size = New System.Drawing.Size(265, 33)
        Me.cmbWB_Type.TabIndex = 96
        '
        'lblWB_Type
        '
        Me.lblWB_Type.AutoSize = True
        Me.lblWB_Type.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWB_Type.ForeColor = System.Drawing.Color.Navy
        Me.lblWB_Type.Location = New System.Drawing.Point(556, 223)
        Me.lblWB_Type.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblWB_Type.Name = "lblWB_Type"
        Me.lblWB_Type.Size = New System.Drawing.Size(91, 18)
        Me.lblWB_Type.TabIndex = 95
        Me.lblWB_Type.Text = "WB Type :"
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
        Me.txtPcs.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AlphaNumeric
        Me.txtPcs.Location = New System.Drawing.Point(184, 487)
        Me.txtPcs.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtPcs.Name = "txtPcs"
        Me.txtPcs.Size = New System.Drawing.Size(357, 30)
        Me.txtPcs.TabIndex = 86
        '
        'lblPcs
        '
        Me.lblPcs.AutoSize = True
        Me.lblPcs.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPcs.ForeColor = System.Drawing.Color.Navy
        Me.lblPcs.Location = New System.Drawing.Point(16, 497)
        Me.lblPcs.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPcs.Name = "lblPcs"
        Me.lblPcs.Size = New System.Drawing.Size(47, 18)
        Me.lblPcs.TabIndex = 85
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
        Me.cmbSupplier.Location = New System.Drawing.Point(184, 124)
        Me.cmbSupplier.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbSupplier.Name = "cmbSupplier"
        Me.cmbSupplier.Size = New System.Drawing.Size(356, 33)
        Me.cmbSupplier.TabIndex = 64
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
        Me.txtField06.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AlphaNumeric
        Me.txtField06.Location = New System.Drawing.Point(184, 454)
        Me.txtField06.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtField06.Name = "txtField06"
        Me.txtField06.Size = New System.Drawing.Size(357, 30)
        Me.txtField06.TabIndex = 84
        '
        'lblField06
        '
        Me.lblField06.AutoSize = True
        Me.lblField06.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField06.ForeColor = System.Drawing.Color.Navy
        Me.lblField06.Location = New System.Drawing.Point(16, 463)
        Me.lblField06.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblField06.Name = "lblField06"
        Me.lblField06.Size = New System.Drawing.Size(132, 18)
        Me.lblField06.TabIndex = 83
        Me.lblField06.Text = "Field06 Name :"
        '
        'lblSupplier
        '
        Me.lblSupplier.AutoSize = True
        Me.lblSupplier.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplier.ForeColor = System.Drawing.Color.Navy
        Me.lblSupplier.Location = New System.Drawing.Point(16, 133)
        Me.lblSupplier.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSupplier.Name = "lblSupplier"
        Me.lblSupplier.Size = New System.Drawing.Size(85, 18)
        Me.lblSupplier.TabIndex = 63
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
        Me.txtField05.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AlphaNumeric
        Me.txtField05.Location = New System.Drawing.Point(184, 421)
        Me.txtField05.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtField05.Name = "txtField05"
        Me.txtField05.Size = New System.Drawing.Size(357, 30)
        Me.txtField05.TabIndex = 82
        '
        'lblField05
        '
        Me.lblField05.AutoSize = True
        Me.lblField05.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField05.ForeColor = System.Drawing.Color.Navy
        Me.lblField05.Location = New System.Drawing.Point(16, 428)
        Me.lblField05.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblField05.Name = "lblField05"
        Me.lblField05.Size = New System.Drawing.Size(132, 18)
        Me.lblField05.TabIndex = 81
        Me.lblField05.Text = "Field05 Name :"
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
        Me.txtField04.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AlphaNumeric
        Me.txtField04.Location = New System.Drawing.Point(184, 386)
        Me.txtField04.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtField04.Name = "txtField04"
        Me.txtField04.Size = New System.Drawing.Size(357, 30)
        Me.txtField04.TabIndex = 80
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
        Me.cmbParty_Name.Location = New System.Drawing.Point(184, 86)
        Me.cmbParty_Name.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbParty_Name.Name = "cmbParty_Name"
        Me.cmbParty_Name.Size = New System.Drawing.Size(356, 33)
        Me.cmbParty_Name.TabIndex = 62
        '
        'lblField04
        '
        Me.lblField04.AutoSize = True
        Me.lblField04.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField04.ForeColor = System.Drawing.Color.Navy
        Me.lblField04.Location = New System.Drawing.Point(16, 393)
        Me.lblField04.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblField04.Name = "lblField04"
        Me.lblField04.Size = New System.Drawing.Size(132, 18)
        Me.lblField04.TabIndex = 79
        Me.lblField04.Text = "Field04 Name :"
        '
        'lblParty
        '
        Me.lblParty.AutoSize = True
        Me.lblParty.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParty.ForeColor = System.Drawing.Color.Navy
        Me.lblParty.Location = New System.Drawing.Point(16, 95)
        Me.lblParty.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblParty.Name = "lblParty"
        Me.lblParty.Size = New System.Drawing.Size(112, 18)
        Me.lblParty.TabIndex = 61
        Me.lblParty.Text = "&Party Name:"
        '
        'lblPayment_Mode
        '
        Me.lblPayment_Mode.AutoSize = True
        Me.lblPayment_Mode.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayment_Mode.ForeColor = System.Drawing.Color.Navy
        Me.lblPayment_Mode.Location = New System.Drawing.Point(556, 103)
        Me.lblPayment_Mode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPayment_Mode.Name = "lblPayment_Mode"
        Me.lblPayment_Mode.Size = New System.Drawing.Size(142, 18)
        Me.lblPayment_Mode.TabIndex = 89
        Me.lblPayment_Mode.Text = "Payment Mode :"
        '
        'lblItem
        '
        Me.lblItem.AutoSize = True
        Me.lblItem.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem.ForeColor = System.Drawing.Color.Navy
        Me.lblItem.Location = New System.Drawing.Point(16, 171)
        Me.lblItem.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(108, 18)
        Me.lblItem.TabIndex = 65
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
        Me.cmbPayment_Mode.Location = New System.Drawing.Point(723, 95)
        Me.cmbPayment_Mode.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbPayment_Mode.Name = "cmbPayment_Mode"
        Me.cmbPayment_Mode.Size = New System.Drawing.Size(265, 33)
        Me.cmbPayment_Mode.TabIndex = 90
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromDate.ForeColor = System.Drawing.Color.Navy
        Me.lblFromDate.Location = New System.Drawing.Point(16, 18)
        Me.lblFromDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(101, 18)
        Me.lblFromDate.TabIndex = 53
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
        Me.cmb_Ticket_Status.Location = New System.Drawing.Point(723, 135)
        Me.cmb_Ticket_Status.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmb_Ticket_Status.Name = "cmb_Ticket_Status"
        Me.cmb_Ticket_Status.Size = New System.Drawing.Size(265, 33)
        Me.cmb_Ticket_Status.TabIndex = 92
        '
        'DtpFrom
        '
        Me.DtpFrom.CustomFormat = "dd/MM/yyyy"
        Me.DtpFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpFrom.Location = New System.Drawing.Point(184, 14)
        Me.DtpFrom.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DtpFrom.Name = "DtpFrom"
        Me.DtpFrom.ShowCheckBox = True
        Me.DtpFrom.Size = New System.Drawing.Size(151, 26)
        Me.DtpFrom.TabIndex = 54
        '
        'lblTicket_Status
        '
        Me.lblTicket_Status.AutoSize = True
        Me.lblTicket_Status.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTicket_Status.ForeColor = System.Drawing.Color.Navy
        Me.lblTicket_Status.Location = New System.Drawing.Point(556, 144)
        Me.lblTicket_Status.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTicket_Status.Name = "lblTicket_Status"
        Me.lblTicket_Status.Size = New System.Drawing.Size(127, 18)
        Me.lblTicket_Status.TabIndex = 91
        Me.lblTicket_Status.Text = "Ticket Status :"
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToDate.ForeColor = System.Drawing.Color.Navy
        Me.lblToDate.Location = New System.Drawing.Point(339, 20)
        Me.lblToDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(71, 17)
        Me.lblToDate.TabIndex = 55
        Me.lblToDate.Text = "To Date :"
        '
        'DtpToDate
        '
        Me.DtpToDate.CustomFormat = "dd/MM/yyyy"
        Me.DtpToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpToDate.Location = New System.Drawing.Point(415, 14)
        Me.DtpToDate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DtpToDate.Name = "DtpToDate"
        Me.DtpToDate.Size = New System.Drawing.Size(129, 26)
        Me.DtpToDate.TabIndex = 56
        '
        'lblvihecleName
        '
        Me.lblvihecleName.AutoSize = True
        Me.lblvihecleName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvihecleName.ForeColor = System.Drawing.Color.Navy
        Me.lblvihecleName.Location = New System.Drawing.Point(16, 210)
        Me.lblvihecleName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblvihecleName.Name = "lblvihecleName"
        Me.lblvihecleName.Size = New System.Drawing.Size(124, 18)
        Me.lblvihecleName.TabIndex = 67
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
        Me.cmbUserName.Location = New System.Drawing.Point(723, 175)
        Me.cmbUserName.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbUserName.Name = "cmbUserName"
        Me.cmbUserName.Size = New System.Drawing.Size(265, 33)
        Me.cmbUserName.TabIndex = 94
        '
        'lbl_Field01_Name
        '
        Me.lbl_Field01_Name.AutoSize = True
        Me.lbl_Field01_Name.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field01_Name.ForeColor = System.Drawing.Color.Navy
        Me.lbl_Field01_Name.Location = New System.Drawing.Point(16, 249)
        Me.lbl_Field01_Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Field01_Name.Name = "lbl_Field01_Name"
        Me.lbl_Field01_Name.Size = New System.Drawing.Size(133, 18)
        Me.lbl_Field01_Name.TabIndex = 69
        Me.lbl_Field01_Name.Text = "Field01_Name:"
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.ForeColor = System.Drawing.Color.Navy
        Me.lblUserName.Location = New System.Drawing.Point(556, 182)
        Me.lblUserName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(110, 18)
        Me.lblUserName.TabIndex = 93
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
        Me.cmbTime_type.Location = New System.Drawing.Point(723, 55)
        Me.cmbTime_type.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbTime_type.Name = "cmbTime_type"
        Me.cmbTime_type.Size = New System.Drawing.Size(265, 33)
        Me.cmbTime_type.TabIndex = 88
        '
        'lbl_Field02_Name
        '
        Me.lbl_Field02_Name.AutoSize = True
        Me.lbl_Field02_Name.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field02_Name.ForeColor = System.Drawing.Color.Navy
        Me.lbl_Field02_Name.Location = New System.Drawing.Point(16, 287)
        Me.lbl_Field02_Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Field02_Name.Name = "lbl_Field02_Name"
        Me.lbl_Field02_Name.Size = New System.Drawing.Size(127, 18)
        Me.lbl_Field02_Name.TabIndex = 71
        Me.lbl_Field02_Name.Text = "Field02 Name:"
        '
        'DtpTo_time
        '
        Me.DtpTo_time.CustomFormat = "HH:mm:ss"
        Me.DtpTo_time.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpTo_time.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpTo_time.Location = New System.Drawing.Point(419, 52)
        Me.DtpTo_time.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DtpTo_time.Name = "DtpTo_time"
        Me.DtpTo_time.Size = New System.Drawing.Size(121, 26)
        Me.DtpTo_time.TabIndex = 60
        '
        'lbl_Field03_Name
        '
        Me.lbl_Field03_Name.AutoSize = True
        Me.lbl_Field03_Name.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field03_Name.ForeColor = System.Drawing.Color.Navy
        Me.lbl_Field03_Name.Location = New System.Drawing.Point(16, 325)
        Me.lbl_Field03_Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Field03_Name.Name = "lbl_Field03_Name"
        Me.lbl_Field03_Name.Size = New System.Drawing.Size(127, 18)
        Me.lbl_Field03_Name.TabIndex = 73
        Me.lbl_Field03_Name.Text = "Field03 Name:"
        '
        'DtpFrom_Time
        '
        Me.DtpFrom_Time.Checked = False
        Me.DtpFrom_Time.CustomFormat = "HH:mm:ss"
        Me.DtpFrom_Time.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpFrom_Time.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpFrom_Time.Location = New System.Drawing.Point(184, 52)
        Me.DtpFrom_Time.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DtpFrom_Time.Name = "DtpFrom_Time"
        Me.DtpFrom_Time.ShowCheckBox = True
        Me.DtpFrom_Time.Size = New System.Drawing.Size(131, 26)
        Me.DtpFrom_Time.TabIndex = 58
        '
        'lblFronSlipNo
        '
        Me.lblFronSlipNo.AutoSize = True
        Me.lblFronSlipNo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFronSlipNo.ForeColor = System.Drawing.Color.Navy
        Me.lblFronSlipNo.Location = New System.Drawing.Point(16, 362)
        Me.lblFronSlipNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFronSlipNo.Name = "lblFronSlipNo"
        Me.lblFronSlipNo.Size = New System.Drawing.Size(118, 18)
        Me.lblFronSlipNo.TabIndex = 75
        Me.lblFronSlipNo.Text = "F&rom Slip No:"
        '
        'lblTime_type
        '
        Me.lblTime_type.AutoSize = True
        Me.lblTime_type.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime_type.ForeColor = System.Drawing.Color.Navy
        Me.lblTime_type.Location = New System.Drawing.Point(556, 64)
        Me.lblTime_type.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTime_type.Name = "lblTime_type"
        Me.lblTime_type.Size = New System.Drawing.Size(104, 18)
        Me.lblTime_type.TabIndex = 87
        Me.lblTime_type.Text = "Time Type :"
        '
        'lblToSlipNo
        '
        Me.lblToSlipNo.AutoSize = True
        Me.lblToSlipNo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToSlipNo.ForeColor = System.Drawing.Color.Navy
        Me.lblToSlipNo.Location = New System.Drawing.Point(312, 362)
        Me.lblToSlipNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblToSlipNo.Name = "lblToSlipNo"
        Me.lblToSlipNo.Size = New System.Drawing.Size(95, 18)
        Me.lblToSlipNo.TabIndex = 77
        Me.lblToSlipNo.Text = "&To Slip No:"
        '
        'lblTo_Time
        '
        Me.lblTo_Time.AutoSize = True
        Me.lblTo_Time.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo_Time.ForeColor = System.Drawing.Color.Navy
        Me.lblTo_Time.Location = New System.Drawing.Point(329, 57)
        Me.lblTo_Time.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTo_Time.Name = "lblTo_Time"
        Me.lblTo_Time.Size = New System.Drawing.Size(84, 18)
        Me.lblTo_Time.TabIndex = 59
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
        Me.txtFromSlipNo.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Numeric
        Me.txtFromSlipNo.Location = New System.Drawing.Point(184, 353)
        Me.txtFromSlipNo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtFromSlipNo.Name = "txtFromSlipNo"
        Me.txtFromSlipNo.Size = New System.Drawing.Size(119, 30)
        Me.txtFromSlipNo.TabIndex = 76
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
        Me.cmbItem_Name.Location = New System.Drawing.Point(184, 164)
        Me.cmbItem_Name.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbItem_Name.Name = "cmbItem_Name"
        Me.cmbItem_Name.Size = New System.Drawing.Size(356, 33)
        Me.cmbItem_Name.TabIndex = 66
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
        Me.cmbVehicleName.Location = New System.Drawing.Point(184, 202)
        Me.cmbVehicleName.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbVehicleName.Name = "cmbVehicleName"
        Me.cmbVehicleName.Size = New System.Drawing.Size(356, 33)
        Me.cmbVehicleName.TabIndex = 68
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
        Me.cmb_Field01_Name.Location = New System.Drawing.Point(184, 240)
        Me.cmb_Field01_Name.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmb_Field01_Name.Name = "cmb_Field01_Name"
        Me.cmb_Field01_Name.Size = New System.Drawing.Size(356, 33)
        Me.cmb_Field01_Name.TabIndex = 70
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
        Me.txtToSlipNo.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Numeric
        Me.txtToSlipNo.Location = New System.Drawing.Point(421, 353)
        Me.txtToSlipNo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtToSlipNo.Name = "txtToSlipNo"
        Me.txtToSlipNo.Size = New System.Drawing.Size(119, 30)
        Me.txtToSlipNo.TabIndex = 78
        '
        'lblFrom_Time
        '
        Me.lblFrom_Time.AutoSize = True
        Me.lblFrom_Time.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom_Time.ForeColor = System.Drawing.Color.Navy
        Me.lblFrom_Time.Location = New System.Drawing.Point(16, 57)
        Me.lblFrom_Time.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFrom_Time.Name = "lblFrom_Time"
        Me.lblFrom_Time.Size = New System.Drawing.Size(107, 18)
        Me.lblFrom_Time.TabIndex = 57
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
        Me.cmb_Field02_Name.Location = New System.Drawing.Point(184, 278)
        Me.cmb_Field02_Name.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmb_Field02_Name.Name = "cmb_Field02_Name"
        Me.cmb_Field02_Name.Size = New System.Drawing.Size(356, 33)
        Me.cmb_Field02_Name.TabIndex = 72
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
        Me.cmb_Field03_Name.Location = New System.Drawing.Point(184, 316)
        Me.cmb_Field03_Name.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmb_Field03_Name.Name = "cmb_Field03_Name"
        Me.cmb_Field03_Name.Size = New System.Drawing.Size(356, 33)
        Me.cmb_Field03_Name.TabIndex = 74
        '
        'FrmQuery_Report
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1372, 688)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.TrvReports)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.grpReport_View)
        Me.Controls.Add(Me.grpDesingMode)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "FrmQuery_Report"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Query Report"
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpDesingMode.ResumeLayout(False)
        Me.grpDesingMode.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlFooter.ResumeLayout(False)
        Me.grpReport_View.ResumeLayout(False)
        Me.grpReport_View.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
