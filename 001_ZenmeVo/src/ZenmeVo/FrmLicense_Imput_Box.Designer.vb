Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLicense_Imput_Box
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLicense_Imput_Box))
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.txtLicense_Key = New UserControlLibrery.NumericTextBox()
        Me.lblLicense_KEy = New System.Windows.Forms.Label()
        Me.txtSerial_Key = New UserControlLibrery.NumericTextBox()
        Me.lblSerial_Key = New System.Windows.Forms.Label()
        Me.txtCPU_Id = New UserControlLibrery.NumericTextBox()
        Me.lblCPU_Id = New System.Windows.Forms.Label()
        Me.txtMotherbord_Id = New UserControlLibrery.NumericTextBox()
        Me.lblMotherBord_Id = New System.Windows.Forms.Label()
        Me.txtMac_Add = New UserControlLibrery.NumericTextBox()
        Me.lblMAC_Add = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtHDD_No = New UserControlLibrery.NumericTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlFooter.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.BackgroundImage = CType(resources.GetObject("pnlFooter.BackgroundImage"), System.Drawing.Image)
        Me.pnlFooter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlFooter.Controls.Add(Me.btnClose)
        Me.pnlFooter.Controls.Add(Me.btnOK)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 307)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(437, 43)
        Me.pnlFooter.TabIndex = 94
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClose.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnClose.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Desktop
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(350, 7)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 28)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.Transparent
        Me.btnOK.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnOK.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnOK.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Desktop
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.Location = New System.Drawing.Point(269, 7)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 28)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.lblHeading)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(437, 48)
        Me.Panel1.TabIndex = 95
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.Transparent
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeading.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.White
        Me.lblHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(437, 48)
        Me.lblHeading.TabIndex = 47
        Me.lblHeading.Text = "  License Information"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLicense_Key
        '
        Me.txtLicense_Key.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLicense_Key.CausesValidation = False
        Me.txtLicense_Key.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicense_Key.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLicense_Key.iFormat = "###########"
        Me.txtLicense_Key.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtLicense_Key.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtLicense_Key.iMax = 0
        Me.txtLicense_Key.iMin = 0
        Me.txtLicense_Key.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.DecimalNumber
        Me.txtLicense_Key.Location = New System.Drawing.Point(125, 43)
        Me.txtLicense_Key.MaxLength = 100
        Me.txtLicense_Key.Name = "txtLicense_Key"
        Me.txtLicense_Key.Size = New System.Drawing.Size(293, 29)
        Me.txtLicense_Key.TabIndex = 115
        '
        'lblLicense_KEy
        '
        Me.lblLicense_KEy.AutoSize = True
        Me.lblLicense_KEy.BackColor = System.Drawing.Color.Transparent
        Me.lblLicense_KEy.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicense_KEy.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblLicense_KEy.Location = New System.Drawing.Point(26, 49)
        Me.lblLicense_KEy.Name = "lblLicense_KEy"
        Me.lblLicense_KEy.Size = New System.Drawing.Size(95, 14)
        Me.lblLicense_KEy.TabIndex = 114
        Me.lblLicense_KEy.Text = "License Key :"
        '
        'txtSerial_Key
        '
        Me.txtSerial_Key.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSerial_Key.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSerial_Key.CausesValidation = False
        Me.txtSerial_Key.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerial_Key.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSerial_Key.iFormat = "###########.00"
        Me.txtSerial_Key.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtSerial_Key.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtSerial_Key.iMax = 0
        Me.txtSerial_Key.iMin = 0
        Me.txtSerial_Key.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.IntegerNumber
        Me.txtSerial_Key.Location = New System.Drawing.Point(125, 8)
        Me.txtSerial_Key.MaxLength = 100
        Me.txtSerial_Key.Name = "txtSerial_Key"
        Me.txtSerial_Key.ReadOnly = True
        Me.txtSerial_Key.Size = New System.Drawing.Size(293, 29)
        Me.txtSerial_Key.TabIndex = 113
        '
        'lblSerial_Key
        '
        Me.lblSerial_Key.AutoSize = True
        Me.lblSerial_Key.BackColor = System.Drawing.Color.Transparent
        Me.lblSerial_Key.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSerial_Key.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblSerial_Key.Location = New System.Drawing.Point(32, 14)
        Me.lblSerial_Key.Name = "lblSerial_Key"
        Me.lblSerial_Key.Size = New System.Drawing.Size(84, 14)
        Me.lblSerial_Key.TabIndex = 112
        Me.lblSerial_Key.Text = "Serial Key :"
        '
        'txtCPU_Id
        '
        Me.txtCPU_Id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPU_Id.CausesValidation = False
        Me.txtCPU_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCPU_Id.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCPU_Id.iFormat = "###########.00"
        Me.txtCPU_Id.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtCPU_Id.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtCPU_Id.iMax = 0
        Me.txtCPU_Id.iMin = 0
        Me.txtCPU_Id.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.IntegerNumber
        Me.txtCPU_Id.Location = New System.Drawing.Point(126, 108)
        Me.txtCPU_Id.MaxLength = 100
        Me.txtCPU_Id.Name = "txtCPU_Id"
        Me.txtCPU_Id.ReadOnly = True
        Me.txtCPU_Id.Size = New System.Drawing.Size(293, 22)
        Me.txtCPU_Id.TabIndex = 111
        '
        'lblCPU_Id
        '
        Me.lblCPU_Id.AutoSize = True
        Me.lblCPU_Id.BackColor = System.Drawing.Color.Transparent
        Me.lblCPU_Id.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPU_Id.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblCPU_Id.Location = New System.Drawing.Point(56, 112)
        Me.lblCPU_Id.Name = "lblCPU_Id"
        Me.lblCPU_Id.Size = New System.Drawing.Size(64, 14)
        Me.lblCPU_Id.TabIndex = 110
        Me.lblCPU_Id.Text = "CPU ID :"
        '
        'txtMotherbord_Id
        '
        Me.txtMotherbord_Id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMotherbord_Id.CausesValidation = False
        Me.txtMotherbord_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotherbord_Id.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMotherbord_Id.iFormat = "###########.00"
        Me.txtMotherbord_Id.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtMotherbord_Id.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtMotherbord_Id.iMax = 0
        Me.txtMotherbord_Id.iMin = 0
        Me.txtMotherbord_Id.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.IntegerNumber
        Me.txtMotherbord_Id.Location = New System.Drawing.Point(126, 80)
        Me.txtMotherbord_Id.MaxLength = 100
        Me.txtMotherbord_Id.Name = "txtMotherbord_Id"
        Me.txtMotherbord_Id.ReadOnly = True
        Me.txtMotherbord_Id.Size = New System.Drawing.Size(293, 22)
        Me.txtMotherbord_Id.TabIndex = 109
        '
        'lblMotherBord_Id
        '
        Me.lblMotherBord_Id.AutoSize = True
        Me.lblMotherBord_Id.BackColor = System.Drawing.Color.Transparent
        Me.lblMotherBord_Id.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMotherBord_Id.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblMotherBord_Id.Location = New System.Drawing.Point(8, 84)
        Me.lblMotherBord_Id.Name = "lblMotherBord_Id"
        Me.lblMotherBord_Id.Size = New System.Drawing.Size(112, 14)
        Me.lblMotherBord_Id.TabIndex = 108
        Me.lblMotherBord_Id.Text = "Motherbord ID :"
        '
        'txtMac_Add
        '
        Me.txtMac_Add.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMac_Add.CausesValidation = False
        Me.txtMac_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMac_Add.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMac_Add.iFormat = "###########.00"
        Me.txtMac_Add.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtMac_Add.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtMac_Add.iMax = 0
        Me.txtMac_Add.iMin = 0
        Me.txtMac_Add.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.IntegerNumber
        Me.txtMac_Add.Location = New System.Drawing.Point(126, 52)
        Me.txtMac_Add.MaxLength = 100
        Me.txtMac_Add.Name = "txtMac_Add"
        Me.txtMac_Add.ReadOnly = True
        Me.txtMac_Add.Size = New System.Drawing.Size(293, 22)
        Me.txtMac_Add.TabIndex = 107
        '
        'lblMAC_Add
        '
        Me.lblMAC_Add.AutoSize = True
        Me.lblMAC_Add.BackColor = System.Drawing.Color.Transparent
        Me.lblMAC_Add.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMAC_Add.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblMAC_Add.Location = New System.Drawing.Point(21, 58)
        Me.lblMAC_Add.Name = "lblMAC_Add"
        Me.lblMAC_Add.Size = New System.Drawing.Size(99, 14)
        Me.lblMAC_Add.TabIndex = 106
        Me.lblMAC_Add.Text = "Mac Address :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(124, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(302, 13)
        Me.Label1.TabIndex = 116
        Me.Label1.Text = "Get License Key From Vendore and active Software"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.PaleGreen
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.txtLicense_Key)
        Me.Panel2.Controls.Add(Me.lblLicense_KEy)
        Me.Panel2.Controls.Add(Me.txtSerial_Key)
        Me.Panel2.Controls.Add(Me.lblSerial_Key)
        Me.Panel2.Location = New System.Drawing.Point(5, 54)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(426, 99)
        Me.Panel2.TabIndex = 117
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtHDD_No)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtCPU_Id)
        Me.GroupBox1.Controls.Add(Me.lblCPU_Id)
        Me.GroupBox1.Controls.Add(Me.txtMotherbord_Id)
        Me.GroupBox1.Controls.Add(Me.lblMotherBord_Id)
        Me.GroupBox1.Controls.Add(Me.txtMac_Add)
        Me.GroupBox1.Controls.Add(Me.lblMAC_Add)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 159)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(427, 142)
        Me.GroupBox1.TabIndex = 118
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Other Detail"
        '
        'txtHDD_No
        '
        Me.txtHDD_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHDD_No.CausesValidation = False
        Me.txtHDD_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHDD_No.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtHDD_No.iFormat = "###########.00"
        Me.txtHDD_No.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtHDD_No.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtHDD_No.iMax = 0
        Me.txtHDD_No.iMin = 0
        Me.txtHDD_No.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.IntegerNumber
        Me.txtHDD_No.Location = New System.Drawing.Point(126, 24)
        Me.txtHDD_No.MaxLength = 100
        Me.txtHDD_No.Name = "txtHDD_No"
        Me.txtHDD_No.ReadOnly = True
        Me.txtHDD_No.Size = New System.Drawing.Size(293, 22)
        Me.txtHDD_No.TabIndex = 113
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(52, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 14)
        Me.Label2.TabIndex = 112
        Me.Label2.Text = "HDD No :"
        '
        'FrmLicense_Imput_Box
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(437, 350)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlFooter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLicense_Imput_Box"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Activate Weighbridge Software License"
        Me.pnlFooter.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents txtLicense_Key As UserControlLibrery.NumericTextBox
    Friend WithEvents lblLicense_KEy As System.Windows.Forms.Label
    Friend WithEvents txtSerial_Key As UserControlLibrery.NumericTextBox
    Friend WithEvents lblSerial_Key As System.Windows.Forms.Label
    Friend WithEvents txtCPU_Id As UserControlLibrery.NumericTextBox
    Friend WithEvents lblCPU_Id As System.Windows.Forms.Label
    Friend WithEvents txtMotherbord_Id As UserControlLibrery.NumericTextBox
    Friend WithEvents lblMotherBord_Id As System.Windows.Forms.Label
    Friend WithEvents txtMac_Add As UserControlLibrery.NumericTextBox
    Friend WithEvents lblMAC_Add As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtHDD_No As UserControlLibrery.NumericTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
End Namespace
