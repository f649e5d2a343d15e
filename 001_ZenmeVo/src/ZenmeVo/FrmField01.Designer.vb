Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmField01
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmField01))
        Me.txtCode_No = New UserControlLibrery.NumericTextBox()
        Me.lblCode_No = New System.Windows.Forms.Label()
        Me.txtField_Name = New UserControlLibrery.NumericTextBox()
        Me.lblField_Name = New System.Windows.Forms.Label()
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
        Me.txtRemarks = New UserControlLibrery.NumericTextBox()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TL.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCode_No
        '
        Me.txtCode_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCode_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode_No.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCode_No.iFormat = "###########.00"
        Me.txtCode_No.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtCode_No.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtCode_No.iMax = CType(0, Long)
        Me.txtCode_No.iMin = CType(0, Long)
        Me.txtCode_No.iTextType = CType(0, UserControlLibrery.NumericTextBox.EnmTextType)
        Me.txtCode_No.Location = New System.Drawing.Point(186, 91)
        Me.txtCode_No.MaxLength = 30
        Me.txtCode_No.Name = "txtCode_No"
        Me.txtCode_No.Size = New System.Drawing.Size(187, 26)
        Me.txtCode_No.TabIndex = 2
        '
        'lblCode_No
        '
        Me.lblCode_No.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCode_No.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblCode_No.Location = New System.Drawing.Point(30, 96)
        Me.lblCode_No.Name = "lblCode_No"
        Me.lblCode_No.Size = New System.Drawing.Size(150, 16)
        Me.lblCode_No.TabIndex = 1
        Me.lblCode_No.Text = "Code No :"
        Me.lblCode_No.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblCode_No, "Code No :")
        '
        'txtField_Name
        '
        Me.txtField_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField_Name.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtField_Name.iFormat = "###########.00"
        Me.txtField_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtField_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtField_Name.iMax = CType(0, Long)
        Me.txtField_Name.iMin = CType(0, Long)
        Me.txtField_Name.iTextType = CType(0, UserControlLibrery.NumericTextBox.EnmTextType)
        Me.txtField_Name.Location = New System.Drawing.Point(186, 125)
        Me.txtField_Name.MaxLength = 150
        Me.txtField_Name.Name = "txtField_Name"
        Me.txtField_Name.Size = New System.Drawing.Size(463, 26)
        Me.txtField_Name.TabIndex = 4
        '
        'lblField_Name
        '
        Me.lblField_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblField_Name.Location = New System.Drawing.Point(30, 130)
        Me.lblField_Name.Name = "lblField_Name"
        Me.lblField_Name.Size = New System.Drawing.Size(150, 16)
        Me.lblField_Name.TabIndex = 3
        Me.lblField_Name.Text = "Name "
        Me.lblField_Name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblField_Name, "Name ")
        '
        'TL
        '
        Me.TL.AutoSize = False
        Me.TL.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.TL.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TLAdd, Me.TLSave, Me.TLSearch, Me.TLDelete, Me.ToolStripSeparator2, Me.TLFirst, Me.TLPrivious, Me.TLNext, Me.TLLast, Me.ToolStripSeparator3, Me.TLExit})
        Me.TL.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.TL.Location = New System.Drawing.Point(0, 0)
        Me.TL.Name = "TL"
        Me.TL.Size = New System.Drawing.Size(661, 39)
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
        'txtRemarks
        '
        Me.txtRemarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRemarks.iFormat = "###########.00"
        Me.txtRemarks.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtRemarks.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtRemarks.iMax = CType(0, Long)
        Me.txtRemarks.iMin = CType(0, Long)
        Me.txtRemarks.iTextType = CType(0, UserControlLibrery.NumericTextBox.EnmTextType)
        Me.txtRemarks.Location = New System.Drawing.Point(186, 159)
        Me.txtRemarks.MaxLength = 150
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(463, 26)
        Me.txtRemarks.TabIndex = 6
        '
        'lblRemarks
        '
        Me.lblRemarks.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemarks.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblRemarks.Location = New System.Drawing.Point(30, 164)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(150, 16)
        Me.lblRemarks.TabIndex = 5
        Me.lblRemarks.Text = "Remarks :"
        Me.lblRemarks.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblRemarks, "Remarks :")
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.lblHeading)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 39)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(661, 34)
        Me.Panel2.TabIndex = 1
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.Transparent
        Me.lblHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblHeading.ForeColor = System.Drawing.Color.White
        Me.lblHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(661, 34)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Field01"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmField01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(661, 204)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.TL)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.txtField_Name)
        Me.Controls.Add(Me.lblField_Name)
        Me.Controls.Add(Me.txtCode_No)
        Me.Controls.Add(Me.lblCode_No)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmField01"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Field01"
        Me.TL.ResumeLayout(False)
        Me.TL.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCode_No As UserControlLibrery.NumericTextBox
    Friend WithEvents lblCode_No As System.Windows.Forms.Label
    Friend WithEvents txtField_Name As UserControlLibrery.NumericTextBox
    Friend WithEvents lblField_Name As System.Windows.Forms.Label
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
    Friend WithEvents txtRemarks As UserControlLibrery.NumericTextBox
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
End Namespace
