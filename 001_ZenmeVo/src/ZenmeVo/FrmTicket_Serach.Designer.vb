Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTicket_Serach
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
        Me.lblFromDate = New System.Windows.Forms.Label()
        Me.DtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.lblToDate = New System.Windows.Forms.Label()
        Me.DtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.lblVehicle_No = New System.Windows.Forms.Label()
        Me.txtVehicle_No = New System.Windows.Forms.TextBox()
        Me.lblParty_Name = New System.Windows.Forms.Label()
        Me.txtParty_Name = New System.Windows.Forms.TextBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.grdTicket = New System.Windows.Forms.DataGridView()
        Me.pnlTop.SuspendLayout()
        CType(Me.grdTicket, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.lblTicket_No)
        Me.pnlTop.Controls.Add(Me.txtTicket_No)
        Me.pnlTop.Controls.Add(Me.lblFromDate)
        Me.pnlTop.Controls.Add(Me.DtpFrom)
        Me.pnlTop.Controls.Add(Me.lblToDate)
        Me.pnlTop.Controls.Add(Me.DtpToDate)
        Me.pnlTop.Controls.Add(Me.lblVehicle_No)
        Me.pnlTop.Controls.Add(Me.txtVehicle_No)
        Me.pnlTop.Controls.Add(Me.lblParty_Name)
        Me.pnlTop.Controls.Add(Me.txtParty_Name)
        Me.pnlTop.Controls.Add(Me.btnSearch)
        Me.pnlTop.Controls.Add(Me.btnPrint)
        Me.pnlTop.Controls.Add(Me.btnClose)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(900, 84)
        Me.pnlTop.TabIndex = 0
        '
        'lblTicket_No
        '
        Me.lblTicket_No.AutoSize = True
        Me.lblTicket_No.Location = New System.Drawing.Point(12, 15)
        Me.lblTicket_No.Name = "lblTicket_No"
        Me.lblTicket_No.Text = "Ticket No"
        '
        'txtTicket_No
        '
        Me.txtTicket_No.Location = New System.Drawing.Point(90, 11)
        Me.txtTicket_No.Name = "txtTicket_No"
        Me.txtTicket_No.Size = New System.Drawing.Size(110, 20)
        Me.txtTicket_No.TabIndex = 0
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Location = New System.Drawing.Point(220, 15)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Text = "From Date"
        '
        'DtpFrom
        '
        Me.DtpFrom.Checked = False
        Me.DtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFrom.Location = New System.Drawing.Point(290, 11)
        Me.DtpFrom.Name = "DtpFrom"
        Me.DtpFrom.ShowCheckBox = True
        Me.DtpFrom.Size = New System.Drawing.Size(130, 20)
        Me.DtpFrom.TabIndex = 1
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Location = New System.Drawing.Point(440, 15)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Text = "To Date"
        '
        'DtpToDate
        '
        Me.DtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpToDate.Location = New System.Drawing.Point(500, 11)
        Me.DtpToDate.Name = "DtpToDate"
        Me.DtpToDate.Size = New System.Drawing.Size(130, 20)
        Me.DtpToDate.TabIndex = 2
        '
        'lblVehicle_No
        '
        Me.lblVehicle_No.AutoSize = True
        Me.lblVehicle_No.Location = New System.Drawing.Point(12, 51)
        Me.lblVehicle_No.Name = "lblVehicle_No"
        Me.lblVehicle_No.Text = "Vehicle No"
        '
        'txtVehicle_No
        '
        Me.txtVehicle_No.Location = New System.Drawing.Point(90, 47)
        Me.txtVehicle_No.Name = "txtVehicle_No"
        Me.txtVehicle_No.Size = New System.Drawing.Size(110, 20)
        Me.txtVehicle_No.TabIndex = 3
        '
        'lblParty_Name
        '
        Me.lblParty_Name.AutoSize = True
        Me.lblParty_Name.Location = New System.Drawing.Point(220, 51)
        Me.lblParty_Name.Name = "lblParty_Name"
        Me.lblParty_Name.Text = "Party"
        '
        'txtParty_Name
        '
        Me.txtParty_Name.Location = New System.Drawing.Point(290, 47)
        Me.txtParty_Name.Name = "txtParty_Name"
        Me.txtParty_Name.Size = New System.Drawing.Size(340, 20)
        Me.txtParty_Name.TabIndex = 4
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(650, 8)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(110, 30)
        Me.btnSearch.TabIndex = 5
        Me.btnSearch.Text = "&Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(650, 44)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(110, 30)
        Me.btnPrint.TabIndex = 6
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(770, 44)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(110, 30)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'grdTicket
        '
        Me.grdTicket.AllowUserToAddRows = False
        Me.grdTicket.AllowUserToDeleteRows = False
        Me.grdTicket.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTicket.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdTicket.MultiSelect = False
        Me.grdTicket.Name = "grdTicket"
        Me.grdTicket.ReadOnly = True
        Me.grdTicket.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTicket.TabIndex = 1
        '
        'FrmTicket_Serach
        '
        Me.AcceptButton = Me.btnSearch
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 500)
        Me.Controls.Add(Me.grdTicket)
        Me.Controls.Add(Me.pnlTop)
        Me.KeyPreview = True
        Me.Name = "FrmTicket_Serach"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ticket Search"
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.grdTicket, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents lblTicket_No As System.Windows.Forms.Label
    Friend WithEvents txtTicket_No As System.Windows.Forms.TextBox
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents DtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents DtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblVehicle_No As System.Windows.Forms.Label
    Friend WithEvents txtVehicle_No As System.Windows.Forms.TextBox
    Friend WithEvents lblParty_Name As System.Windows.Forms.Label
    Friend WithEvents txtParty_Name As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grdTicket As System.Windows.Forms.DataGridView
End Class
End Namespace
