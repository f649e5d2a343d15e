Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFiledSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFiledSetting))
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.GrdFld = New CustomDataGridView.CustomControlDataGridView
        Me.SrNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColField_Name1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColField_Text1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColIsVisible1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ColIsMendetory1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnDelete = New System.Windows.Forms.Button
        Me.lblHeading = New System.Windows.Forms.Label
        CType(Me.GrdFld, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(303, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 28)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(141, 8)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 28)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'GrdFld
        '
        Me.GrdFld.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdFld.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SrNo, Me.ColField_Name1, Me.ColField_Text1, Me.ColIsVisible1, Me.ColIsMendetory1})
        Me.GrdFld.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.GrdFld.Location = New System.Drawing.Point(4, 38)
        Me.GrdFld.Name = "GrdFld"
        Me.GrdFld.RowHeadersWidth = 20
        Me.GrdFld.Size = New System.Drawing.Size(513, 380)
        Me.GrdFld.TabIndex = 1
        '
        'SrNo
        '
        Me.SrNo.HeaderText = "Sr No"
        Me.SrNo.Name = "SrNo"
        Me.SrNo.Width = 60
        '
        'ColField_Name1
        '
        Me.ColField_Name1.HeaderText = "Field Name"
        Me.ColField_Name1.Name = "ColField_Name1"
        Me.ColField_Name1.ReadOnly = True
        Me.ColField_Name1.Width = 170
        '
        'ColField_Text1
        '
        Me.ColField_Text1.HeaderText = "Field Text"
        Me.ColField_Text1.Name = "ColField_Text1"
        Me.ColField_Text1.Width = 170
        '
        'ColIsVisible1
        '
        Me.ColIsVisible1.HeaderText = "Is Visible"
        Me.ColIsVisible1.Name = "ColIsVisible1"
        Me.ColIsVisible1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColIsVisible1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColIsVisible1.Width = 40
        '
        'ColIsMendetory1
        '
        Me.ColIsMendetory1.HeaderText = "Is Mendetory"
        Me.ColIsMendetory1.Name = "ColIsMendetory1"
        Me.ColIsMendetory1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColIsMendetory1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColIsMendetory1.Width = 50
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnDelete)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 422)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(520, 43)
        Me.Panel1.TabIndex = 2
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(222, 8)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 28)
        Me.btnDelete.TabIndex = 1
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.lblHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeading.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.Image = CType(resources.GetObject("lblHeading.Image"), System.Drawing.Image)
        Me.lblHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(520, 35)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Field Setting"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmFiledSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(520, 465)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GrdFld)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFiledSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Filed Setting"
        CType(Me.GrdFld, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents GrdFld As CustomDataGridView.CustomControlDataGridView
    Friend WithEvents SrNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColField_Name1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColField_Text1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColIsVisible1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColIsMendetory1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
End Class
End Namespace
