Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmServerSetting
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
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.lblDataBase_Type = New System.Windows.Forms.Label()
        Me.cmbDataBase_Type = New System.Windows.Forms.ComboBox()
        Me.lblServer = New System.Windows.Forms.Label()
        Me.txtServer = New UserControlLibrery.NumericTextBox()
        Me.lblDataBase = New System.Windows.Forms.Label()
        Me.txtDataBase = New UserControlLibrery.NumericTextBox()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.cmbMode = New System.Windows.Forms.ComboBox()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.txtUser = New UserControlLibrery.NumericTextBox()
        Me.lblPass = New System.Windows.Forms.Label()
        Me.txtPass = New UserControlLibrery.NumericTextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.SystemColors.Desktop
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblHeading.ForeColor = System.Drawing.Color.White
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(420, 34)
        Me.lblHeading.Text = "Server Setting"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDataBase_Type
        '
        Me.lblDataBase_Type.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblDataBase_Type.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblDataBase_Type.Location = New System.Drawing.Point(10, 48)
        Me.lblDataBase_Type.Name = "lblDataBase_Type"
        Me.lblDataBase_Type.Size = New System.Drawing.Size(140, 20)
        Me.lblDataBase_Type.Text = "DataBase Type :"
        '
        'cmbDataBase_Type
        '
        Me.cmbDataBase_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDataBase_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.cmbDataBase_Type.Items.AddRange(New Object() {"SQL Server", "Access", "Oracle"})
        Me.cmbDataBase_Type.Location = New System.Drawing.Point(160, 44)
        Me.cmbDataBase_Type.Name = "cmbDataBase_Type"
        Me.cmbDataBase_Type.Size = New System.Drawing.Size(250, 28)
        Me.cmbDataBase_Type.TabIndex = 0
        '
        'lblServer
        '
        Me.lblServer.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblServer.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblServer.Location = New System.Drawing.Point(10, 82)
        Me.lblServer.Name = "lblServer"
        Me.lblServer.Size = New System.Drawing.Size(140, 20)
        Me.lblServer.Text = "Server Name :"
        '
        'txtServer
        '
        Me.txtServer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtServer.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtServer.Location = New System.Drawing.Point(160, 78)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(250, 26)
        Me.txtServer.TabIndex = 1
        '
        'lblDataBase
        '
        Me.lblDataBase.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblDataBase.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblDataBase.Location = New System.Drawing.Point(10, 114)
        Me.lblDataBase.Name = "lblDataBase"
        Me.lblDataBase.Size = New System.Drawing.Size(140, 20)
        Me.lblDataBase.Text = "DataBase :"
        '
        'txtDataBase
        '
        Me.txtDataBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDataBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtDataBase.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtDataBase.Location = New System.Drawing.Point(160, 110)
        Me.txtDataBase.Name = "txtDataBase"
        Me.txtDataBase.Size = New System.Drawing.Size(250, 26)
        Me.txtDataBase.TabIndex = 2
        '
        'lblMode
        '
        Me.lblMode.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblMode.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblMode.Location = New System.Drawing.Point(10, 146)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(140, 20)
        Me.lblMode.Text = "Authentication :"
        '
        'cmbMode
        '
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.cmbMode.Items.AddRange(New Object() {"Windows Authentication", "SQL Server Authentication"})
        Me.cmbMode.Location = New System.Drawing.Point(160, 142)
        Me.cmbMode.Name = "cmbMode"
        Me.cmbMode.Size = New System.Drawing.Size(250, 28)
        Me.cmbMode.TabIndex = 3
        '
        'lblUser
        '
        Me.lblUser.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblUser.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblUser.Location = New System.Drawing.Point(10, 180)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(140, 20)
        Me.lblUser.Text = "User Name :"
        '
        'txtUser
        '
        Me.txtUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtUser.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtUser.Location = New System.Drawing.Point(160, 176)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(250, 26)
        Me.txtUser.TabIndex = 4
        '
        'lblPass
        '
        Me.lblPass.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblPass.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblPass.Location = New System.Drawing.Point(10, 212)
        Me.lblPass.Name = "lblPass"
        Me.lblPass.Size = New System.Drawing.Size(140, 20)
        Me.lblPass.Text = "Password :"
        '
        'txtPass
        '
        Me.txtPass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPass.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtPass.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtPass.Location = New System.Drawing.Point(160, 208)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.Size = New System.Drawing.Size(250, 26)
        Me.txtPass.TabIndex = 5
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnSave.Location = New System.Drawing.Point(160, 248)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 30)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Save"
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnClose.Location = New System.Drawing.Point(260, 248)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 30)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "&Close"
        '
        'FrmServerSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(420, 292)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblHeading, Me.lblDataBase_Type, Me.cmbDataBase_Type, Me.lblServer, Me.txtServer, Me.lblDataBase, Me.txtDataBase, Me.lblMode, Me.cmbMode, Me.lblUser, Me.txtUser, Me.lblPass, Me.txtPass, Me.btnSave, Me.btnClose})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmServerSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Server Setting"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents lblDataBase_Type As System.Windows.Forms.Label
    Friend WithEvents cmbDataBase_Type As System.Windows.Forms.ComboBox
    Friend WithEvents lblServer As System.Windows.Forms.Label
    Friend WithEvents txtServer As UserControlLibrery.NumericTextBox
    Friend WithEvents lblDataBase As System.Windows.Forms.Label
    Friend WithEvents txtDataBase As UserControlLibrery.NumericTextBox
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents cmbMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents txtUser As UserControlLibrery.NumericTextBox
    Friend WithEvents lblPass As System.Windows.Forms.Label
    Friend WithEvents txtPass As UserControlLibrery.NumericTextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
End Namespace
