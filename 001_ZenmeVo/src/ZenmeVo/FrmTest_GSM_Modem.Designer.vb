Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTest_GSM_Modem
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTest_GSM_Modem))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.txtMsg = New System.Windows.Forms.TextBox()
        Me.grp_sub_Comport_setup = New System.Windows.Forms.GroupBox()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.cmbPort = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbBuad_Rate = New System.Windows.Forms.ComboBox()
        Me.lblBard_rate = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnCheck_SIM_Exist = New System.Windows.Forms.Button()
        Me.btnCheck_Communication = New System.Windows.Forms.Button()
        Me.chkDisplay_Modem_Response = New System.Windows.Forms.CheckBox()
        Me.btnCheck_Signal_Strength = New System.Windows.Forms.Button()
        Me.btnGet_Buad_Rate = New System.Windows.Forms.Button()
        Me.btn_Set_Buad_Rate = New System.Windows.Forms.Button()
        Me.btnGet_Modem_Brand = New System.Windows.Forms.Button()
        Me.btnCurrent_Network = New System.Windows.Forms.Button()
        Me.btnGet_Using_Mode = New System.Windows.Forms.Button()
        Me.btnGet_Supported_Mode = New System.Windows.Forms.Button()
        Me.btnSet_GSM_Mode = New System.Windows.Forms.Button()
        Me.btnSet_IRA_Mode = New System.Windows.Forms.Button()
        Me.btnSet_Error_Description_Mode = New System.Windows.Forms.Button()
        Me.btnRead_ALL_SMS = New System.Windows.Forms.Button()
        Me.btnDelete_ALL_SMS = New System.Windows.Forms.Button()
        Me.btnGet_Model_No = New System.Windows.Forms.Button()
        Me.btnGet_Balance_SMS = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.grp_sub_Comport_setup.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.lblHeading)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(778, 27)
        Me.Panel2.TabIndex = 2
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.Transparent
        Me.lblHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.White
        Me.lblHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(778, 27)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Modem Testing"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMsg
        '
        Me.txtMsg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMsg.Location = New System.Drawing.Point(478, 26)
        Me.txtMsg.Multiline = True
        Me.txtMsg.Name = "txtMsg"
        Me.txtMsg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMsg.Size = New System.Drawing.Size(299, 477)
        Me.txtMsg.TabIndex = 3
        '
        'grp_sub_Comport_setup
        '
        Me.grp_sub_Comport_setup.Controls.Add(Me.btnConnect)
        Me.grp_sub_Comport_setup.Controls.Add(Me.cmbPort)
        Me.grp_sub_Comport_setup.Controls.Add(Me.Label4)
        Me.grp_sub_Comport_setup.Controls.Add(Me.cmbBuad_Rate)
        Me.grp_sub_Comport_setup.Controls.Add(Me.lblBard_rate)
        Me.grp_sub_Comport_setup.Location = New System.Drawing.Point(0, 33)
        Me.grp_sub_Comport_setup.Name = "grp_sub_Comport_setup"
        Me.grp_sub_Comport_setup.Size = New System.Drawing.Size(472, 50)
        Me.grp_sub_Comport_setup.TabIndex = 26
        Me.grp_sub_Comport_setup.TabStop = False
        Me.grp_sub_Comport_setup.Text = "Comport Setup"
        '
        'btnConnect
        '
        Me.btnConnect.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConnect.Location = New System.Drawing.Point(358, 15)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(108, 27)
        Me.btnConnect.TabIndex = 7
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'cmbPort
        '
        Me.cmbPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPort.FormattingEnabled = True
        Me.cmbPort.Location = New System.Drawing.Point(90, 19)
        Me.cmbPort.Name = "cmbPort"
        Me.cmbPort.Size = New System.Drawing.Size(69, 21)
        Me.cmbPort.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(13, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 18)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "COM Port :"
        '
        'cmbBuad_Rate
        '
        Me.cmbBuad_Rate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBuad_Rate.FormattingEnabled = True
        Me.cmbBuad_Rate.Items.AddRange(New Object() {"110", "300", "1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200", "230400", "460800", "921600"})
        Me.cmbBuad_Rate.Location = New System.Drawing.Point(260, 19)
        Me.cmbBuad_Rate.Name = "cmbBuad_Rate"
        Me.cmbBuad_Rate.Size = New System.Drawing.Size(69, 21)
        Me.cmbBuad_Rate.TabIndex = 3
        '
        'lblBard_rate
        '
        Me.lblBard_rate.AutoSize = True
        Me.lblBard_rate.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBard_rate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBard_rate.Location = New System.Drawing.Point(182, 20)
        Me.lblBard_rate.Name = "lblBard_rate"
        Me.lblBard_rate.Size = New System.Drawing.Size(77, 18)
        Me.lblBard_rate.TabIndex = 4
        Me.lblBard_rate.Text = "Baud Rate :"
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Location = New System.Drawing.Point(731, 25)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(29, 22)
        Me.btnClear.TabIndex = 8
        Me.btnClear.Text = "clr"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnCheck_SIM_Exist
        '
        Me.btnCheck_SIM_Exist.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheck_SIM_Exist.Location = New System.Drawing.Point(335, 118)
        Me.btnCheck_SIM_Exist.Name = "btnCheck_SIM_Exist"
        Me.btnCheck_SIM_Exist.Size = New System.Drawing.Size(131, 23)
        Me.btnCheck_SIM_Exist.TabIndex = 8
        Me.btnCheck_SIM_Exist.Text = "Check SIM Card Exist"
        Me.btnCheck_SIM_Exist.UseVisualStyleBackColor = True
        '
        'btnCheck_Communication
        '
        Me.btnCheck_Communication.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheck_Communication.Location = New System.Drawing.Point(335, 89)
        Me.btnCheck_Communication.Name = "btnCheck_Communication"
        Me.btnCheck_Communication.Size = New System.Drawing.Size(131, 23)
        Me.btnCheck_Communication.TabIndex = 27
        Me.btnCheck_Communication.Text = "Check Communication"
        Me.btnCheck_Communication.UseVisualStyleBackColor = True
        '
        'chkDisplay_Modem_Response
        '
        Me.chkDisplay_Modem_Response.AutoSize = True
        Me.chkDisplay_Modem_Response.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisplay_Modem_Response.Location = New System.Drawing.Point(4, 89)
        Me.chkDisplay_Modem_Response.Name = "chkDisplay_Modem_Response"
        Me.chkDisplay_Modem_Response.Size = New System.Drawing.Size(172, 17)
        Me.chkDisplay_Modem_Response.TabIndex = 28
        Me.chkDisplay_Modem_Response.Text = "Display Modem Response"
        Me.chkDisplay_Modem_Response.UseVisualStyleBackColor = True
        '
        'btnCheck_Signal_Strength
        '
        Me.btnCheck_Signal_Strength.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheck_Signal_Strength.Location = New System.Drawing.Point(335, 147)
        Me.btnCheck_Signal_Strength.Name = "btnCheck_Signal_Strength"
        Me.btnCheck_Signal_Strength.Size = New System.Drawing.Size(131, 23)
        Me.btnCheck_Signal_Strength.TabIndex = 29
        Me.btnCheck_Signal_Strength.Text = "Check Signal Strength"
        Me.btnCheck_Signal_Strength.UseVisualStyleBackColor = True
        '
        'btnGet_Buad_Rate
        '
        Me.btnGet_Buad_Rate.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGet_Buad_Rate.Location = New System.Drawing.Point(335, 176)
        Me.btnGet_Buad_Rate.Name = "btnGet_Buad_Rate"
        Me.btnGet_Buad_Rate.Size = New System.Drawing.Size(131, 23)
        Me.btnGet_Buad_Rate.TabIndex = 30
        Me.btnGet_Buad_Rate.Text = "Get Current Buad Rate"
        Me.btnGet_Buad_Rate.UseVisualStyleBackColor = True
        '
        'btn_Set_Buad_Rate
        '
        Me.btn_Set_Buad_Rate.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Set_Buad_Rate.Location = New System.Drawing.Point(4, 476)
        Me.btn_Set_Buad_Rate.Name = "btn_Set_Buad_Rate"
        Me.btn_Set_Buad_Rate.Size = New System.Drawing.Size(103, 23)
        Me.btn_Set_Buad_Rate.TabIndex = 31
        Me.btn_Set_Buad_Rate.Text = "Set Buad Rate"
        Me.btn_Set_Buad_Rate.UseVisualStyleBackColor = True
        '
        'btnGet_Modem_Brand
        '
        Me.btnGet_Modem_Brand.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGet_Modem_Brand.Location = New System.Drawing.Point(335, 205)
        Me.btnGet_Modem_Brand.Name = "btnGet_Modem_Brand"
        Me.btnGet_Modem_Brand.Size = New System.Drawing.Size(131, 23)
        Me.btnGet_Modem_Brand.TabIndex = 32
        Me.btnGet_Modem_Brand.Text = "Get Modem Brand"
        Me.btnGet_Modem_Brand.UseVisualStyleBackColor = True
        '
        'btnCurrent_Network
        '
        Me.btnCurrent_Network.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCurrent_Network.Location = New System.Drawing.Point(335, 263)
        Me.btnCurrent_Network.Name = "btnCurrent_Network"
        Me.btnCurrent_Network.Size = New System.Drawing.Size(131, 23)
        Me.btnCurrent_Network.TabIndex = 33
        Me.btnCurrent_Network.Text = "Get Current Network"
        Me.btnCurrent_Network.UseVisualStyleBackColor = True
        '
        'btnGet_Using_Mode
        '
        Me.btnGet_Using_Mode.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGet_Using_Mode.Location = New System.Drawing.Point(335, 292)
        Me.btnGet_Using_Mode.Name = "btnGet_Using_Mode"
        Me.btnGet_Using_Mode.Size = New System.Drawing.Size(131, 33)
        Me.btnGet_Using_Mode.TabIndex = 34
        Me.btnGet_Using_Mode.Text = "Get Currently Using Mode"
        Me.btnGet_Using_Mode.UseVisualStyleBackColor = True
        '
        'btnGet_Supported_Mode
        '
        Me.btnGet_Supported_Mode.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGet_Supported_Mode.Location = New System.Drawing.Point(335, 331)
        Me.btnGet_Supported_Mode.Name = "btnGet_Supported_Mode"
        Me.btnGet_Supported_Mode.Size = New System.Drawing.Size(131, 23)
        Me.btnGet_Supported_Mode.TabIndex = 35
        Me.btnGet_Supported_Mode.Text = "Get Supported Mode"
        Me.btnGet_Supported_Mode.UseVisualStyleBackColor = True
        '
        'btnSet_GSM_Mode
        '
        Me.btnSet_GSM_Mode.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSet_GSM_Mode.Location = New System.Drawing.Point(4, 418)
        Me.btnSet_GSM_Mode.Name = "btnSet_GSM_Mode"
        Me.btnSet_GSM_Mode.Size = New System.Drawing.Size(103, 23)
        Me.btnSet_GSM_Mode.TabIndex = 36
        Me.btnSet_GSM_Mode.Text = "Set Mode : GSM"
        Me.btnSet_GSM_Mode.UseVisualStyleBackColor = True
        '
        'btnSet_IRA_Mode
        '
        Me.btnSet_IRA_Mode.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSet_IRA_Mode.Location = New System.Drawing.Point(4, 447)
        Me.btnSet_IRA_Mode.Name = "btnSet_IRA_Mode"
        Me.btnSet_IRA_Mode.Size = New System.Drawing.Size(103, 23)
        Me.btnSet_IRA_Mode.TabIndex = 36
        Me.btnSet_IRA_Mode.Text = "Set Mode : IRA"
        Me.btnSet_IRA_Mode.UseVisualStyleBackColor = True
        '
        'btnSet_Error_Description_Mode
        '
        Me.btnSet_Error_Description_Mode.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSet_Error_Description_Mode.Location = New System.Drawing.Point(4, 379)
        Me.btnSet_Error_Description_Mode.Name = "btnSet_Error_Description_Mode"
        Me.btnSet_Error_Description_Mode.Size = New System.Drawing.Size(103, 33)
        Me.btnSet_Error_Description_Mode.TabIndex = 37
        Me.btnSet_Error_Description_Mode.Text = "Set Error Discription"
        Me.btnSet_Error_Description_Mode.UseVisualStyleBackColor = True
        '
        'btnRead_ALL_SMS
        '
        Me.btnRead_ALL_SMS.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRead_ALL_SMS.Location = New System.Drawing.Point(335, 447)
        Me.btnRead_ALL_SMS.Name = "btnRead_ALL_SMS"
        Me.btnRead_ALL_SMS.Size = New System.Drawing.Size(131, 23)
        Me.btnRead_ALL_SMS.TabIndex = 38
        Me.btnRead_ALL_SMS.Text = "Read ALL SMS"
        Me.btnRead_ALL_SMS.UseVisualStyleBackColor = True
        '
        'btnDelete_ALL_SMS
        '
        Me.btnDelete_ALL_SMS.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete_ALL_SMS.Location = New System.Drawing.Point(335, 476)
        Me.btnDelete_ALL_SMS.Name = "btnDelete_ALL_SMS"
        Me.btnDelete_ALL_SMS.Size = New System.Drawing.Size(131, 23)
        Me.btnDelete_ALL_SMS.TabIndex = 39
        Me.btnDelete_ALL_SMS.Text = "Delete ALL SMS"
        Me.btnDelete_ALL_SMS.UseVisualStyleBackColor = True
        '
        'btnGet_Model_No
        '
        Me.btnGet_Model_No.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGet_Model_No.Location = New System.Drawing.Point(335, 234)
        Me.btnGet_Model_No.Name = "btnGet_Model_No"
        Me.btnGet_Model_No.Size = New System.Drawing.Size(131, 23)
        Me.btnGet_Model_No.TabIndex = 40
        Me.btnGet_Model_No.Text = "Get Model No"
        Me.btnGet_Model_No.UseVisualStyleBackColor = True
        '
        'btnGet_Balance_SMS
        '
        Me.btnGet_Balance_SMS.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGet_Balance_SMS.Location = New System.Drawing.Point(335, 360)
        Me.btnGet_Balance_SMS.Name = "btnGet_Balance_SMS"
        Me.btnGet_Balance_SMS.Size = New System.Drawing.Size(131, 23)
        Me.btnGet_Balance_SMS.TabIndex = 41
        Me.btnGet_Balance_SMS.Text = "Get Balance  / SMS"
        Me.btnGet_Balance_SMS.UseVisualStyleBackColor = True
        '
        'FrmTest_GSM_Modem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(778, 502)
        Me.Controls.Add(Me.btnGet_Balance_SMS)
        Me.Controls.Add(Me.btnGet_Model_No)
        Me.Controls.Add(Me.btnDelete_ALL_SMS)
        Me.Controls.Add(Me.btnRead_ALL_SMS)
        Me.Controls.Add(Me.btnSet_Error_Description_Mode)
        Me.Controls.Add(Me.btnSet_IRA_Mode)
        Me.Controls.Add(Me.btnSet_GSM_Mode)
        Me.Controls.Add(Me.btnGet_Supported_Mode)
        Me.Controls.Add(Me.btnGet_Using_Mode)
        Me.Controls.Add(Me.btnCurrent_Network)
        Me.Controls.Add(Me.btnGet_Modem_Brand)
        Me.Controls.Add(Me.btn_Set_Buad_Rate)
        Me.Controls.Add(Me.btnGet_Buad_Rate)
        Me.Controls.Add(Me.btnCheck_Signal_Strength)
        Me.Controls.Add(Me.chkDisplay_Modem_Response)
        Me.Controls.Add(Me.btnCheck_Communication)
        Me.Controls.Add(Me.btnCheck_SIM_Exist)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.grp_sub_Comport_setup)
        Me.Controls.Add(Me.txtMsg)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTest_GSM_Modem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GSM Modem Testing"
        Me.Panel2.ResumeLayout(False)
        Me.grp_sub_Comport_setup.ResumeLayout(False)
        Me.grp_sub_Comport_setup.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents txtMsg As System.Windows.Forms.TextBox
    Friend WithEvents grp_sub_Comport_setup As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbBuad_Rate As System.Windows.Forms.ComboBox
    Friend WithEvents lblBard_rate As System.Windows.Forms.Label
    Friend WithEvents cmbPort As System.Windows.Forms.ComboBox
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnCheck_SIM_Exist As System.Windows.Forms.Button
    Friend WithEvents btnCheck_Communication As System.Windows.Forms.Button
    Friend WithEvents chkDisplay_Modem_Response As System.Windows.Forms.CheckBox
    Friend WithEvents btnCheck_Signal_Strength As System.Windows.Forms.Button
    Friend WithEvents btnGet_Buad_Rate As System.Windows.Forms.Button
    Friend WithEvents btn_Set_Buad_Rate As System.Windows.Forms.Button
    Friend WithEvents btnGet_Modem_Brand As System.Windows.Forms.Button
    Friend WithEvents btnCurrent_Network As System.Windows.Forms.Button
    Friend WithEvents btnGet_Using_Mode As System.Windows.Forms.Button
    Friend WithEvents btnGet_Supported_Mode As System.Windows.Forms.Button
    Friend WithEvents btnSet_GSM_Mode As System.Windows.Forms.Button
    Friend WithEvents btnSet_IRA_Mode As System.Windows.Forms.Button
    Friend WithEvents btnSet_Error_Description_Mode As System.Windows.Forms.Button
    Friend WithEvents btnRead_ALL_SMS As System.Windows.Forms.Button
    Friend WithEvents btnDelete_ALL_SMS As System.Windows.Forms.Button
    Friend WithEvents btnGet_Model_No As System.Windows.Forms.Button
    Friend WithEvents btnGet_Balance_SMS As System.Windows.Forms.Button
End Class
End Namespace
