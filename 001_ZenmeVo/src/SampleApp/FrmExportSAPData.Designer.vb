Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExportSAPData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmExportSAPData))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ops_Serial_No = New System.Windows.Forms.RadioButton
        Me.ops_Date_Wise = New System.Windows.Forms.RadioButton
        Me.txtTo_No = New UserControlLibrery.NumericTextBox
        Me.txtFrom_No = New UserControlLibrery.NumericTextBox
        Me.lblTo_Mo = New System.Windows.Forms.Label
        Me.lblFrom_No = New System.Windows.Forms.Label
        Me.btnImptBrowse = New System.Windows.Forms.Button
        Me.txtFilePath = New System.Windows.Forms.TextBox
        Me.lblField = New System.Windows.Forms.Label
        Me.DtpToDate = New System.Windows.Forms.DateTimePicker
        Me.lblToDate = New System.Windows.Forms.Label
        Me.DtpFrom = New System.Windows.Forms.DateTimePicker
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.Pr = New System.Windows.Forms.ProgressBar
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnExport = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblHeading = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.grp_Date = New System.Windows.Forms.GroupBox
        Me.grp_Ticket_wise = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.grp_Date.SuspendLayout()
        Me.grp_Ticket_wise.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ops_Serial_No)
        Me.GroupBox1.Controls.Add(Me.ops_Date_Wise)
        Me.GroupBox1.Controls.Add(Me.grp_Ticket_wise)
        Me.GroupBox1.Controls.Add(Me.txtFilePath)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnImptBrowse)
        Me.GroupBox1.Controls.Add(Me.lblField)
        Me.GroupBox1.Controls.Add(Me.grp_Date)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(682, 152)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'ops_Serial_No
        '
        Me.ops_Serial_No.AutoSize = True
        Me.ops_Serial_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ops_Serial_No.Location = New System.Drawing.Point(344, 19)
        Me.ops_Serial_No.Name = "ops_Serial_No"
        Me.ops_Serial_No.Size = New System.Drawing.Size(89, 19)
        Me.ops_Serial_No.TabIndex = 1
        Me.ops_Serial_No.Text = "Serial  No"
        Me.ops_Serial_No.UseVisualStyleBackColor = True
        '
        'ops_Date_Wise
        '
        Me.ops_Date_Wise.AutoSize = True
        Me.ops_Date_Wise.Checked = True
        Me.ops_Date_Wise.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ops_Date_Wise.Location = New System.Drawing.Point(244, 19)
        Me.ops_Date_Wise.Name = "ops_Date_Wise"
        Me.ops_Date_Wise.Size = New System.Drawing.Size(90, 19)
        Me.ops_Date_Wise.TabIndex = 0
        Me.ops_Date_Wise.TabStop = True
        Me.ops_Date_Wise.Text = "Date Wise"
        Me.ops_Date_Wise.UseVisualStyleBackColor = True
        '
        'txtTo_No
        '
        Me.txtTo_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTo_No.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTo_No.iFormat = "#########"
        Me.txtTo_No.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtTo_No.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtTo_No.iMax = CType(0, Long)
        Me.txtTo_No.iMin = CType(0, Long)
        Me.txtTo_No.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txtTo_No.Location = New System.Drawing.Point(305, 17)
        Me.txtTo_No.MaxLength = 15
        Me.txtTo_No.Name = "txtTo_No"
        Me.txtTo_No.Size = New System.Drawing.Size(103, 22)
        Me.txtTo_No.TabIndex = 3
        '
        'txtFrom_No
        '
        Me.txtFrom_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrom_No.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFrom_No.iFormat = "#########"
        Me.txtFrom_No.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtFrom_No.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtFrom_No.iMax = CType(0, Long)
        Me.txtFrom_No.iMin = CType(0, Long)
        Me.txtFrom_No.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Integer
        Me.txtFrom_No.Location = New System.Drawing.Point(105, 17)
        Me.txtFrom_No.MaxLength = 15
        Me.txtFrom_No.Name = "txtFrom_No"
        Me.txtFrom_No.Size = New System.Drawing.Size(103, 22)
        Me.txtFrom_No.TabIndex = 1
        '
        'lblTo_Mo
        '
        Me.lblTo_Mo.AutoSize = True
        Me.lblTo_Mo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo_Mo.Location = New System.Drawing.Point(248, 20)
        Me.lblTo_Mo.Name = "lblTo_Mo"
        Me.lblTo_Mo.Size = New System.Drawing.Size(53, 15)
        Me.lblTo_Mo.TabIndex = 2
        Me.lblTo_Mo.Text = "To No :"
        '
        'lblFrom_No
        '
        Me.lblFrom_No.AutoSize = True
        Me.lblFrom_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom_No.Location = New System.Drawing.Point(21, 20)
        Me.lblFrom_No.Name = "lblFrom_No"
        Me.lblFrom_No.Size = New System.Drawing.Size(70, 15)
        Me.lblFrom_No.TabIndex = 0
        Me.lblFrom_No.Text = "From No :"
        '
        'btnImptBrowse
        '
        Me.btnImptBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImptBrowse.Location = New System.Drawing.Point(612, 121)
        Me.btnImptBrowse.Name = "btnImptBrowse"
        Me.btnImptBrowse.Size = New System.Drawing.Size(64, 23)
        Me.btnImptBrowse.TabIndex = 6
        Me.btnImptBrowse.Text = "&Browse"
        Me.btnImptBrowse.UseVisualStyleBackColor = True
        '
        'txtFilePath
        '
        Me.txtFilePath.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtFilePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilePath.Location = New System.Drawing.Point(88, 121)
        Me.txtFilePath.Multiline = True
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.ReadOnly = True
        Me.txtFilePath.Size = New System.Drawing.Size(520, 23)
        Me.txtFilePath.TabIndex = 5
        '
        'lblField
        '
        Me.lblField.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblField.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField.ForeColor = System.Drawing.Color.Maroon
        Me.lblField.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblField.Location = New System.Drawing.Point(6, 150)
        Me.lblField.Name = "lblField"
        Me.lblField.Size = New System.Drawing.Size(672, 10)
        Me.lblField.TabIndex = 7
        Me.lblField.Text = "Export Field :Ticket_No, Date, Tare Wt, Gross Wt, Net Wt"
        Me.lblField.Visible = False
        '
        'DtpToDate
        '
        Me.DtpToDate.CustomFormat = "dd/MM/yyyy"
        Me.DtpToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpToDate.Location = New System.Drawing.Point(307, 19)
        Me.DtpToDate.Name = "DtpToDate"
        Me.DtpToDate.Size = New System.Drawing.Size(103, 22)
        Me.DtpToDate.TabIndex = 3
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToDate.Location = New System.Drawing.Point(230, 22)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(72, 16)
        Me.lblToDate.TabIndex = 2
        Me.lblToDate.Text = "&To Date :"
        '
        'DtpFrom
        '
        Me.DtpFrom.CustomFormat = "dd/MM/yyyy"
        Me.DtpFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpFrom.Location = New System.Drawing.Point(107, 19)
        Me.DtpFrom.Name = "DtpFrom"
        Me.DtpFrom.Size = New System.Drawing.Size(103, 22)
        Me.DtpFrom.TabIndex = 1
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromDate.Location = New System.Drawing.Point(13, 22)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(93, 16)
        Me.lblFromDate.TabIndex = 0
        Me.lblFromDate.Text = "&From Date :"
        '
        'Pr
        '
        Me.Pr.Location = New System.Drawing.Point(5, 10)
        Me.Pr.MarqueeAnimationSpeed = 0
        Me.Pr.Name = "Pr"
        Me.Pr.Size = New System.Drawing.Size(496, 23)
        Me.Pr.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.Pr.TabIndex = 0
        Me.Pr.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(602, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 28)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnExport
        '
        Me.btnExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Location = New System.Drawing.Point(521, 8)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 28)
        Me.btnExport.TabIndex = 1
        Me.btnExport.Text = "&Export"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnExport)
        Me.Panel1.Controls.Add(Me.Pr)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 185)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(685, 43)
        Me.Panel1.TabIndex = 2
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
        Me.lblHeading.Size = New System.Drawing.Size(685, 32)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Export Data"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 124)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Select File:"
        '
        'grp_Date
        '
        Me.grp_Date.Controls.Add(Me.DtpToDate)
        Me.grp_Date.Controls.Add(Me.lblFromDate)
        Me.grp_Date.Controls.Add(Me.DtpFrom)
        Me.grp_Date.Controls.Add(Me.lblToDate)
        Me.grp_Date.Location = New System.Drawing.Point(131, 55)
        Me.grp_Date.Name = "grp_Date"
        Me.grp_Date.Size = New System.Drawing.Size(420, 48)
        Me.grp_Date.TabIndex = 3
        Me.grp_Date.TabStop = False
        Me.grp_Date.Text = "Date Wise Export"
        '
        'grp_Ticket_wise
        '
        Me.grp_Ticket_wise.Controls.Add(Me.txtTo_No)
        Me.grp_Ticket_wise.Controls.Add(Me.lblFrom_No)
        Me.grp_Ticket_wise.Controls.Add(Me.lblTo_Mo)
        Me.grp_Ticket_wise.Controls.Add(Me.txtFrom_No)
        Me.grp_Ticket_wise.Location = New System.Drawing.Point(131, 55)
        Me.grp_Ticket_wise.Name = "grp_Ticket_wise"
        Me.grp_Ticket_wise.Size = New System.Drawing.Size(420, 48)
        Me.grp_Ticket_wise.TabIndex = 2
        Me.grp_Ticket_wise.TabStop = False
        Me.grp_Ticket_wise.Text = "Ticket No Wise Export"
        '
        'FrmExportSAPData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(685, 228)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmExportSAPData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Export SAP Data"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.grp_Date.ResumeLayout(False)
        Me.grp_Date.PerformLayout()
        Me.grp_Ticket_wise.ResumeLayout(False)
        Me.grp_Ticket_wise.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents DtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents DtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents Pr As System.Windows.Forms.ProgressBar
    Friend WithEvents lblField As System.Windows.Forms.Label
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents btnImptBrowse As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents lblTo_Mo As System.Windows.Forms.Label
    Friend WithEvents lblFrom_No As System.Windows.Forms.Label
    Friend WithEvents txtTo_No As UserControlLibrery.NumericTextBox
    Friend WithEvents txtFrom_No As UserControlLibrery.NumericTextBox
    Friend WithEvents ops_Serial_No As System.Windows.Forms.RadioButton
    Friend WithEvents ops_Date_Wise As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grp_Ticket_wise As System.Windows.Forms.GroupBox
    Friend WithEvents grp_Date As System.Windows.Forms.GroupBox

End Class
End Namespace
