Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmComport_Setup_Query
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmComport_Setup_Query))
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblHeadding = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtQuery_Sending_Text_For_Weight_Receive = New UserControlLibrery.NumericTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtComp_Description = New UserControlLibrery.NumericTextBox()
        Me.PnlFooter = New System.Windows.Forms.Panel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.chkActie_Query_Sending_Text_For_Weight_Receive = New System.Windows.Forms.CheckBox()
        Me.chkActie_Query_Sending_Text_For_Lock_Unlock_Weight = New System.Windows.Forms.CheckBox()
        Me.txtQuery_Sending_Text_For_Lock_Weight = New UserControlLibrery.NumericTextBox()
        Me.txtQuery_Sending_Text_For_UnLock_Weight = New UserControlLibrery.NumericTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtQuery_Sending_Text_For_Zero_Weight = New UserControlLibrery.NumericTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtQuery_Wait_After_Sending_Text = New UserControlLibrery.NumericTextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Panel4.SuspendLayout()
        Me.PnlFooter.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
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
        Me.Panel4.Size = New System.Drawing.Size(608, 38)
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
        Me.lblHeadding.Size = New System.Drawing.Size(606, 36)
        Me.lblHeadding.TabIndex = 0
        Me.lblHeadding.Text = "Indicator Query Setting"
        Me.lblHeadding.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblDescription.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblDescription.Location = New System.Drawing.Point(36, 69)
        Me.lblDescription.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(197, 18)
        Me.lblDescription.TabIndex = 16
        Me.lblDescription.Text = "Weight Indicator Name"
        '
        'txtQuery_Sending_Text_For_Weight_Receive
        '
        Me.txtQuery_Sending_Text_For_Weight_Receive.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuery_Sending_Text_For_Weight_Receive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuery_Sending_Text_For_Weight_Receive.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuery_Sending_Text_For_Weight_Receive.iFormat = "######"
        Me.txtQuery_Sending_Text_For_Weight_Receive.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtQuery_Sending_Text_For_Weight_Receive.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtQuery_Sending_Text_For_Weight_Receive.iMax = CType(0, Long)
        Me.txtQuery_Sending_Text_For_Weight_Receive.iMin = CType(0, Long)
        Me.txtQuery_Sending_Text_For_Weight_Receive.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Int
        Me.txtQuery_Sending_Text_For_Weight_Receive.Location = New System.Drawing.Point(417, 20)
        Me.txtQuery_Sending_Text_For_Weight_Receive.Margin = New System.Windows.Forms.Padding(4)
        Me.txtQuery_Sending_Text_For_Weight_Receive.MaxLength = 15
        Me.txtQuery_Sending_Text_For_Weight_Receive.Name = "txtQuery_Sending_Text_For_Weight_Receive"
        Me.txtQuery_Sending_Text_For_Weight_Receive.Size = New System.Drawing.Size(89, 26)
        Me.txtQuery_Sending_Text_For_Weight_Receive.TabIndex = 19
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(46, 56)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 18)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Lock Weight :"
        '
        'txtComp_Description
        '
        Me.txtComp_Description.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComp_Description.Enabled = False
        Me.txtComp_Description.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComp_Description.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComp_Description.iFormat = "###########.00"
        Me.txtComp_Description.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtComp_Description.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtComp_Description.iMax = CType(0, Long)
        Me.txtComp_Description.iMin = CType(0, Long)
        Me.txtComp_Description.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Int
        Me.txtComp_Description.Location = New System.Drawing.Point(261, 66)
        Me.txtComp_Description.Margin = New System.Windows.Forms.Padding(4)
        Me.txtComp_Description.MaxLength = 30
        Me.txtComp_Description.Name = "txtComp_Description"
        Me.txtComp_Description.ReadOnly = True
        Me.txtComp_Description.Size = New System.Drawing.Size(305, 26)
        Me.txtComp_Description.TabIndex = 17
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
        Me.PnlFooter.Location = New System.Drawing.Point(0, 413)
        Me.PnlFooter.Margin = New System.Windows.Forms.Padding(4)
        Me.PnlFooter.Name = "PnlFooter"
        Me.PnlFooter.Size = New System.Drawing.Size(608, 52)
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
        Me.btnSave.Location = New System.Drawing.Point(344, 4)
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
        Me.btnClose.Location = New System.Drawing.Point(475, 5)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(123, 42)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "C&lose [Esc]"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'chkActie_Query_Sending_Text_For_Weight_Receive
        '
        Me.chkActie_Query_Sending_Text_For_Weight_Receive.AutoSize = True
        Me.chkActie_Query_Sending_Text_For_Weight_Receive.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.chkActie_Query_Sending_Text_For_Weight_Receive.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkActie_Query_Sending_Text_For_Weight_Receive.Location = New System.Drawing.Point(11, 24)
        Me.chkActie_Query_Sending_Text_For_Weight_Receive.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActie_Query_Sending_Text_For_Weight_Receive.Name = "chkActie_Query_Sending_Text_For_Weight_Receive"
        Me.chkActie_Query_Sending_Text_For_Weight_Receive.Size = New System.Drawing.Size(357, 22)
        Me.chkActie_Query_Sending_Text_For_Weight_Receive.TabIndex = 55
        Me.chkActie_Query_Sending_Text_For_Weight_Receive.Text = "Actie : Sending Text For Weight Receive"
        Me.chkActie_Query_Sending_Text_For_Weight_Receive.UseVisualStyleBackColor = True
        '
        'chkActie_Query_Sending_Text_For_Lock_Unlock_Weight
        '
        Me.chkActie_Query_Sending_Text_For_Lock_Unlock_Weight.AutoSize = True
        Me.chkActie_Query_Sending_Text_For_Lock_Unlock_Weight.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.chkActie_Query_Sending_Text_For_Lock_Unlock_Weight.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkActie_Query_Sending_Text_For_Lock_Unlock_Weight.Location = New System.Drawing.Point(14, 22)
        Me.chkActie_Query_Sending_Text_For_Lock_Unlock_Weight.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActie_Query_Sending_Text_For_Lock_Unlock_Weight.Name = "chkActie_Query_Sending_Text_For_Lock_Unlock_Weight"
        Me.chkActie_Query_Sending_Text_For_Lock_Unlock_Weight.Size = New System.Drawing.Size(395, 22)
        Me.chkActie_Query_Sending_Text_For_Lock_Unlock_Weight.TabIndex = 57
        Me.chkActie_Query_Sending_Text_For_Lock_Unlock_Weight.Text = "Actie : Sending Text For Lock/Unlock Weight"
        Me.chkActie_Query_Sending_Text_For_Lock_Unlock_Weight.UseVisualStyleBackColor = True
        '
        'txtQuery_Sending_Text_For_Lock_Weight
        '
        Me.txtQuery_Sending_Text_For_Lock_Weight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuery_Sending_Text_For_Lock_Weight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuery_Sending_Text_For_Lock_Weight.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuery_Sending_Text_For_Lock_Weight.iFormat = "#######"
        Me.txtQuery_Sending_Text_For_Lock_Weight.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtQuery_Sending_Text_For_Lock_Weight.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtQuery_Sending_Text_For_Lock_Weight.iMax = CType(0, Long)
        Me.txtQuery_Sending_Text_For_Lock_Weight.iMin = CType(0, Long)
        Me.txtQuery_Sending_Text_For_Lock_Weight.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Int
        Me.txtQuery_Sending_Text_For_Lock_Weight.Location = New System.Drawing.Point(178, 52)
        Me.txtQuery_Sending_Text_For_Lock_Weight.Margin = New System.Windows.Forms.Padding(4)
        Me.txtQuery_Sending_Text_For_Lock_Weight.MaxLength = 15
        Me.txtQuery_Sending_Text_For_Lock_Weight.Name = "txtQuery_Sending_Text_For_Lock_Weight"
        Me.txtQuery_Sending_Text_For_Lock_Weight.Size = New System.Drawing.Size(89, 26)
        Me.txtQuery_Sending_Text_For_Lock_Weight.TabIndex = 56
        '
        'txtQuery_Sending_Text_For_UnLock_Weight
        '
        Me.txtQuery_Sending_Text_For_UnLock_Weight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuery_Sending_Text_For_UnLock_Weight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuery_Sending_Text_For_UnLock_Weight.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuery_Sending_Text_For_UnLock_Weight.iFormat = "#######"
        Me.txtQuery_Sending_Text_For_UnLock_Weight.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtQuery_Sending_Text_For_UnLock_Weight.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtQuery_Sending_Text_For_UnLock_Weight.iMax = CType(0, Long)
        Me.txtQuery_Sending_Text_For_UnLock_Weight.iMin = CType(0, Long)
        Me.txtQuery_Sending_Text_For_UnLock_Weight.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Int
        Me.txtQuery_Sending_Text_For_UnLock_Weight.Location = New System.Drawing.Point(178, 120)
        Me.txtQuery_Sending_Text_For_UnLock_Weight.Margin = New System.Windows.Forms.Padding(4)
        Me.txtQuery_Sending_Text_For_UnLock_Weight.MaxLength = 15
        Me.txtQuery_Sending_Text_For_UnLock_Weight.Name = "txtQuery_Sending_Text_For_UnLock_Weight"
        Me.txtQuery_Sending_Text_For_UnLock_Weight.Size = New System.Drawing.Size(89, 26)
        Me.txtQuery_Sending_Text_For_UnLock_Weight.TabIndex = 59
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(30, 123)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 18)
        Me.Label1.TabIndex = 58
        Me.Label1.Text = "Unlock Weight :"
        '
        'txtQuery_Sending_Text_For_Zero_Weight
        '
        Me.txtQuery_Sending_Text_For_Zero_Weight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuery_Sending_Text_For_Zero_Weight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuery_Sending_Text_For_Zero_Weight.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuery_Sending_Text_For_Zero_Weight.iFormat = "#####"
        Me.txtQuery_Sending_Text_For_Zero_Weight.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtQuery_Sending_Text_For_Zero_Weight.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtQuery_Sending_Text_For_Zero_Weight.iMax = CType(0, Long)
        Me.txtQuery_Sending_Text_For_Zero_Weight.iMin = CType(0, Long)
        Me.txtQuery_Sending_Text_For_Zero_Weight.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Int
        Me.txtQuery_Sending_Text_For_Zero_Weight.Location = New System.Drawing.Point(178, 86)
        Me.txtQuery_Sending_Text_For_Zero_Weight.Margin = New System.Windows.Forms.Padding(4)
        Me.txtQuery_Sending_Text_For_Zero_Weight.MaxLength = 15
        Me.txtQuery_Sending_Text_For_Zero_Weight.Name = "txtQuery_Sending_Text_For_Zero_Weight"
        Me.txtQuery_Sending_Text_For_Zero_Weight.Size = New System.Drawing.Size(89, 26)
        Me.txtQuery_Sending_Text_For_Zero_Weight.TabIndex = 61
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(49, 90)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 18)
        Me.Label3.TabIndex = 60
        Me.Label3.Text = "Zero Weight :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkActie_Query_Sending_Text_For_Weight_Receive)
        Me.GroupBox1.Controls.Add(Me.txtQuery_Sending_Text_For_Weight_Receive)
        Me.GroupBox1.Location = New System.Drawing.Point(25, 111)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(574, 59)
        Me.GroupBox1.TabIndex = 63
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkActie_Query_Sending_Text_For_Lock_Unlock_Weight)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtQuery_Sending_Text_For_Lock_Weight)
        Me.GroupBox2.Controls.Add(Me.txtQuery_Sending_Text_For_Zero_Weight)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtQuery_Sending_Text_For_UnLock_Weight)
        Me.GroupBox2.Location = New System.Drawing.Point(25, 176)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(574, 164)
        Me.GroupBox2.TabIndex = 64
        Me.GroupBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(31, 25)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(263, 18)
        Me.Label4.TabIndex = 62
        Me.Label4.Text = "Wait After Sending Text (sec) :"
        '
        'txtQuery_Wait_After_Sending_Text
        '
        Me.txtQuery_Wait_After_Sending_Text.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuery_Wait_After_Sending_Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuery_Wait_After_Sending_Text.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuery_Wait_After_Sending_Text.iFormat = "######"
        Me.txtQuery_Wait_After_Sending_Text.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtQuery_Wait_After_Sending_Text.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtQuery_Wait_After_Sending_Text.iMax = CType(0, Long)
        Me.txtQuery_Wait_After_Sending_Text.iMin = CType(0, Long)
        Me.txtQuery_Wait_After_Sending_Text.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.DblInt
        Me.txtQuery_Wait_After_Sending_Text.Location = New System.Drawing.Point(305, 22)
        Me.txtQuery_Wait_After_Sending_Text.Margin = New System.Windows.Forms.Padding(4)
        Me.txtQuery_Wait_After_Sending_Text.MaxLength = 5
        Me.txtQuery_Wait_After_Sending_Text.Name = "txtQuery_Wait_After_Sending_Text"
        Me.txtQuery_Wait_After_Sending_Text.Size = New System.Drawing.Size(89, 26)
        Me.txtQuery_Wait_After_Sending_Text.TabIndex = 63
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtQuery_Wait_After_Sending_Text)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(25, 346)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(574, 60)
        Me.GroupBox3.TabIndex = 65
        Me.GroupBox3.TabStop = False
        '
        'FrmComport_Setup_Query
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(608, 465)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PnlFooter)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtComp_Description)
        Me.Controls.Add(Me.Panel4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FrmComport_Setup_Query"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Indicator Query Setting"
        Me.Panel4.ResumeLayout(False)
        Me.PnlFooter.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblHeadding As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtQuery_Sending_Text_For_Weight_Receive As UserControlLibrery.NumericTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtComp_Description As UserControlLibrery.NumericTextBox
    Friend WithEvents PnlFooter As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents chkActie_Query_Sending_Text_For_Weight_Receive As System.Windows.Forms.CheckBox
    Friend WithEvents chkActie_Query_Sending_Text_For_Lock_Unlock_Weight As System.Windows.Forms.CheckBox
    Friend WithEvents txtQuery_Sending_Text_For_Lock_Weight As UserControlLibrery.NumericTextBox
    Friend WithEvents txtQuery_Sending_Text_For_UnLock_Weight As UserControlLibrery.NumericTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtQuery_Sending_Text_For_Zero_Weight As UserControlLibrery.NumericTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtQuery_Wait_After_Sending_Text As UserControlLibrery.NumericTextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
End Class
End Namespace
