Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmItemMaster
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmItemMaster))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblHeading = New System.Windows.Forms.Label
        Me.cmbItem_Type = New UserControlLibrery.ComboBoxX(Me.components)
        Me.cmbUnit = New UserControlLibrery.ComboBoxX(Me.components)
        Me.txtMinQty = New UserControlLibrery.NumericTextBox
        Me.txtMaxQty = New UserControlLibrery.NumericTextBox
        Me.txtPrise11 = New UserControlLibrery.NumericTextBox
        Me.txtItem_Name = New UserControlLibrery.NumericTextBox
        Me.txtItem_Code_No = New UserControlLibrery.NumericTextBox
        Me.lblMinQty = New System.Windows.Forms.Label
        Me.lblItemMax = New System.Windows.Forms.Label
        Me.lblItem_Type = New System.Windows.Forms.Label
        Me.lblPrise = New System.Windows.Forms.Label
        Me.lblUnit = New System.Windows.Forms.Label
        Me.lblItem_Code_No = New System.Windows.Forms.Label
        Me.lblItem_Name = New System.Windows.Forms.Label
        Me.TL = New System.Windows.Forms.ToolStrip
        Me.TLAdd = New System.Windows.Forms.ToolStripButton
        Me.TLSave = New System.Windows.Forms.ToolStripButton
        Me.TLSearch = New System.Windows.Forms.ToolStripButton
        Me.TLDelete = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.TLFirst = New System.Windows.Forms.ToolStripButton
        Me.TLPrivious = New System.Windows.Forms.ToolStripButton
        Me.TLNext = New System.Windows.Forms.ToolStripButton
        Me.TLLast = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.TLExit = New System.Windows.Forms.ToolStripButton
        Me.Panel1.SuspendLayout()
        Me.TL.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblHeading)
        Me.Panel1.Controls.Add(Me.cmbItem_Type)
        Me.Panel1.Controls.Add(Me.cmbUnit)
        Me.Panel1.Controls.Add(Me.txtMinQty)
        Me.Panel1.Controls.Add(Me.txtMaxQty)
        Me.Panel1.Controls.Add(Me.txtPrise11)
        Me.Panel1.Controls.Add(Me.txtItem_Name)
        Me.Panel1.Controls.Add(Me.txtItem_Code_No)
        Me.Panel1.Controls.Add(Me.lblMinQty)
        Me.Panel1.Controls.Add(Me.lblItemMax)
        Me.Panel1.Controls.Add(Me.lblItem_Type)
        Me.Panel1.Controls.Add(Me.lblPrise)
        Me.Panel1.Controls.Add(Me.lblUnit)
        Me.Panel1.Controls.Add(Me.lblItem_Code_No)
        Me.Panel1.Controls.Add(Me.lblItem_Name)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 39)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(443, 231)
        Me.Panel1.TabIndex = 1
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
        Me.lblHeading.Size = New System.Drawing.Size(443, 32)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Item Master"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbItem_Type
        '
        Me.cmbItem_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbItem_Type.FormattingEnabled = True
        Me.cmbItem_Type.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbItem_Type.iIsFiler = False
        Me.cmbItem_Type.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbItem_Type.Items.AddRange(New Object() {"Supper Finish", "Finish", "Semi Finish", "Row Muteriar"})
        Me.cmbItem_Type.Location = New System.Drawing.Point(116, 145)
        Me.cmbItem_Type.Name = "cmbItem_Type"
        Me.cmbItem_Type.Size = New System.Drawing.Size(115, 24)
        Me.cmbItem_Type.TabIndex = 10
        '
        'cmbUnit
        '
        Me.cmbUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUnit.FormattingEnabled = True
        Me.cmbUnit.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.cmbUnit.iIsFiler = False
        Me.cmbUnit.iLostFoucsColor = System.Drawing.Color.Empty
        Me.cmbUnit.Items.AddRange(New Object() {"Nos.", "Kg.", "Ltr."})
        Me.cmbUnit.Location = New System.Drawing.Point(116, 91)
        Me.cmbUnit.Name = "cmbUnit"
        Me.cmbUnit.Size = New System.Drawing.Size(115, 24)
        Me.cmbUnit.TabIndex = 6
        '
        'txtMinQty
        '
        Me.txtMinQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinQty.iAllowDecimal = True
        Me.txtMinQty.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMinQty.iFormat = "###########.00"
        Me.txtMinQty.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtMinQty.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtMinQty.iMax = CType(5, Long)
        Me.txtMinQty.iMin = CType(0, Long)
        Me.txtMinQty.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.RestrictNumeric
        Me.txtMinQty.Location = New System.Drawing.Point(116, 198)
        Me.txtMinQty.MaxLength = 5
        Me.txtMinQty.Name = "txtMinQty"
        Me.txtMinQty.Size = New System.Drawing.Size(115, 22)
        Me.txtMinQty.TabIndex = 14
        '
        'txtMaxQty
        '
        Me.txtMaxQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxQty.iAllowDecimal = True
        Me.txtMaxQty.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMaxQty.iFormat = "###########.00"
        Me.txtMaxQty.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtMaxQty.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtMaxQty.iMax = CType(0, Long)
        Me.txtMaxQty.iMin = CType(0, Long)
        Me.txtMaxQty.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.RestrictNumeric
        Me.txtMaxQty.Location = New System.Drawing.Point(116, 172)
        Me.txtMaxQty.MaxLength = 5
        Me.txtMaxQty.Name = "txtMaxQty"
        Me.txtMaxQty.Size = New System.Drawing.Size(115, 22)
        Me.txtMaxQty.TabIndex = 12
        '
        'txtPrise11
        '
        Me.txtPrise11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrise11.iAllowDecimal = True
        Me.txtPrise11.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPrise11.iFormat = "###########.00"
        Me.txtPrise11.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtPrise11.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtPrise11.iMax = CType(0, Long)
        Me.txtPrise11.iMin = CType(0, Long)
        Me.txtPrise11.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.RestrictNumeric
        Me.txtPrise11.Location = New System.Drawing.Point(116, 119)
        Me.txtPrise11.MaxLength = 5
        Me.txtPrise11.Name = "txtPrise11"
        Me.txtPrise11.Size = New System.Drawing.Size(115, 22)
        Me.txtPrise11.TabIndex = 8
        '
        'txtItem_Name
        '
        Me.txtItem_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItem_Name.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtItem_Name.iFormat = "###########.00"
        Me.txtItem_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtItem_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtItem_Name.iMax = CType(0, Long)
        Me.txtItem_Name.iMin = CType(0, Long)
        Me.txtItem_Name.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Anything
        Me.txtItem_Name.Location = New System.Drawing.Point(116, 65)
        Me.txtItem_Name.MaxLength = 30
        Me.txtItem_Name.Name = "txtItem_Name"
        Me.txtItem_Name.Size = New System.Drawing.Size(197, 22)
        Me.txtItem_Name.TabIndex = 4
        '
        'txtItem_Code_No
        '
        Me.txtItem_Code_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItem_Code_No.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtItem_Code_No.iFormat = "###########.00"
        Me.txtItem_Code_No.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtItem_Code_No.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtItem_Code_No.iMax = CType(0, Long)
        Me.txtItem_Code_No.iMin = CType(0, Long)
        Me.txtItem_Code_No.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.Anything
        Me.txtItem_Code_No.Location = New System.Drawing.Point(116, 39)
        Me.txtItem_Code_No.MaxLength = 10
        Me.txtItem_Code_No.Name = "txtItem_Code_No"
        Me.txtItem_Code_No.Size = New System.Drawing.Size(115, 22)
        Me.txtItem_Code_No.TabIndex = 2
        '
        'lblMinQty
        '
        Me.lblMinQty.AutoSize = True
        Me.lblMinQty.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinQty.Location = New System.Drawing.Point(40, 201)
        Me.lblMinQty.Name = "lblMinQty"
        Me.lblMinQty.Size = New System.Drawing.Size(70, 16)
        Me.lblMinQty.TabIndex = 13
        Me.lblMinQty.Text = "&Min Qty :"
        '
        'lblItemMax
        '
        Me.lblItemMax.AutoSize = True
        Me.lblItemMax.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemMax.Location = New System.Drawing.Point(36, 175)
        Me.lblItemMax.Name = "lblItemMax"
        Me.lblItemMax.Size = New System.Drawing.Size(74, 16)
        Me.lblItemMax.TabIndex = 11
        Me.lblItemMax.Text = "Ma&x Qty :"
        '
        'lblItem_Type
        '
        Me.lblItem_Type.AutoSize = True
        Me.lblItem_Type.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem_Type.Location = New System.Drawing.Point(58, 148)
        Me.lblItem_Type.Name = "lblItem_Type"
        Me.lblItem_Type.Size = New System.Drawing.Size(52, 16)
        Me.lblItem_Type.TabIndex = 9
        Me.lblItem_Type.Text = "&Type :"
        Me.lblItem_Type.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPrise
        '
        Me.lblPrise.AutoSize = True
        Me.lblPrise.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrise.Location = New System.Drawing.Point(59, 122)
        Me.lblPrise.Name = "lblPrise"
        Me.lblPrise.Size = New System.Drawing.Size(51, 16)
        Me.lblPrise.TabIndex = 7
        Me.lblPrise.Text = "&Price :"
        '
        'lblUnit
        '
        Me.lblUnit.AutoSize = True
        Me.lblUnit.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnit.Location = New System.Drawing.Point(65, 94)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(45, 16)
        Me.lblUnit.TabIndex = 5
        Me.lblUnit.Text = "&Unit :"
        Me.lblUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblItem_Code_No
        '
        Me.lblItem_Code_No.AutoSize = True
        Me.lblItem_Code_No.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem_Code_No.Location = New System.Drawing.Point(6, 42)
        Me.lblItem_Code_No.Name = "lblItem_Code_No"
        Me.lblItem_Code_No.Size = New System.Drawing.Size(104, 16)
        Me.lblItem_Code_No.TabIndex = 1
        Me.lblItem_Code_No.Text = "Item Code&No :"
        '
        'lblItem_Name
        '
        Me.lblItem_Name.AutoSize = True
        Me.lblItem_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem_Name.Location = New System.Drawing.Point(20, 68)
        Me.lblItem_Name.Name = "lblItem_Name"
        Me.lblItem_Name.Size = New System.Drawing.Size(90, 16)
        Me.lblItem_Name.TabIndex = 3
        Me.lblItem_Name.Text = "&Item Name :"
        '
        'TL
        '
        Me.TL.AutoSize = False
        Me.TL.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.TL.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TLAdd, Me.TLSave, Me.TLSearch, Me.TLDelete, Me.ToolStripSeparator2, Me.TLFirst, Me.TLPrivious, Me.TLNext, Me.TLLast, Me.ToolStripSeparator3, Me.TLExit})
        Me.TL.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.TL.Location = New System.Drawing.Point(0, 0)
        Me.TL.Name = "TL"
        Me.TL.Size = New System.Drawing.Size(443, 39)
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
        'FrmItemMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(443, 270)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmItemMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Item Master"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TL.ResumeLayout(False)
        Me.TL.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblItem_Name As System.Windows.Forms.Label
    Friend WithEvents lblItem_Code_No As System.Windows.Forms.Label
    Friend WithEvents lblUnit As System.Windows.Forms.Label
    Friend WithEvents lblItem_Type As System.Windows.Forms.Label
    Friend WithEvents lblPrise As System.Windows.Forms.Label
    Friend WithEvents lblMinQty As System.Windows.Forms.Label
    Friend WithEvents lblItemMax As System.Windows.Forms.Label
    Friend WithEvents txtItem_Code_No As UserControlLibrery.NumericTextBox
    Friend WithEvents txtItem_Name As UserControlLibrery.NumericTextBox
    Friend WithEvents txtPrise11 As UserControlLibrery.NumericTextBox
    Friend WithEvents txtMinQty As UserControlLibrery.NumericTextBox
    Friend WithEvents txtMaxQty As UserControlLibrery.NumericTextBox
    Friend WithEvents cmbUnit As UserControlLibrery.ComboBoxX
    Friend WithEvents cmbItem_Type As UserControlLibrery.ComboBoxX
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
