Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmChange_User_Password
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmChange_User_Password))
        Me.PnlFooter = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.txtPassword = New UserControlLibrery.NumericTextBox()
        Me.lblNew_Pass = New System.Windows.Forms.Label()
        Me.txtRepeat_Pass = New UserControlLibrery.NumericTextBox()
        Me.lblRepeat_PAss = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.txtOld_Pass = New UserControlLibrery.NumericTextBox()
        Me.lblOld_Password = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PnlFooter.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlFooter
        '
        Me.PnlFooter.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.PnlFooter.BackgroundImage = CType(resources.GetObject("PnlFooter.BackgroundImage"), System.Drawing.Image)
        Me.PnlFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlFooter.Controls.Add(Me.btnOK)
        Me.PnlFooter.Controls.Add(Me.btnClose)
        Me.PnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlFooter.Location = New System.Drawing.Point(0, 137)
        Me.PnlFooter.Name = "PnlFooter"
        Me.PnlFooter.Size = New System.Drawing.Size(347, 43)
        Me.PnlFooter.TabIndex = 6
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.Transparent
        Me.btnOK.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnOK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnOK.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Desktop
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.Location = New System.Drawing.Point(94, 7)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 28)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = False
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
        Me.btnClose.Location = New System.Drawing.Point(175, 6)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 28)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'txtPassword
        '
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtPassword.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPassword.iFormat = "###########.00"
        Me.txtPassword.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtPassword.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtPassword.iMax = 0L
        Me.txtPassword.iMin = 0L
        Me.txtPassword.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer_Type
        Me.txtPassword.Location = New System.Drawing.Point(158, 72)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(179, 26)
        Me.txtPassword.TabIndex = 3
        '
        'lblNew_Pass
        '
        Me.lblNew_Pass.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblNew_Pass.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblNew_Pass.Location = New System.Drawing.Point(65, 77)
        Me.lblNew_Pass.Name = "lblNew_Pass"
        Me.lblNew_Pass.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblNew_Pass.Size = New System.Drawing.Size(87, 16)
        Me.lblNew_Pass.TabIndex = 2
        Me.lblNew_Pass.Text = "&Password"
        Me.lblNew_Pass.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblNew_Pass, "Password")
        '
        'txtRepeat_Pass
        '
        Me.txtRepeat_Pass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRepeat_Pass.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtRepeat_Pass.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRepeat_Pass.iFormat = "###########"
        Me.txtRepeat_Pass.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtRepeat_Pass.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtRepeat_Pass.iMax = 0L
        Me.txtRepeat_Pass.iMin = 0L
        Me.txtRepeat_Pass.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer_Type
        Me.txtRepeat_Pass.Location = New System.Drawing.Point(158, 104)
        Me.txtRepeat_Pass.Name = "txtRepeat_Pass"
        Me.txtRepeat_Pass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtRepeat_Pass.Size = New System.Drawing.Size(179, 26)
        Me.txtRepeat_Pass.TabIndex = 5
        '
        'lblRepeat_PAss
        '
        Me.lblRepeat_PAss.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblRepeat_PAss.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblRepeat_PAss.Location = New System.Drawing.Point(4, 109)
        Me.lblRepeat_PAss.Name = "lblRepeat_PAss"
        Me.lblRepeat_PAss.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblRepeat_PAss.Size = New System.Drawing.Size(148, 16)
        Me.lblRepeat_PAss.TabIndex = 4
        Me.lblRepeat_PAss.Text = "&Confirm Password"
        Me.lblRepeat_PAss.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblRepeat_PAss, "Confirm Password")
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.lblHeading)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(347, 34)
        Me.Panel2.TabIndex = 0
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
        Me.lblHeading.Size = New System.Drawing.Size(347, 34)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Password"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtOld_Pass
        '
        Me.txtOld_Pass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOld_Pass.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtOld_Pass.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOld_Pass.iFormat = "###########.00"
        Me.txtOld_Pass.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtOld_Pass.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtOld_Pass.iMax = 0L
        Me.txtOld_Pass.iMin = 0L
        Me.txtOld_Pass.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer_Type
        Me.txtOld_Pass.Location = New System.Drawing.Point(158, 40)
        Me.txtOld_Pass.Name = "txtOld_Pass"
        Me.txtOld_Pass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtOld_Pass.Size = New System.Drawing.Size(179, 26)
        Me.txtOld_Pass.TabIndex = 1
        '
        'lblOld_Password
        '
        Me.lblOld_Password.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblOld_Password.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblOld_Password.Location = New System.Drawing.Point(37, 45)
        Me.lblOld_Password.Name = "lblOld_Password"
        Me.lblOld_Password.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOld_Password.Size = New System.Drawing.Size(115, 21)
        Me.lblOld_Password.TabIndex = 0
        Me.lblOld_Password.Text = "Old Password"
        Me.lblOld_Password.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblOld_Password, "Old Password")
        '
        'FrmChange_User_Password
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(347, 180)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtRepeat_Pass)
        Me.Controls.Add(Me.lblRepeat_PAss)
        Me.Controls.Add(Me.PnlFooter)
        Me.Controls.Add(Me.txtOld_Pass)
        Me.Controls.Add(Me.lblOld_Password)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblNew_Pass)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmChange_User_Password"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Password"
        Me.PnlFooter.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PnlFooter As System.Windows.Forms.Panel
    Friend WithEvents txtPassword As UserControlLibrery.NumericTextBox
    Friend WithEvents lblNew_Pass As System.Windows.Forms.Label
    Friend WithEvents txtRepeat_Pass As UserControlLibrery.NumericTextBox
    Friend WithEvents lblRepeat_PAss As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents txtOld_Pass As UserControlLibrery.NumericTextBox
    Friend WithEvents lblOld_Password As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
End Namespace
