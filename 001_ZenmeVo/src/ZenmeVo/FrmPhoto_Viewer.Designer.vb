Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPhoto_Viewer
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
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.lblTicket_No = New System.Windows.Forms.Label()
        Me.txtTicket_No = New System.Windows.Forms.TextBox()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.pnlPhoto = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnlTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.lblTicket_No)
        Me.pnlTop.Controls.Add(Me.txtTicket_No)
        Me.pnlTop.Controls.Add(Me.btnShow)
        Me.pnlTop.Controls.Add(Me.btnClose)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(960, 46)
        Me.pnlTop.TabIndex = 0
        '
        'lblTicket_No
        '
        Me.lblTicket_No.AutoSize = True
        Me.lblTicket_No.Location = New System.Drawing.Point(12, 16)
        Me.lblTicket_No.Name = "lblTicket_No"
        Me.lblTicket_No.Text = "Ticket No"
        '
        'txtTicket_No
        '
        Me.txtTicket_No.Location = New System.Drawing.Point(80, 12)
        Me.txtTicket_No.Name = "txtTicket_No"
        Me.txtTicket_No.Size = New System.Drawing.Size(120, 20)
        Me.txtTicket_No.TabIndex = 0
        '
        'btnShow
        '
        Me.btnShow.Location = New System.Drawing.Point(210, 8)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(110, 30)
        Me.btnShow.TabIndex = 1
        Me.btnShow.Text = "&Show"
        Me.btnShow.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(326, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(110, 30)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'pnlPhoto
        '
        Me.pnlPhoto.AutoScroll = True
        Me.pnlPhoto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPhoto.Name = "pnlPhoto"
        Me.pnlPhoto.TabIndex = 1
        '
        'FrmPhoto_Viewer
        '
        Me.AcceptButton = Me.btnShow
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(960, 600)
        Me.Controls.Add(Me.pnlPhoto)
        Me.Controls.Add(Me.pnlTop)
        Me.KeyPreview = True
        Me.Name = "FrmPhoto_Viewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Photo Viewer"
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents lblTicket_No As System.Windows.Forms.Label
    Friend WithEvents txtTicket_No As System.Windows.Forms.TextBox
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents pnlPhoto As System.Windows.Forms.FlowLayoutPanel
End Class
End Namespace
