Namespace SampleApp
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmComport_Setup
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmComport_Setup))
        Me.lblComPort = New System.Windows.Forms.Label
        Me.lblBuad_Rate = New System.Windows.Forms.Label
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt_String_Starting_Value = New UserControlLibrery.NumericTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chk_Is_Reverse_String = New System.Windows.Forms.CheckBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtDescription = New UserControlLibrery.NumericTextBox
        Me.lblData_Bit = New System.Windows.Forms.Label
        Me.txtComCode = New UserControlLibrery.NumericTextBox
        Me.lstCompPort = New System.Windows.Forms.ListBox
        Me.lblStartStringLen = New System.Windows.Forms.Label
        Me.txtDecimal_Point_In_String = New UserControlLibrery.NumericTextBox
        Me.lblStringChar_Len = New System.Windows.Forms.Label
        Me.chkIsDecimal_Point_In_String = New System.Windows.Forms.CheckBox
        Me.lblStringCharFormat = New System.Windows.Forms.Label
        Me.lblType = New System.Windows.Forms.Label
        Me.txtPort_Name = New UserControlLibrery.NumericTextBox
        Me.cmbWeighing_Type = New UserControlLibrery.ComboBoxX(Me.components)
        Me.txtStartFrom = New UserControlLibrery.NumericTextBox
        Me.txtTotal_String_Len = New UserControlLibrery.NumericTextBox
        Me.txtFormar = New UserControlLibrery.NumericTextBox
        Me.lblTotal_String_Len = New System.Windows.Forms.Label
        Me.txtChar_Len = New UserControlLibrery.NumericTextBox
        Me.cmbData_Bit = New UserControlLibrery.ComboBoxX(Me.components)
        Me.CmbBuad_Rate = New UserControlLibrery.ComboBoxX(Me.components)
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lbl_Note = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnStop = New System.Windows.Forms.Button
        Me.btnStart = New System.Windows.Forms.Button
        Me.lblMainWeigh = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmbComport = New UserControlLibrery.ComboBoxX(Me.components)
        Me.btnSelect_Com = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblDescription1 = New System.Windows.Forms.Label
        Me.lblHeading = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TLAdd = New System.Windows.Forms.ToolStripButton
        Me.TLSave = New System.Windows.Forms.ToolStripButton
        Me.TLSearch = New System.Windows.Forms.ToolStripButton
        Me.TLDelete = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.TLFirst = New System.Windows.Forms.ToolStripButton
        Me.TLPrivious = New System.Windows.Forms.ToolStripButton
        Me.TLNext = New System.Windows.Forms.ToolStripButton
        Me.TLLast = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.TLExit = New System.Windows.Forms.ToolStripButton
        Me.TL = New System.Windows.Forms.ToolStrip
        Me.pnlMain.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TL.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblComPort
        '
        Me.lblComPort.AutoSize = True
        Me.lblComPort.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComPort.Location = New System.Drawing.Point(55, 46)
        Me.lblComPort.Name = "lblComPort"
        Me.lblComPort.Size = New System.Drawing.Size(87, 16)
        Me.lblComPort.TabIndex = 2
        Me.lblComPort.Text = "&Comp Port :"
        '
        'lblBuad_Rate
        '
        Me.lblBuad_Rate.AutoSize = True
        Me.lblBuad_Rate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuad_Rate.Location = New System.Drawing.Point(56, 71)
        Me.lblBuad_Rate.Name = "lblBuad_Rate"
        Me.lblBuad_Rate.Size = New System.Drawing.Size(86, 16)
        Me.lblBuad_Rate.TabIndex = 4
        Me.lblBuad_Rate.Text = "&Buad Rate :"
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.TabControl1)
        Me.pnlMain.Controls.Add(Me.lblHeading)
        Me.pnlMain.Controls.Add(Me.TL)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(485, 440)
        Me.pnlMain.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 71)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(485, 369)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txt_String_Starting_Value)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.chk_Is_Reverse_String)
        Me.TabPage1.Controls.Add(Me.lblDescription)
        Me.TabPage1.Controls.Add(Me.txtDescription)
        Me.TabPage1.Controls.Add(Me.lblComPort)
        Me.TabPage1.Controls.Add(Me.lblBuad_Rate)
        Me.TabPage1.Controls.Add(Me.lblData_Bit)
        Me.TabPage1.Controls.Add(Me.txtComCode)
        Me.TabPage1.Controls.Add(Me.lstCompPort)
        Me.TabPage1.Controls.Add(Me.lblStartStringLen)
        Me.TabPage1.Controls.Add(Me.txtDecimal_Point_In_String)
        Me.TabPage1.Controls.Add(Me.lblStringChar_Len)
        Me.TabPage1.Controls.Add(Me.chkIsDecimal_Point_In_String)
        Me.TabPage1.Controls.Add(Me.lblStringCharFormat)
        Me.TabPage1.Controls.Add(Me.lblType)
        Me.TabPage1.Controls.Add(Me.txtPort_Name)
        Me.TabPage1.Controls.Add(Me.cmbWeighing_Type)
        Me.TabPage1.Controls.Add(Me.txtStartFrom)
        Me.TabPage1.Controls.Add(Me.txtTotal_String_Len)
        Me.TabPage1.Controls.Add(Me.txtFormar)
        Me.TabPage1.Controls.Add(Me.lblTotal_String_Len)
        Me.TabPage1.Controls.Add(Me.txtChar_Len)
        Me.TabPage1.Controls.Add(Me.cmbData_Bit)
        Me.TabPage1.Controls.Add(Me.CmbBuad_Rate)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(477, 343)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Setting"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(378, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 70)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Available COM No Display in Box, Please Click on Releted COM No."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txt_String_Starting_Value
        '
        Me.txt_String_Starting_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_String_Starting_Value.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_String_Starting_Value.iFormat = "###########.00"
        Me.txt_String_Starting_Value.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txt_String_Starting_Value.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txt_String_Starting_Value.iMax = 0
        Me.txt_String_Starting_Value.iMin = 0
        Me.txt_String_Starting_Value.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.CharaterText
        Me.txt_String_Starting_Value.Location = New System.Drawing.Point(148, 264)
        Me.txt_String_Starting_Value.MaxLength = 15
        Me.txt_String_Starting_Value.Name = "txt_String_Starting_Value"
        Me.txt_String_Starting_Value.Size = New System.Drawing.Size(137, 22)
        Me.txt_String_Starting_Value.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 267)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(157, 16)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "String Starting Value :"
        '
        'chk_Is_Reverse_String
        '
        Me.chk_Is_Reverse_String.AutoSize = True
        Me.chk_Is_Reverse_String.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Is_Reverse_String.Location = New System.Drawing.Point(148, 316)
        Me.chk_Is_Reverse_String.Name = "chk_Is_Reverse_String"
        Me.chk_Is_Reverse_String.Size = New System.Drawing.Size(134, 18)
        Me.chk_Is_Reverse_String.TabIndex = 25
        Me.chk_Is_Reverse_String.Text = "Is Reverse String"
        Me.chk_Is_Reverse_String.UseVisualStyleBackColor = True
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.Location = New System.Drawing.Point(50, 18)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(92, 16)
        Me.lblDescription.TabIndex = 0
        Me.lblDescription.Text = "Description :"
        '
        'txtDescription
        '
        Me.txtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDescription.iFormat = "###########.00"
        Me.txtDescription.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtDescription.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtDescription.iMax = 0
        Me.txtDescription.iMin = 0
        Me.txtDescription.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.CharaterText
        Me.txtDescription.Location = New System.Drawing.Point(148, 15)
        Me.txtDescription.MaxLength = 30
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(229, 22)
        Me.txtDescription.TabIndex = 1
        '
        'lblData_Bit
        '
        Me.lblData_Bit.AutoSize = True
        Me.lblData_Bit.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData_Bit.Location = New System.Drawing.Point(63, 98)
        Me.lblData_Bit.Name = "lblData_Bit"
        Me.lblData_Bit.Size = New System.Drawing.Size(79, 16)
        Me.lblData_Bit.TabIndex = 8
        Me.lblData_Bit.Text = "&Data Bits :"
        '
        'txtComCode
        '
        Me.txtComCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComCode.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtComCode.iFormat = "###########.00"
        Me.txtComCode.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtComCode.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtComCode.iMax = 0
        Me.txtComCode.iMin = 0
        Me.txtComCode.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.CharaterText
        Me.txtComCode.Location = New System.Drawing.Point(288, 154)
        Me.txtComCode.Name = "txtComCode"
        Me.txtComCode.Size = New System.Drawing.Size(38, 22)
        Me.txtComCode.TabIndex = 13
        Me.txtComCode.Visible = False
        '
        'lstCompPort
        '
        Me.lstCompPort.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lstCompPort.FormattingEnabled = True
        Me.lstCompPort.Location = New System.Drawing.Point(292, 43)
        Me.lstCompPort.Name = "lstCompPort"
        Me.lstCompPort.Size = New System.Drawing.Size(85, 69)
        Me.lstCompPort.TabIndex = 6
        '
        'lblStartStringLen
        '
        Me.lblStartStringLen.AutoSize = True
        Me.lblStartStringLen.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartStringLen.Location = New System.Drawing.Point(15, 185)
        Me.lblStartStringLen.Name = "lblStartStringLen"
        Me.lblStartStringLen.Size = New System.Drawing.Size(127, 16)
        Me.lblStartStringLen.TabIndex = 15
        Me.lblStartStringLen.Text = "&Start String Char:"
        '
        'txtDecimal_Point_In_String
        '
        Me.txtDecimal_Point_In_String.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDecimal_Point_In_String.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDecimal_Point_In_String.iFormat = "#####"
        Me.txtDecimal_Point_In_String.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtDecimal_Point_In_String.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtDecimal_Point_In_String.iMax = 0
        Me.txtDecimal_Point_In_String.iMin = 0
        Me.txtDecimal_Point_In_String.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.NummaricText
        Me.txtDecimal_Point_In_String.Location = New System.Drawing.Point(350, 289)
        Me.txtDecimal_Point_In_String.MaxLength = 2
        Me.txtDecimal_Point_In_String.Name = "txtDecimal_Point_In_String"
        Me.txtDecimal_Point_In_String.Size = New System.Drawing.Size(27, 22)
        Me.txtDecimal_Point_In_String.TabIndex = 24
        '
        'lblStringChar_Len
        '
        Me.lblStringChar_Len.AutoSize = True
        Me.lblStringChar_Len.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStringChar_Len.Location = New System.Drawing.Point(21, 212)
        Me.lblStringChar_Len.Name = "lblStringChar_Len"
        Me.lblStringChar_Len.Size = New System.Drawing.Size(121, 16)
        Me.lblStringChar_Len.TabIndex = 17
        Me.lblStringChar_Len.Text = "&String Char Len :"
        '
        'chkIsDecimal_Point_In_String
        '
        Me.chkIsDecimal_Point_In_String.AutoSize = True
        Me.chkIsDecimal_Point_In_String.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsDecimal_Point_In_String.Location = New System.Drawing.Point(148, 292)
        Me.chkIsDecimal_Point_In_String.Name = "chkIsDecimal_Point_In_String"
        Me.chkIsDecimal_Point_In_String.Size = New System.Drawing.Size(184, 18)
        Me.chkIsDecimal_Point_In_String.TabIndex = 23
        Me.chkIsDecimal_Point_In_String.Text = "Is Decimal Point In String"
        Me.chkIsDecimal_Point_In_String.UseVisualStyleBackColor = True
        '
        'lblStringCharFormat
        '
        Me.lblStringCharFormat.AutoSize = True
        Me.lblStringCharFormat.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStringCharFormat.Location = New System.Drawing.Point(77, 239)
        Me.lblStringCharFormat.Name = "lblStringCharFormat"
        Me.lblStringCharFormat.Size = New System.Drawing.Size(65, 16)
        Me.lblStringCharFormat.TabIndex = 19
        Me.lblStringCharFormat.Text = "&Format :"
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.Location = New System.Drawing.Point(26, 128)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(116, 16)
        Me.lblType.TabIndex = 10
        Me.lblType.Text = "&Weighing Type :"
        '
        'txtPort_Name
        '
        Me.txtPort_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPort_Name.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPort_Name.iFormat = "###########.00"
        Me.txtPort_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtPort_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtPort_Name.iMax = 0
        Me.txtPort_Name.iMin = 0
        Me.txtPort_Name.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.CharaterText
        Me.txtPort_Name.Location = New System.Drawing.Point(148, 42)
        Me.txtPort_Name.MaxLength = 6
        Me.txtPort_Name.Name = "txtPort_Name"
        Me.txtPort_Name.Size = New System.Drawing.Size(138, 22)
        Me.txtPort_Name.TabIndex = 3
        '
        'cmbWeighing_Type
        '
        Me.cmbWeighing_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWeighing_Type.FormattingEnabled = True
        Me.cmbWeighing_Type.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbWeighing_Type.iIsFiler = False
        Me.cmbWeighing_Type.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbWeighing_Type.Items.AddRange(New Object() {"WeighBridge", "Weighing Scale"})
        Me.cmbWeighing_Type.Location = New System.Drawing.Point(148, 125)
        Me.cmbWeighing_Type.MaxLength = 20
        Me.cmbWeighing_Type.Name = "cmbWeighing_Type"
        Me.cmbWeighing_Type.Size = New System.Drawing.Size(178, 24)
        Me.cmbWeighing_Type.TabIndex = 11
        '
        'txtStartFrom
        '
        Me.txtStartFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStartFrom.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStartFrom.iFormat = "#####"
        Me.txtStartFrom.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtStartFrom.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtStartFrom.iMax = 0
        Me.txtStartFrom.iMin = 0
        Me.txtStartFrom.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.NummaricText
        Me.txtStartFrom.Location = New System.Drawing.Point(148, 182)
        Me.txtStartFrom.MaxLength = 3
        Me.txtStartFrom.Name = "txtStartFrom"
        Me.txtStartFrom.Size = New System.Drawing.Size(138, 22)
        Me.txtStartFrom.TabIndex = 16
        '
        'txtTotal_String_Len
        '
        Me.txtTotal_String_Len.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_String_Len.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTotal_String_Len.iFormat = "####"
        Me.txtTotal_String_Len.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtTotal_String_Len.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtTotal_String_Len.iMax = 0
        Me.txtTotal_String_Len.iMin = 0
        Me.txtTotal_String_Len.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.NummaricText
        Me.txtTotal_String_Len.Location = New System.Drawing.Point(148, 155)
        Me.txtTotal_String_Len.MaxLength = 3
        Me.txtTotal_String_Len.Name = "txtTotal_String_Len"
        Me.txtTotal_String_Len.Size = New System.Drawing.Size(137, 22)
        Me.txtTotal_String_Len.TabIndex = 14
        '
        'txtFormar
        '
        Me.txtFormar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormar.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormar.iFormat = "###########.00"
        Me.txtFormar.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtFormar.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtFormar.iMax = 0
        Me.txtFormar.iMin = 0
        Me.txtFormar.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.CharaterText
        Me.txtFormar.Location = New System.Drawing.Point(148, 236)
        Me.txtFormar.MaxLength = 15
        Me.txtFormar.Name = "txtFormar"
        Me.txtFormar.Size = New System.Drawing.Size(137, 22)
        Me.txtFormar.TabIndex = 20
        '
        'lblTotal_String_Len
        '
        Me.lblTotal_String_Len.AutoSize = True
        Me.lblTotal_String_Len.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal_String_Len.Location = New System.Drawing.Point(22, 158)
        Me.lblTotal_String_Len.Name = "lblTotal_String_Len"
        Me.lblTotal_String_Len.Size = New System.Drawing.Size(120, 16)
        Me.lblTotal_String_Len.TabIndex = 12
        Me.lblTotal_String_Len.Text = "&Total String Len:"
        '
        'txtChar_Len
        '
        Me.txtChar_Len.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChar_Len.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtChar_Len.iFormat = "#####"
        Me.txtChar_Len.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtChar_Len.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtChar_Len.iMax = 0
        Me.txtChar_Len.iMin = 0
        Me.txtChar_Len.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.NummaricText
        Me.txtChar_Len.Location = New System.Drawing.Point(148, 209)
        Me.txtChar_Len.MaxLength = 3
        Me.txtChar_Len.Name = "txtChar_Len"
        Me.txtChar_Len.Size = New System.Drawing.Size(137, 22)
        Me.txtChar_Len.TabIndex = 18
        '
        'cmbData_Bit
        '
        Me.cmbData_Bit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbData_Bit.FormattingEnabled = True
        Me.cmbData_Bit.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbData_Bit.iIsFiler = False
        Me.cmbData_Bit.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbData_Bit.Items.AddRange(New Object() {"8", "7", "4", "2", "1"})
        Me.cmbData_Bit.Location = New System.Drawing.Point(148, 95)
        Me.cmbData_Bit.Name = "cmbData_Bit"
        Me.cmbData_Bit.Size = New System.Drawing.Size(138, 24)
        Me.cmbData_Bit.TabIndex = 9
        '
        'CmbBuad_Rate
        '
        Me.CmbBuad_Rate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbBuad_Rate.FormattingEnabled = True
        Me.CmbBuad_Rate.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.CmbBuad_Rate.iIsFiler = False
        Me.CmbBuad_Rate.iLostFoucsColor = System.Drawing.Color.Empty
        Me.CmbBuad_Rate.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600"})
        Me.CmbBuad_Rate.Location = New System.Drawing.Point(148, 68)
        Me.CmbBuad_Rate.Name = "CmbBuad_Rate"
        Me.CmbBuad_Rate.Size = New System.Drawing.Size(138, 24)
        Me.CmbBuad_Rate.TabIndex = 5
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lbl_Note)
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Controls.Add(Me.lblDescription1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(477, 343)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Test Comport"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lbl_Note
        '
        Me.lbl_Note.AutoSize = True
        Me.lbl_Note.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Note.ForeColor = System.Drawing.Color.Red
        Me.lbl_Note.Location = New System.Drawing.Point(3, 322)
        Me.lbl_Note.Name = "lbl_Note"
        Me.lbl_Note.Size = New System.Drawing.Size(42, 13)
        Me.lbl_Note.TabIndex = 3
        Me.lbl_Note.Text = "Note :"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btnStop)
        Me.Panel2.Controls.Add(Me.btnStart)
        Me.Panel2.Controls.Add(Me.lblMainWeigh)
        Me.Panel2.Location = New System.Drawing.Point(112, 196)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(202, 89)
        Me.Panel2.TabIndex = 2
        '
        'btnStop
        '
        Me.btnStop.Location = New System.Drawing.Point(104, 50)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(76, 28)
        Me.btnStop.TabIndex = 2
        Me.btnStop.Text = "Stop"
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(22, 50)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(76, 28)
        Me.btnStart.TabIndex = 1
        Me.btnStart.Text = "Start"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'lblMainWeigh
        '
        Me.lblMainWeigh.BackColor = System.Drawing.Color.White
        Me.lblMainWeigh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMainWeigh.Font = New System.Drawing.Font("Times New Roman", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMainWeigh.ForeColor = System.Drawing.Color.Black
        Me.lblMainWeigh.Location = New System.Drawing.Point(21, 13)
        Me.lblMainWeigh.Name = "lblMainWeigh"
        Me.lblMainWeigh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblMainWeigh.Size = New System.Drawing.Size(159, 34)
        Me.lblMainWeigh.TabIndex = 0
        Me.lblMainWeigh.Text = "0.0"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cmbComport)
        Me.Panel1.Controls.Add(Me.btnSelect_Com)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(112, 13)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(202, 70)
        Me.Panel1.TabIndex = 0
        '
        'cmbComport
        '
        Me.cmbComport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbComport.FormattingEnabled = True
        Me.cmbComport.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbComport.iIsFiler = False
        Me.cmbComport.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbComport.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600"})
        Me.cmbComport.Location = New System.Drawing.Point(26, 35)
        Me.cmbComport.Name = "cmbComport"
        Me.cmbComport.Size = New System.Drawing.Size(107, 24)
        Me.cmbComport.TabIndex = 1
        '
        'btnSelect_Com
        '
        Me.btnSelect_Com.Location = New System.Drawing.Point(139, 35)
        Me.btnSelect_Com.Name = "btnSelect_Com"
        Me.btnSelect_Com.Size = New System.Drawing.Size(45, 28)
        Me.btnSelect_Com.TabIndex = 2
        Me.btnSelect_Com.Text = "Select"
        Me.btnSelect_Com.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(23, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select &Comp Port :"
        '
        'lblDescription1
        '
        Me.lblDescription1.AutoSize = True
        Me.lblDescription1.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDescription1.Location = New System.Drawing.Point(113, 117)
        Me.lblDescription1.Name = "lblDescription1"
        Me.lblDescription1.Size = New System.Drawing.Size(184, 29)
        Me.lblDescription1.TabIndex = 1
        Me.lblDescription1.Text = "Description :"
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.lblHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeading.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.Image = CType(resources.GetObject("lblHeading.Image"), System.Drawing.Image)
        Me.lblHeading.Location = New System.Drawing.Point(0, 39)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(485, 32)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Comport Setup"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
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
        'TL
        '
        Me.TL.AutoSize = False
        Me.TL.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.TL.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TLAdd, Me.TLSave, Me.TLSearch, Me.TLDelete, Me.ToolStripSeparator2, Me.TLFirst, Me.TLPrivious, Me.TLNext, Me.TLLast, Me.ToolStripSeparator3, Me.TLExit})
        Me.TL.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.TL.Location = New System.Drawing.Point(0, 0)
        Me.TL.Name = "TL"
        Me.TL.Size = New System.Drawing.Size(485, 39)
        Me.TL.TabIndex = 0
        Me.TL.Text = "ToolStrip"
        '
        'FrmComport_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(485, 440)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmComport_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Comport Setup"
        Me.pnlMain.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TL.ResumeLayout(False)
        Me.TL.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblComPort As System.Windows.Forms.Label
    Friend WithEvents lblBuad_Rate As System.Windows.Forms.Label
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents lblData_Bit As System.Windows.Forms.Label
    Friend WithEvents lstCompPort As System.Windows.Forms.ListBox
    Friend WithEvents lblStartStringLen As System.Windows.Forms.Label
    Friend WithEvents lblStringChar_Len As System.Windows.Forms.Label
    Friend WithEvents lblStringCharFormat As System.Windows.Forms.Label
    Friend WithEvents txtPort_Name As UserControlLibrery.NumericTextBox
    Friend WithEvents txtStartFrom As UserControlLibrery.NumericTextBox
    Friend WithEvents txtFormar As UserControlLibrery.NumericTextBox
    Friend WithEvents txtChar_Len As UserControlLibrery.NumericTextBox
    Friend WithEvents CmbBuad_Rate As UserControlLibrery.ComboBoxX
    Friend WithEvents cmbData_Bit As UserControlLibrery.ComboBoxX
    Friend WithEvents txtTotal_String_Len As UserControlLibrery.NumericTextBox
    Friend WithEvents lblTotal_String_Len As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cmbWeighing_Type As UserControlLibrery.ComboBoxX
    Friend WithEvents txtDecimal_Point_In_String As UserControlLibrery.NumericTextBox
    Friend WithEvents chkIsDecimal_Point_In_String As System.Windows.Forms.CheckBox
    Friend WithEvents lblMainWeigh As System.Windows.Forms.Label
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents txtComCode As UserControlLibrery.NumericTextBox
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cmbComport As UserControlLibrery.ComboBoxX
    Friend WithEvents btnSelect_Com As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As UserControlLibrery.NumericTextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblDescription1 As System.Windows.Forms.Label
    Friend WithEvents chk_Is_Reverse_String As System.Windows.Forms.CheckBox
    Friend WithEvents txt_String_Starting_Value As UserControlLibrery.NumericTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_Note As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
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
