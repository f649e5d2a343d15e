Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVehicleMaster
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmVehicleMaster))
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.txtTareWt = New UserControlLibrery.NumericTextBox()
        Me.lblTarewt = New System.Windows.Forms.Label()
        Me.txtDriver_Name = New UserControlLibrery.NumericTextBox()
        Me.txtVehicle_No = New UserControlLibrery.NumericTextBox()
        Me.lblDriver_Name = New System.Windows.Forms.Label()
        Me.cmbParty = New System.Windows.Forms.ComboBox()
        Me.lblParty_Name = New System.Windows.Forms.Label()
        Me.lblVehicle_No = New System.Windows.Forms.Label()
        Me.TL = New System.Windows.Forms.ToolStrip()
        Me.TLAdd = New System.Windows.Forms.ToolStripButton()
        Me.TLSave = New System.Windows.Forms.ToolStripButton()
        Me.TLSearch = New System.Windows.Forms.ToolStripButton()
        Me.TLDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TLFirst = New System.Windows.Forms.ToolStripButton()
        Me.TLPrivious = New System.Windows.Forms.ToolStripButton()
        Me.TLNext = New System.Windows.Forms.ToolStripButton()
        Me.TLLast = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TLExit = New System.Windows.Forms.ToolStripButton()
        Me.pnlMain.SuspendLayout()
        Me.TL.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.lblHeading)
        Me.pnlMain.Controls.Add(Me.txtTareWt)
        Me.pnlMain.Controls.Add(Me.lblTarewt)
        Me.pnlMain.Controls.Add(Me.txtDriver_Name)
        Me.pnlMain.Controls.Add(Me.txtVehicle_No)
        Me.pnlMain.Controls.Add(Me.lblDriver_Name)
        Me.pnlMain.Controls.Add(Me.cmbParty)
        Me.pnlMain.Controls.Add(Me.lblParty_Name)
        Me.pnlMain.Controls.Add(Me.lblVehicle_No)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 39)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(445, 155)
        Me.pnlMain.TabIndex = 1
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
        Me.lblHeading.Size = New System.Drawing.Size(445, 32)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Vehicle Master"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTareWt
        '
        Me.txtTareWt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTareWt.iAllowDecimal = True
        Me.txtTareWt.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTareWt.iFormat = "###########.00"
        Me.txtTareWt.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtTareWt.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtTareWt.iMax = CType(0, Long)
        Me.txtTareWt.iMin = CType(0, Long)
        Me.txtTareWt.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.DecimalType
        Me.txtTareWt.Location = New System.Drawing.Point(98, 95)
        Me.txtTareWt.MaxLength = 5
        Me.txtTareWt.Name = "txtTareWt"
        Me.txtTareWt.Size = New System.Drawing.Size(200, 22)
        Me.txtTareWt.TabIndex = 6
        '
        'lblTarewt
        '
        Me.lblTarewt.AutoSize = True
        Me.lblTarewt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTarewt.Location = New System.Drawing.Point(8, 98)
        Me.lblTarewt.Name = "lblTarewt"
        Me.lblTarewt.Size = New System.Drawing.Size(73, 16)
        Me.lblTarewt.TabIndex = 5
        Me.lblTarewt.Text = "&Tare Wt.:"
        '
        'txtDriver_Name
        '
        Me.txtDriver_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDriver_Name.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDriver_Name.iFormat = "###########.00"
        Me.txtDriver_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtDriver_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtDriver_Name.iMax = CType(0, Long)
        Me.txtDriver_Name.iMin = CType(0, Long)
        Me.txtDriver_Name.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AsciiOnly
        Me.txtDriver_Name.Location = New System.Drawing.Point(98, 67)
        Me.txtDriver_Name.MaxLength = 30
        Me.txtDriver_Name.Name = "txtDriver_Name"
        Me.txtDriver_Name.Size = New System.Drawing.Size(200, 22)
        Me.txtDriver_Name.TabIndex = 3
        '
        'txtVehicle_No
        '
        Me.txtVehicle_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVehicle_No.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtVehicle_No.iFormat = "###########.00"
        Me.txtVehicle_No.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtVehicle_No.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtVehicle_No.iMax = CType(0, Long)
        Me.txtVehicle_No.iMin = CType(0, Long)
        Me.txtVehicle_No.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AsciiOnly
        Me.txtVehicle_No.Location = New System.Drawing.Point(98, 39)
        Me.txtVehicle_No.MaxLength = 15
        Me.txtVehicle_No.Name = "txtVehicle_No"
        Me.txtVehicle_No.Size = New System.Drawing.Size(200, 22)
        Me.txtVehicle_No.TabIndex = 2
        '
        'lblDriver_Name
        '
        Me.lblDriver_Name.AutoSize = True
        Me.lblDriver_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDriver_Name.Location = New System.Drawing.Point(8, 70)
        Me.lblDriver_Name.Name = "lblDriver_Name"
        Me.lblDriver_Name.Size = New System.Drawing.Size(93, 16)
        Me.lblDriver_Name.TabIndex = 4
        Me.lblDriver_Name.Text = "&Driver Name:"
        '
        'cmbParty
        '
        Me.cmbParty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbParty.FormattingEnabled = True
        Me.cmbParty.Location = New System.Drawing.Point(98, 123)
        Me.cmbParty.MaxLength = 30
        Me.cmbParty.Name = "cmbParty"
        Me.cmbParty.Size = New System.Drawing.Size(202, 24)
        Me.cmbParty.TabIndex = 8
        '
        'lblParty_Name
        '
        Me.lblParty_Name.AutoSize = True
        Me.lblParty_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParty_Name.Location = New System.Drawing.Point(8, 126)
        Me.lblParty_Name.Name = "lblParty_Name"
        Me.lblParty_Name.Size = New System.Drawing.Size(90, 16)
        Me.lblParty_Name.TabIndex = 7
        Me.lblParty_Name.Text = "&Party Name:"
        '
        'lblVehicle_No
        '
        Me.lblVehicle_No.AutoSize = True
        Me.lblVehicle_No.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVehicle_No.Location = New System.Drawing.Point(8, 42)
        Me.lblVehicle_No.Name = "lblVehicle_No"
        Me.lblVehicle_No.Size = New System.Drawing.Size(83, 16)
        Me.lblVehicle_No.TabIndex = 1
        Me.lblVehicle_No.Text = "&Vehicle No:"
        '
        'TL
        '
        Me.TL.AutoSize = False
        Me.TL.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.TL.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TLAdd, Me.TLSave, Me.TLSearch, Me.TLDelete, Me.ToolStripSeparator2, Me.TLFirst, Me.TLPrivious, Me.TLNext, Me.TLLast, Me.ToolStripSeparator3, Me.TLExit})
        Me.TL.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.TL.Location = New System.Drawing.Point(0, 0)
        Me.TL.Name = "TL"
        Me.TL.Size = New System.Drawing.Size(445, 39)
        Me.TL.TabIndex = 0
        Me.TL.Text = "ToolStrip"
        '
        'TLAdd
        '
        Me.TLAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLAdd.Image = CType(resources.GetObject("TLAdd.Image"), System.Drawing.Image)
        Me.TLAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLAdd.Name = "TLAdd"
        Me.TLAdd.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLAdd.Size = New System.Drawing.Size(46, 36)
        Me.TLAdd.Text = "Add"
        Me.TLAdd.ToolTipText = "(F2),(Ctrl+A) - To Add New Record"
        '
        'TLSave
        '
        Me.TLSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLSave.Image = CType(resources.GetObject("TLSave.Image"), System.Drawing.Image)
        Me.TLSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLSave.Name = "TLSave"
        Me.TLSave.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLSave.Size = New System.Drawing.Size(46, 36)
        Me.TLSave.Text = "Save"
        Me.TLSave.ToolTipText = "(F10),(Ctrl+S) - To Save Record"
        '
        'TLSearch
        '
        Me.TLSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLSearch.Image = CType(resources.GetObject("TLSearch.Image"), System.Drawing.Image)
        Me.TLSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLSearch.Name = "TLSearch"
        Me.TLSearch.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLSearch.Size = New System.Drawing.Size(46, 36)
        Me.TLSearch.Text = "Search"
        Me.TLSearch.ToolTipText = "(F3),(Ctrl+E) - To Search Record"
        '
        'TLDelete
        '
        Me.TLDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLDelete.Image = CType(resources.GetObject("TLDelete.Image"), System.Drawing.Image)
        Me.TLDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLDelete.Name = "TLDelete"
        Me.TLDelete.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLDelete.Size = New System.Drawing.Size(46, 36)
        Me.TLDelete.Text = "Delete"
        Me.TLDelete.ToolTipText = "(Ctrl+D) - To Delete Record"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'TLFirst
        '
        Me.TLFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLFirst.Image = CType(resources.GetObject("TLFirst.Image"), System.Drawing.Image)
        Me.TLFirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLFirst.Name = "TLFirst"
        Me.TLFirst.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.TLFirst.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLFirst.Size = New System.Drawing.Size(46, 36)
        Me.TLFirst.Text = "First"
        Me.TLFirst.ToolTipText = "(F6),(Ctrl+F) - To Move First Record"
        '
        'TLPrivious
        '
        Me.TLPrivious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLPrivious.Image = CType(resources.GetObject("TLPrivious.Image"), System.Drawing.Image)
        Me.TLPrivious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLPrivious.Name = "TLPrivious"
        Me.TLPrivious.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLPrivious.Size = New System.Drawing.Size(46, 36)
        Me.TLPrivious.Text = "Privous"
        Me.TLPrivious.ToolTipText = "(F7),(Ctrl+P) - To Move Previous Record"
        '
        'TLNext
        '
        Me.TLNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLNext.Image = CType(resources.GetObject("TLNext.Image"), System.Drawing.Image)
        Me.TLNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLNext.Name = "TLNext"
        Me.TLNext.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLNext.Size = New System.Drawing.Size(46, 36)
        Me.TLNext.Text = "Next"
        Me.TLNext.ToolTipText = "(F8),(Ctrl+N) - To Move Next Record"
        '
        'TLLast
        '
        Me.TLLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLLast.Image = CType(resources.GetObject("TLLast.Image"), System.Drawing.Image)
        Me.TLLast.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLLast.Name = "TLLast"
        Me.TLLast.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLLast.Size = New System.Drawing.Size(46, 36)
        Me.TLLast.Text = "Last"
        Me.TLLast.ToolTipText = "(F9),(Ctrl+L) - To Move Last Record"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 39)
        '
        'TLExit
        '
        Me.TLExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLExit.Image = CType(resources.GetObject("TLExit.Image"), System.Drawing.Image)
        Me.TLExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLExit.Name = "TLExit"
        Me.TLExit.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLExit.Size = New System.Drawing.Size(46, 36)
        Me.TLExit.Text = "Exit"
        Me.TLExit.ToolTipText = "(Ctrl+X) - To Close Form"
        '
        'FrmVehicleMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(445, 194)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.TL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmVehicleMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vehicle Master"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.TL.ResumeLayout(False)
        Me.TL.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents lblVehicle_No As System.Windows.Forms.Label
    Friend WithEvents cmbParty As System.Windows.Forms.ComboBox
    Friend WithEvents lblParty_Name As System.Windows.Forms.Label
    Friend WithEvents lblDriver_Name As System.Windows.Forms.Label
    Friend WithEvents txtDriver_Name As UserControlLibrery.NumericTextBox
    Friend WithEvents txtVehicle_No As UserControlLibrery.NumericTextBox
    Friend WithEvents txtTareWt As UserControlLibrery.NumericTextBox
    Friend WithEvents lblTarewt As System.Windows.Forms.Label
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents TL As System.Windows.Forms.ToolStrip
    Friend WithEvents TLAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents TLSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents TLSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents TLDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TLFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents TLPrivious As System.Windows.Forms.ToolStripButton
    Friend WithEvents TLNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents TLLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TLExit As System.Windows.Forms.ToolStripButton
End Class
End Namespace
