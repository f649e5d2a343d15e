Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUserMaster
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.lblUsrName = New System.Windows.Forms.Label()
        Me.txtUsrName = New System.Windows.Forms.TextBox()
        Me.lblUsrPassword = New System.Windows.Forms.Label()
        Me.txtUsrPassword = New System.Windows.Forms.TextBox()
        Me.lblUser_Desription = New System.Windows.Forms.Label()
        Me.txtUser_Desription = New System.Windows.Forms.TextBox()
        Me.lblUsrType = New System.Windows.Forms.Label()
        Me.cmbUsrType = New System.Windows.Forms.ComboBox()
        Me.lblPassword_Auto_Expire = New System.Windows.Forms.Label()
        Me.dtpPassword_Auto_Expire = New System.Windows.Forms.DateTimePicker()
        Me.chkActive_Edit = New System.Windows.Forms.CheckBox()
        Me.chkActive_Delete = New System.Windows.Forms.CheckBox()
        Me.chkActive_Print = New System.Windows.Forms.CheckBox()
        Me.chkActive_Manual_Weight_Entry = New System.Windows.Forms.CheckBox()
        Me.btnQuery_Report_Right = New System.Windows.Forms.Button()
        Me.lblForm_Right = New System.Windows.Forms.Label()
        Me.dgvRights = New System.Windows.Forms.DataGridView()
        Me.colFormKey = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colForm_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRightAdd = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colRightEdit = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colRightDelete = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colRightView = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.lblReport_Right = New System.Windows.Forms.Label()
        Me.trvReport_Right = New System.Windows.Forms.TreeView()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvRights, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel2.Controls.Add(Me.lblHeading)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(850, 34)
        Me.Panel2.TabIndex = 0
        '
        'lblHeading
        '
        Me.lblHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblHeading.ForeColor = System.Drawing.Color.White
        Me.lblHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(850, 34)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "User Master"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUsrName
        '
        Me.lblUsrName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblUsrName.Location = New System.Drawing.Point(10, 54)
        Me.lblUsrName.Name = "lblUsrName"
        Me.lblUsrName.Size = New System.Drawing.Size(140, 16)
        Me.lblUsrName.TabIndex = 0
        Me.lblUsrName.Text = "User Name "
        Me.lblUsrName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUsrName
        '
        Me.txtUsrName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtUsrName.Location = New System.Drawing.Point(156, 50)
        Me.txtUsrName.MaxLength = 50
        Me.txtUsrName.Name = "txtUsrName"
        Me.txtUsrName.Size = New System.Drawing.Size(220, 26)
        Me.txtUsrName.TabIndex = 1
        '
        'lblUsrPassword
        '
        Me.lblUsrPassword.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblUsrPassword.Location = New System.Drawing.Point(10, 88)
        Me.lblUsrPassword.Name = "lblUsrPassword"
        Me.lblUsrPassword.Size = New System.Drawing.Size(140, 16)
        Me.lblUsrPassword.TabIndex = 2
        Me.lblUsrPassword.Text = "Password "
        Me.lblUsrPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUsrPassword
        '
        Me.txtUsrPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtUsrPassword.Location = New System.Drawing.Point(156, 84)
        Me.txtUsrPassword.MaxLength = 50
        Me.txtUsrPassword.Name = "txtUsrPassword"
        Me.txtUsrPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtUsrPassword.Size = New System.Drawing.Size(220, 26)
        Me.txtUsrPassword.TabIndex = 3
        '
        'lblUser_Desription
        '
        Me.lblUser_Desription.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblUser_Desription.Location = New System.Drawing.Point(10, 122)
        Me.lblUser_Desription.Name = "lblUser_Desription"
        Me.lblUser_Desription.Size = New System.Drawing.Size(140, 16)
        Me.lblUser_Desription.TabIndex = 4
        Me.lblUser_Desription.Text = "Description "
        Me.lblUser_Desription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUser_Desription
        '
        Me.txtUser_Desription.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtUser_Desription.Location = New System.Drawing.Point(156, 118)
        Me.txtUser_Desription.MaxLength = 50
        Me.txtUser_Desription.Name = "txtUser_Desription"
        Me.txtUser_Desription.Size = New System.Drawing.Size(220, 26)
        Me.txtUser_Desription.TabIndex = 5
        '
        'lblUsrType
        '
        Me.lblUsrType.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblUsrType.Location = New System.Drawing.Point(10, 156)
        Me.lblUsrType.Name = "lblUsrType"
        Me.lblUsrType.Size = New System.Drawing.Size(140, 16)
        Me.lblUsrType.TabIndex = 6
        Me.lblUsrType.Text = "User Type "
        Me.lblUsrType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbUsrType
        '
        Me.cmbUsrType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUsrType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.cmbUsrType.Items.AddRange(New Object() {"Administrator", "User"})
        Me.cmbUsrType.Location = New System.Drawing.Point(156, 152)
        Me.cmbUsrType.Name = "cmbUsrType"
        Me.cmbUsrType.Size = New System.Drawing.Size(220, 28)
        Me.cmbUsrType.TabIndex = 7
        '
        'lblPassword_Auto_Expire
        '
        Me.lblPassword_Auto_Expire.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblPassword_Auto_Expire.Location = New System.Drawing.Point(10, 192)
        Me.lblPassword_Auto_Expire.Name = "lblPassword_Auto_Expire"
        Me.lblPassword_Auto_Expire.Size = New System.Drawing.Size(140, 16)
        Me.lblPassword_Auto_Expire.TabIndex = 8
        Me.lblPassword_Auto_Expire.Text = "Password Date "
        Me.lblPassword_Auto_Expire.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpPassword_Auto_Expire
        '
        Me.dtpPassword_Auto_Expire.CustomFormat = "dd/MM/yyyy"
        Me.dtpPassword_Auto_Expire.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.dtpPassword_Auto_Expire.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPassword_Auto_Expire.Location = New System.Drawing.Point(156, 186)
        Me.dtpPassword_Auto_Expire.Name = "dtpPassword_Auto_Expire"
        Me.dtpPassword_Auto_Expire.Size = New System.Drawing.Size(140, 26)
        Me.dtpPassword_Auto_Expire.TabIndex = 9
        '
        'chkActive_Edit
        '
        Me.chkActive_Edit.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.chkActive_Edit.Location = New System.Drawing.Point(156, 222)
        Me.chkActive_Edit.Name = "chkActive_Edit"
        Me.chkActive_Edit.Size = New System.Drawing.Size(220, 22)
        Me.chkActive_Edit.TabIndex = 10
        Me.chkActive_Edit.Text = "Ticket Edit"
        '
        'chkActive_Delete
        '
        Me.chkActive_Delete.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.chkActive_Delete.Location = New System.Drawing.Point(156, 248)
        Me.chkActive_Delete.Name = "chkActive_Delete"
        Me.chkActive_Delete.Size = New System.Drawing.Size(220, 22)
        Me.chkActive_Delete.TabIndex = 11
        Me.chkActive_Delete.Text = "Ticket Delete"
        '
        'chkActive_Print
        '
        Me.chkActive_Print.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.chkActive_Print.Location = New System.Drawing.Point(156, 274)
        Me.chkActive_Print.Name = "chkActive_Print"
        Me.chkActive_Print.Size = New System.Drawing.Size(220, 22)
        Me.chkActive_Print.TabIndex = 12
        Me.chkActive_Print.Text = "Ticket Print"
        '
        'chkActive_Manual_Weight_Entry
        '
        Me.chkActive_Manual_Weight_Entry.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.chkActive_Manual_Weight_Entry.Location = New System.Drawing.Point(156, 300)
        Me.chkActive_Manual_Weight_Entry.Name = "chkActive_Manual_Weight_Entry"
        Me.chkActive_Manual_Weight_Entry.Size = New System.Drawing.Size(220, 22)
        Me.chkActive_Manual_Weight_Entry.TabIndex = 13
        Me.chkActive_Manual_Weight_Entry.Text = "Manual Weight Entry"
        '
        'btnQuery_Report_Right
        '
        Me.btnQuery_Report_Right.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnQuery_Report_Right.Location = New System.Drawing.Point(156, 336)
        Me.btnQuery_Report_Right.Name = "btnQuery_Report_Right"
        Me.btnQuery_Report_Right.Size = New System.Drawing.Size(220, 32)
        Me.btnQuery_Report_Right.TabIndex = 14
        Me.btnQuery_Report_Right.Text = "Query Report Rights"
        '
        'lblForm_Right
        '
        Me.lblForm_Right.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblForm_Right.Location = New System.Drawing.Point(392, 40)
        Me.lblForm_Right.Name = "lblForm_Right"
        Me.lblForm_Right.Size = New System.Drawing.Size(300, 16)
        Me.lblForm_Right.TabIndex = 15
        Me.lblForm_Right.Text = "Form Rights"
        '
        'dgvRights
        '
        Me.dgvRights.AllowUserToAddRows = False
        Me.dgvRights.AllowUserToDeleteRows = False
        Me.dgvRights.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colFormKey, Me.colForm_Name, Me.colRightAdd, Me.colRightEdit, Me.colRightDelete, Me.colRightView})
        Me.dgvRights.Location = New System.Drawing.Point(392, 58)
        Me.dgvRights.Name = "dgvRights"
        Me.dgvRights.RowHeadersVisible = False
        Me.dgvRights.Size = New System.Drawing.Size(450, 250)
        Me.dgvRights.TabIndex = 16
        '
        'colFormKey
        '
        Me.colFormKey.HeaderText = "Key"
        Me.colFormKey.Name = "FormKey"
        Me.colFormKey.ReadOnly = True
        Me.colFormKey.Width = 50
        '
        'colForm_Name
        '
        Me.colForm_Name.HeaderText = "Form"
        Me.colForm_Name.Name = "Form_Name"
        Me.colForm_Name.ReadOnly = True
        Me.colForm_Name.Width = 170
        '
        'colRightAdd
        '
        Me.colRightAdd.HeaderText = "Add"
        Me.colRightAdd.Name = "RightAdd"
        Me.colRightAdd.Width = 55
        '
        'colRightEdit
        '
        Me.colRightEdit.HeaderText = "Edit"
        Me.colRightEdit.Name = "RightEdit"
        Me.colRightEdit.Width = 55
        '
        'colRightDelete
        '
        Me.colRightDelete.HeaderText = "Delete"
        Me.colRightDelete.Name = "RightDelete"
        Me.colRightDelete.Width = 55
        '
        'colRightView
        '
        Me.colRightView.HeaderText = "View"
        Me.colRightView.Name = "RightView"
        Me.colRightView.Width = 55
        '
        'lblReport_Right
        '
        Me.lblReport_Right.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblReport_Right.Location = New System.Drawing.Point(392, 316)
        Me.lblReport_Right.Name = "lblReport_Right"
        Me.lblReport_Right.Size = New System.Drawing.Size(300, 16)
        Me.lblReport_Right.TabIndex = 17
        Me.lblReport_Right.Text = "Analysis Report Rights"
        '
        'trvReport_Right
        '
        Me.trvReport_Right.CheckBoxes = True
        Me.trvReport_Right.Location = New System.Drawing.Point(392, 334)
        Me.trvReport_Right.Name = "trvReport_Right"
        Me.trvReport_Right.Size = New System.Drawing.Size(450, 130)
        Me.trvReport_Right.TabIndex = 18
        '
        'FrmUserMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(850, 470)
        Me.Controls.Add(Me.trvReport_Right)
        Me.Controls.Add(Me.lblReport_Right)
        Me.Controls.Add(Me.dgvRights)
        Me.Controls.Add(Me.lblForm_Right)
        Me.Controls.Add(Me.btnQuery_Report_Right)
        Me.Controls.Add(Me.chkActive_Manual_Weight_Entry)
        Me.Controls.Add(Me.chkActive_Print)
        Me.Controls.Add(Me.chkActive_Delete)
        Me.Controls.Add(Me.chkActive_Edit)
        Me.Controls.Add(Me.dtpPassword_Auto_Expire)
        Me.Controls.Add(Me.lblPassword_Auto_Expire)
        Me.Controls.Add(Me.cmbUsrType)
        Me.Controls.Add(Me.lblUsrType)
        Me.Controls.Add(Me.txtUser_Desription)
        Me.Controls.Add(Me.lblUser_Desription)
        Me.Controls.Add(Me.txtUsrPassword)
        Me.Controls.Add(Me.lblUsrPassword)
        Me.Controls.Add(Me.txtUsrName)
        Me.Controls.Add(Me.lblUsrName)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUserMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Master"
        Me.Panel2.ResumeLayout(False)
        CType(Me.dgvRights, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents lblUsrName As System.Windows.Forms.Label
    Friend WithEvents txtUsrName As System.Windows.Forms.TextBox
    Friend WithEvents lblUsrPassword As System.Windows.Forms.Label
    Friend WithEvents txtUsrPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblUser_Desription As System.Windows.Forms.Label
    Friend WithEvents txtUser_Desription As System.Windows.Forms.TextBox
    Friend WithEvents lblUsrType As System.Windows.Forms.Label
    Friend WithEvents cmbUsrType As System.Windows.Forms.ComboBox
    Friend WithEvents lblPassword_Auto_Expire As System.Windows.Forms.Label
    Friend WithEvents dtpPassword_Auto_Expire As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkActive_Edit As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Delete As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Print As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Manual_Weight_Entry As System.Windows.Forms.CheckBox
    Friend WithEvents btnQuery_Report_Right As System.Windows.Forms.Button
    Friend WithEvents lblForm_Right As System.Windows.Forms.Label
    Friend WithEvents dgvRights As System.Windows.Forms.DataGridView
    Friend WithEvents colFormKey As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colForm_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRightAdd As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colRightEdit As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colRightDelete As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colRightView As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents lblReport_Right As System.Windows.Forms.Label
    Friend WithEvents trvReport_Right As System.Windows.Forms.TreeView
End Class
End Namespace
