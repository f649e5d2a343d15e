Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmComport_Setup_Flexy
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmComport_Setup_Flexy))
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblHeadding = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtEnd_Char = New UserControlLibrery.NumericTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtComp_Description = New UserControlLibrery.NumericTextBox()
        Me.txtIndcator_Remark = New UserControlLibrery.NumericTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PnlFooter = New System.Windows.Forms.Panel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblType = New System.Windows.Forms.Label()
        Me.cmbIndicator_Type = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmbEnd_Char = New UserControlLibrery.ComboBoxX(Me.components)
        Me.Panel4.SuspendLayout()
        Me.PnlFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = CType(resources.GetObject("Panel4.BackgroundImage"), System.Drawing.Image)
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.lblHeadding)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(764, 38)
        Me.Panel4.TabIndex = 1
        '
        'lblHeadding
        '
        Me.lblHeadding.BackColor = System.Drawing.Color.Transparent
        Me.lblHeadding.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeadding.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblHeadding.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadding.ForeColor = System.Drawing.Color.White
        Me.lblHeadding.Location = New System.Drawing.Point(0, 0)
        Me.lblHeadding.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeadding.Name = "lblHeadding"
        Me.lblHeadding.Size = New System.Drawing.Size(762, 36)
        Me.lblHeadding.TabIndex = 0
        Me.lblHeadding.Text = "Flexy Setting for Indicator"
        Me.lblHeadding.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblDescription.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblDescription.Location = New System.Drawing.Point(144, 59)
        Me.lblDescription.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblDescription.Size = New System.Drawing.Size(197, 18)
        Me.lblDescription.TabIndex = 16
        Me.lblDescription.Text = "Weight Indicator Name"
        '
        'txtEnd_Char
        '
        Me.txtEnd_Char.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEnd_Char.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnd_Char.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEnd_Char.iFormat = "###########.00"
        Me.txtEnd_Char.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtEnd_Char.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtEnd_Char.iMax = CType(0, Long)
        Me.txtEnd_Char.iMin = CType(0, Long)
        Me.txtEnd_Char.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Normal
        Me.txtEnd_Char.Location = New System.Drawing.Point(369, 128)
        Me.txtEnd_Char.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEnd_Char.MaxLength = 15
        Me.txtEnd_Char.Name = "txtEnd_Char"
        Me.txtEnd_Char.Size = New System.Drawing.Size(152, 26)
        Me.txtEnd_Char.TabIndex = 19
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(170, 132)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(171, 18)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "String Ending Value "
        '
        'txtComp_Description
        '
        Me.txtComp_Description.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComp_Description.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComp_Description.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComp_Description.iFormat = "###########.00"
        Me.txtComp_Description.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtComp_Description.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtComp_Description.iMax = CType(0, Long)
        Me.txtComp_Description.iMin = CType(0, Long)
        Me.txtComp_Description.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Normal
        Me.txtComp_Description.Location = New System.Drawing.Point(369, 56)
        Me.txtComp_Description.Margin = New System.Windows.Forms.Padding(4)
        Me.txtComp_Description.MaxLength = 30
        Me.txtComp_Description.Name = "txtComp_Description"
        Me.txtComp_Description.ReadOnly = True
        Me.txtComp_Description.Size = New System.Drawing.Size(305, 26)
        Me.txtComp_Description.TabIndex = 17
        '
        'txtIndcator_Remark
        '
        Me.txtIndcator_Remark.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIndcator_Remark.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndcator_Remark.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIndcator_Remark.iFormat = "###########.00"
        Me.txtIndcator_Remark.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtIndcator_Remark.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtIndcator_Remark.iMax = CType(0, Long)
        Me.txtIndcator_Remark.iMin = CType(0, Long)
        Me.txtIndcator_Remark.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Normal
        Me.txtIndcator_Remark.Location = New System.Drawing.Point(366, 166)
        Me.txtIndcator_Remark.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIndcator_Remark.MaxLength = 199
        Me.txtIndcator_Remark.Multiline = True
        Me.txtIndcator_Remark.Name = "txtIndcator_Remark"
        Me.txtIndcator_Remark.Size = New System.Drawing.Size(385, 199)
        Me.txtIndcator_Remark.TabIndex = 21
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(175, 167)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(166, 18)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Indicator Remarks "
        '
        'PnlFooter
        '
        Me.PnlFooter.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.PnlFooter.BackgroundImage = CType(resources.GetObject("PnlFooter.BackgroundImage"), System.Drawing.Image)
        Me.PnlFooter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlFooter.Controls.Add(Me.btnSave)
        Me.PnlFooter.Controls.Add(Me.btnClose)
        Me.PnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlFooter.Location = New System.Drawing.Point(0, 376)
        Me.PnlFooter.Margin = New System.Windows.Forms.Padding(4)
        Me.PnlFooter.Name = "PnlFooter"
        Me.PnlFooter.Size = New System.Drawing.Size(764, 52)
        Me.PnlFooter.TabIndex = 27
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Desktop
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Location = New System.Drawing.Point(499, 4)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(123, 42)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnClose.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Desktop
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Location = New System.Drawing.Point(630, 5)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(123, 42)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "C&lose [Esc]"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblType.Location = New System.Drawing.Point(209, 95)
        Me.lblType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblType.Name = "lblType"
        Me.lblType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblType.Size = New System.Drawing.Size(133, 18)
        Me.lblType.TabIndex = 28
        Me.lblType.Text = "Indicator_Type"
        '
        'cmbIndicator_Type
        '
        Me.cmbIndicator_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndicator_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIndicator_Type.FormattingEnabled = True
        Me.cmbIndicator_Type.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbIndicator_Type.iIsFiler = False
        Me.cmbIndicator_Type.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbIndicator_Type.Items.AddRange(New Object() {"Variable_String_Length"})
        Me.cmbIndicator_Type.Location = New System.Drawing.Point(369, 90)
        Me.cmbIndicator_Type.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbIndicator_Type.MaxLength = 20
        Me.cmbIndicator_Type.Name = "cmbIndicator_Type"
        Me.cmbIndicator_Type.Size = New System.Drawing.Size(305, 28)
        Me.cmbIndicator_Type.TabIndex = 29
        '
        'cmbEnd_Char
        '
        Me.cmbEnd_Char.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEnd_Char.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEnd_Char.FormattingEnabled = True
        Me.cmbEnd_Char.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbEnd_Char.iIsFiler = False
        Me.cmbEnd_Char.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbEnd_Char.Items.AddRange(New Object() {"STX", "ETX", "NAK", "EOT", "New_Cr", "New_CrLf", "New_Lf", "NewLine", "NewSpace", "CrLf-To-`"})
        Me.cmbEnd_Char.Location = New System.Drawing.Point(529, 127)
        Me.cmbEnd_Char.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbEnd_Char.MaxLength = 20
        Me.cmbEnd_Char.Name = "cmbEnd_Char"
        Me.cmbEnd_Char.Size = New System.Drawing.Size(145, 28)
        Me.cmbEnd_Char.TabIndex = 30
        '
        'FrmComport_Setup_Flexy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(764, 428)
        Me.Controls.Add(Me.cmbEnd_Char)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.cmbIndicator_Type)
        Me.Controls.Add(Me.PnlFooter)
        Me.Controls.Add(Me.txtIndcator_Remark)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtEnd_Char)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtComp_Description)
        Me.Controls.Add(Me.Panel4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FrmComport_Setup_Flexy"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Flexy Setting For Indicator"
        Me.Panel4.ResumeLayout(False)
        Me.PnlFooter.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblHeadding As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtEnd_Char As UserControlLibrery.NumericTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtComp_Description As UserControlLibrery.NumericTextBox
    Friend WithEvents txtIndcator_Remark As UserControlLibrery.NumericTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PnlFooter As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cmbIndicator_Type As UserControlLibrery.ComboBoxX
    Friend WithEvents cmbEnd_Char As UserControlLibrery.ComboBoxX
End Class
End Namespace
