Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDatabase_Bakup_Config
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
        Me.chk_Auto_Backup_Database_Facility = New System.Windows.Forms.CheckBox()
        Me.lbl_Source_Path = New System.Windows.Forms.Label()
        Me.txt_Auto_Backup_Source_Path = New UserControlLibrery.NumericTextBox()
        Me.lbl_Destination_Path = New System.Windows.Forms.Label()
        Me.txt_Auto_Backup_Destination_Path = New UserControlLibrery.NumericTextBox()
        Me.btn_Destination_Path = New System.Windows.Forms.Button()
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
        Me.lblHeading.Size = New System.Drawing.Size(480, 34)
        Me.lblHeading.Text = "Database Backup Config"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_Auto_Backup_Database_Facility
        '
        Me.chk_Auto_Backup_Database_Facility.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.chk_Auto_Backup_Database_Facility.Location = New System.Drawing.Point(10, 44)
        Me.chk_Auto_Backup_Database_Facility.Name = "chk_Auto_Backup_Database_Facility"
        Me.chk_Auto_Backup_Database_Facility.Size = New System.Drawing.Size(400, 24)
        Me.chk_Auto_Backup_Database_Facility.TabIndex = 0
        Me.chk_Auto_Backup_Database_Facility.Text = "Active Auto Backup DataBase Facility"
        '
        'lbl_Source_Path
        '
        Me.lbl_Source_Path.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_Source_Path.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Source_Path.Location = New System.Drawing.Point(10, 76)
        Me.lbl_Source_Path.Name = "lbl_Source_Path"
        Me.lbl_Source_Path.Size = New System.Drawing.Size(400, 20)
        Me.lbl_Source_Path.Text = "Source Path :"
        '
        'txt_Auto_Backup_Source_Path
        '
        Me.txt_Auto_Backup_Source_Path.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Auto_Backup_Source_Path.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txt_Auto_Backup_Source_Path.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txt_Auto_Backup_Source_Path.Location = New System.Drawing.Point(10, 98)
        Me.txt_Auto_Backup_Source_Path.Name = "txt_Auto_Backup_Source_Path"
        Me.txt_Auto_Backup_Source_Path.Size = New System.Drawing.Size(460, 26)
        Me.txt_Auto_Backup_Source_Path.TabIndex = 1
        '
        'lbl_Destination_Path
        '
        Me.lbl_Destination_Path.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_Destination_Path.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Destination_Path.Location = New System.Drawing.Point(10, 132)
        Me.lbl_Destination_Path.Name = "lbl_Destination_Path"
        Me.lbl_Destination_Path.Size = New System.Drawing.Size(400, 20)
        Me.lbl_Destination_Path.Text = "Destination Path :"
        '
        'txt_Auto_Backup_Destination_Path
        '
        Me.txt_Auto_Backup_Destination_Path.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Auto_Backup_Destination_Path.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txt_Auto_Backup_Destination_Path.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txt_Auto_Backup_Destination_Path.Location = New System.Drawing.Point(10, 154)
        Me.txt_Auto_Backup_Destination_Path.Name = "txt_Auto_Backup_Destination_Path"
        Me.txt_Auto_Backup_Destination_Path.Size = New System.Drawing.Size(460, 26)
        Me.txt_Auto_Backup_Destination_Path.TabIndex = 2
        '
        'btn_Destination_Path
        '
        Me.btn_Destination_Path.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_Destination_Path.Location = New System.Drawing.Point(10, 190)
        Me.btn_Destination_Path.Name = "btn_Destination_Path"
        Me.btn_Destination_Path.Size = New System.Drawing.Size(90, 30)
        Me.btn_Destination_Path.TabIndex = 3
        Me.btn_Destination_Path.Text = "&Browse"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnSave.Location = New System.Drawing.Point(280, 190)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 30)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "&Save"
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnClose.Location = New System.Drawing.Point(380, 190)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 30)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "&Close"
        '
        'FrmDatabase_Bakup_Config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(480, 232)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblHeading, Me.chk_Auto_Backup_Database_Facility, Me.lbl_Source_Path, Me.txt_Auto_Backup_Source_Path, Me.lbl_Destination_Path, Me.txt_Auto_Backup_Destination_Path, Me.btn_Destination_Path, Me.btnSave, Me.btnClose})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDatabase_Bakup_Config"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Database Backup Config"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents chk_Auto_Backup_Database_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Source_Path As System.Windows.Forms.Label
    Friend WithEvents txt_Auto_Backup_Source_Path As UserControlLibrery.NumericTextBox
    Friend WithEvents lbl_Destination_Path As System.Windows.Forms.Label
    Friend WithEvents txt_Auto_Backup_Destination_Path As UserControlLibrery.NumericTextBox
    Friend WithEvents btn_Destination_Path As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
End Namespace
