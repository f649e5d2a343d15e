Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDelete_Slip_Data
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
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.ops_Date_Wise = New System.Windows.Forms.RadioButton()
        Me.ops_Ticket_No = New System.Windows.Forms.RadioButton()
        Me.grp_Date = New System.Windows.Forms.GroupBox()
        Me.lblFromDate = New System.Windows.Forms.Label()
        Me.DtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.lblToDate = New System.Windows.Forms.Label()
        Me.DtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.grp_Ticket_wise = New System.Windows.Forms.GroupBox()
        Me.lblFrom_No = New System.Windows.Forms.Label()
        Me.txtFrom_No = New System.Windows.Forms.TextBox()
        Me.lblTo_No = New System.Windows.Forms.Label()
        Me.txtTo_No = New System.Windows.Forms.TextBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.grp_Date.SuspendLayout()
        Me.grp_Ticket_wise.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.SteelBlue
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeading.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblHeading.ForeColor = System.Drawing.Color.White
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(440, 36)
        Me.lblHeading.Text = "  Delete Slip Data"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ops_Date_Wise
        '
        Me.ops_Date_Wise.AutoSize = True
        Me.ops_Date_Wise.Checked = True
        Me.ops_Date_Wise.Location = New System.Drawing.Point(20, 48)
        Me.ops_Date_Wise.Name = "ops_Date_Wise"
        Me.ops_Date_Wise.TabIndex = 0
        Me.ops_Date_Wise.TabStop = True
        Me.ops_Date_Wise.Text = "Date Wise"
        '
        'ops_Ticket_No
        '
        Me.ops_Ticket_No.AutoSize = True
        Me.ops_Ticket_No.Location = New System.Drawing.Point(230, 48)
        Me.ops_Ticket_No.Name = "ops_Ticket_No"
        Me.ops_Ticket_No.TabIndex = 1
        Me.ops_Ticket_No.Text = "Ticket No Wise"
        '
        'grp_Date
        '
        Me.grp_Date.Controls.Add(Me.lblFromDate)
        Me.grp_Date.Controls.Add(Me.DtpFrom)
        Me.grp_Date.Controls.Add(Me.lblToDate)
        Me.grp_Date.Controls.Add(Me.DtpToDate)
        Me.grp_Date.Location = New System.Drawing.Point(12, 76)
        Me.grp_Date.Name = "grp_Date"
        Me.grp_Date.Size = New System.Drawing.Size(416, 56)
        Me.grp_Date.TabIndex = 2
        Me.grp_Date.TabStop = False
        Me.grp_Date.Text = "Gross Date"
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Location = New System.Drawing.Point(8, 25)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Text = "From"
        '
        'DtpFrom
        '
        Me.DtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFrom.Location = New System.Drawing.Point(50, 21)
        Me.DtpFrom.Name = "DtpFrom"
        Me.DtpFrom.Size = New System.Drawing.Size(130, 20)
        Me.DtpFrom.TabIndex = 0
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Location = New System.Drawing.Point(216, 25)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Text = "To"
        '
        'DtpToDate
        '
        Me.DtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpToDate.Location = New System.Drawing.Point(250, 21)
        Me.DtpToDate.Name = "DtpToDate"
        Me.DtpToDate.Size = New System.Drawing.Size(130, 20)
        Me.DtpToDate.TabIndex = 1
        '
        'grp_Ticket_wise
        '
        Me.grp_Ticket_wise.Controls.Add(Me.lblFrom_No)
        Me.grp_Ticket_wise.Controls.Add(Me.txtFrom_No)
        Me.grp_Ticket_wise.Controls.Add(Me.lblTo_No)
        Me.grp_Ticket_wise.Controls.Add(Me.txtTo_No)
        Me.grp_Ticket_wise.Enabled = False
        Me.grp_Ticket_wise.Location = New System.Drawing.Point(12, 140)
        Me.grp_Ticket_wise.Name = "grp_Ticket_wise"
        Me.grp_Ticket_wise.Size = New System.Drawing.Size(416, 56)
        Me.grp_Ticket_wise.TabIndex = 3
        Me.grp_Ticket_wise.TabStop = False
        Me.grp_Ticket_wise.Text = "Ticket No"
        '
        'lblFrom_No
        '
        Me.lblFrom_No.AutoSize = True
        Me.lblFrom_No.Location = New System.Drawing.Point(8, 25)
        Me.lblFrom_No.Name = "lblFrom_No"
        Me.lblFrom_No.Text = "From"
        '
        'txtFrom_No
        '
        Me.txtFrom_No.Location = New System.Drawing.Point(50, 21)
        Me.txtFrom_No.Name = "txtFrom_No"
        Me.txtFrom_No.Size = New System.Drawing.Size(130, 20)
        Me.txtFrom_No.TabIndex = 0
        '
        'lblTo_No
        '
        Me.lblTo_No.AutoSize = True
        Me.lblTo_No.Location = New System.Drawing.Point(216, 25)
        Me.lblTo_No.Name = "lblTo_No"
        Me.lblTo_No.Text = "To"
        '
        'txtTo_No
        '
        Me.txtTo_No.Location = New System.Drawing.Point(250, 21)
        Me.txtTo_No.Name = "txtTo_No"
        Me.txtTo_No.Size = New System.Drawing.Size(130, 20)
        Me.txtTo_No.TabIndex = 1
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(206, 208)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(110, 30)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(318, 208)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(110, 30)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'FrmDelete_Slip_Data
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 250)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.ops_Date_Wise)
        Me.Controls.Add(Me.ops_Ticket_No)
        Me.Controls.Add(Me.grp_Date)
        Me.Controls.Add(Me.grp_Ticket_wise)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmDelete_Slip_Data"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Delete Slip Data"
        Me.grp_Date.ResumeLayout(False)
        Me.grp_Date.PerformLayout()
        Me.grp_Ticket_wise.ResumeLayout(False)
        Me.grp_Ticket_wise.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents ops_Date_Wise As System.Windows.Forms.RadioButton
    Friend WithEvents ops_Ticket_No As System.Windows.Forms.RadioButton
    Friend WithEvents grp_Date As System.Windows.Forms.GroupBox
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents DtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents DtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents grp_Ticket_wise As System.Windows.Forms.GroupBox
    Friend WithEvents lblFrom_No As System.Windows.Forms.Label
    Friend WithEvents txtFrom_No As System.Windows.Forms.TextBox
    Friend WithEvents lblTo_No As System.Windows.Forms.Label
    Friend WithEvents txtTo_No As System.Windows.Forms.TextBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
End Namespace
