Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLicense_Type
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLicense_Type))
        Me.PnlFooter = New System.Windows.Forms.Panel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.opsSerial_Key_Licnese = New System.Windows.Forms.RadioButton()
        Me.opsDongle_Key_Licnese = New System.Windows.Forms.RadioButton()
        Me.PnlLicense_Type = New System.Windows.Forms.Panel()
        Me.PnlInstall_Driver = New System.Windows.Forms.Panel()
        Me.Pr = New System.Windows.Forms.ProgressBar()
        Me.btnUnInstall_Driver = New System.Windows.Forms.Button()
        Me.btnInstall_Driver = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.PnlFooter.SuspendLayout()
        Me.PnlLicense_Type.SuspendLayout()
        Me.PnlInstall_Driver.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlFooter
        '
        Me.PnlFooter.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.PnlFooter.BackgroundImage = CType(resources.GetObject("PnlFooter.BackgroundImage"), System.Drawing.Image)
        Me.PnlFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlFooter.Controls.Add(Me.btnClose)
        Me.PnlFooter.Controls.Add(Me.btnOK)
        Me.PnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlFooter.Location = New System.Drawing.Point(0, 265)
        Me.PnlFooter.Name = "PnlFooter"
        Me.PnlFooter.Size = New System.Drawing.Size(409, 43)
        Me.PnlFooter.TabIndex = 2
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
        Me.btnClose.Location = New System.Drawing.Point(206, 6)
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
        Me.btnOK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnOK.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Desktop
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.Location = New System.Drawing.Point(125, 6)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 28)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'opsSerial_Key_Licnese
        '
        Me.opsSerial_Key_Licnese.AutoSize = True
        Me.opsSerial_Key_Licnese.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opsSerial_Key_Licnese.ForeColor = System.Drawing.SystemColors.Desktop
        Me.opsSerial_Key_Licnese.Location = New System.Drawing.Point(55, 25)
        Me.opsSerial_Key_Licnese.Name = "opsSerial_Key_Licnese"
        Me.opsSerial_Key_Licnese.Size = New System.Drawing.Size(288, 38)
        Me.opsSerial_Key_Licnese.TabIndex = 0
        Me.opsSerial_Key_Licnese.TabStop = True
        Me.opsSerial_Key_Licnese.Text = "Serial Key Licnese"
        Me.opsSerial_Key_Licnese.UseVisualStyleBackColor = True
        '
        'opsDongle_Key_Licnese
        '
        Me.opsDongle_Key_Licnese.AutoSize = True
        Me.opsDongle_Key_Licnese.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opsDongle_Key_Licnese.ForeColor = System.Drawing.SystemColors.Desktop
        Me.opsDongle_Key_Licnese.Location = New System.Drawing.Point(55, 81)
        Me.opsDongle_Key_Licnese.Name = "opsDongle_Key_Licnese"
        Me.opsDongle_Key_Licnese.Size = New System.Drawing.Size(309, 38)
        Me.opsDongle_Key_Licnese.TabIndex = 1
        Me.opsDongle_Key_Licnese.TabStop = True
        Me.opsDongle_Key_Licnese.Text = "Dongle Key Licnese"
        Me.opsDongle_Key_Licnese.UseVisualStyleBackColor = True
        '
        'PnlLicense_Type
        '
        Me.PnlLicense_Type.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlLicense_Type.Controls.Add(Me.opsDongle_Key_Licnese)
        Me.PnlLicense_Type.Controls.Add(Me.opsSerial_Key_Licnese)
        Me.PnlLicense_Type.Location = New System.Drawing.Point(3, 38)
        Me.PnlLicense_Type.Name = "PnlLicense_Type"
        Me.PnlLicense_Type.Size = New System.Drawing.Size(402, 136)
        Me.PnlLicense_Type.TabIndex = 0
        '
        'PnlInstall_Driver
        '
        Me.PnlInstall_Driver.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlInstall_Driver.Controls.Add(Me.Pr)
        Me.PnlInstall_Driver.Controls.Add(Me.btnUnInstall_Driver)
        Me.PnlInstall_Driver.Controls.Add(Me.btnInstall_Driver)
        Me.PnlInstall_Driver.Location = New System.Drawing.Point(3, 180)
        Me.PnlInstall_Driver.Name = "PnlInstall_Driver"
        Me.PnlInstall_Driver.Size = New System.Drawing.Size(402, 83)
        Me.PnlInstall_Driver.TabIndex = 1
        Me.PnlInstall_Driver.Visible = False
        '
        'Pr
        '
        Me.Pr.Location = New System.Drawing.Point(26, 64)
        Me.Pr.Name = "Pr"
        Me.Pr.Size = New System.Drawing.Size(350, 17)
        Me.Pr.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.Pr.TabIndex = 2
        Me.Pr.Visible = False
        '
        'btnUnInstall_Driver
        '
        Me.btnUnInstall_Driver.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnInstall_Driver.Location = New System.Drawing.Point(203, 18)
        Me.btnUnInstall_Driver.Name = "btnUnInstall_Driver"
        Me.btnUnInstall_Driver.Size = New System.Drawing.Size(173, 47)
        Me.btnUnInstall_Driver.TabIndex = 1
        Me.btnUnInstall_Driver.Text = "Uninstall USB Driver"
        Me.btnUnInstall_Driver.UseVisualStyleBackColor = True
        '
        'btnInstall_Driver
        '
        Me.btnInstall_Driver.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInstall_Driver.Location = New System.Drawing.Point(24, 18)
        Me.btnInstall_Driver.Name = "btnInstall_Driver"
        Me.btnInstall_Driver.Size = New System.Drawing.Size(173, 47)
        Me.btnInstall_Driver.TabIndex = 0
        Me.btnInstall_Driver.Text = "Install USB Driver"
        Me.btnInstall_Driver.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.lblHeading)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(409, 34)
        Me.Panel2.TabIndex = 14
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.Transparent
        Me.lblHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblHeading.ForeColor = System.Drawing.Color.White
        Me.lblHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(409, 34)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = " License Detail"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmLicense_Type
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(409, 308)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PnlInstall_Driver)
        Me.Controls.Add(Me.PnlLicense_Type)
        Me.Controls.Add(Me.PnlFooter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLicense_Type"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "License Type"
        Me.PnlFooter.ResumeLayout(False)
        Me.PnlLicense_Type.ResumeLayout(False)
        Me.PnlLicense_Type.PerformLayout()
        Me.PnlInstall_Driver.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlFooter As System.Windows.Forms.Panel
    Friend WithEvents opsSerial_Key_Licnese As System.Windows.Forms.RadioButton
    Friend WithEvents opsDongle_Key_Licnese As System.Windows.Forms.RadioButton
    Friend WithEvents PnlLicense_Type As System.Windows.Forms.Panel
    Friend WithEvents PnlInstall_Driver As System.Windows.Forms.Panel
    Friend WithEvents btnUnInstall_Driver As System.Windows.Forms.Button
    Friend WithEvents btnInstall_Driver As System.Windows.Forms.Button
    Friend WithEvents Pr As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button

End Class
End Namespace
