Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFormHelp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFormHelp))
        Me.Grp1 = New System.Windows.Forms.GroupBox()
        Me.txtFieldValue = New UserControlLibrery.NumericTextBox()
        Me.lblValue = New System.Windows.Forms.Label()
        Me.lblcondition = New System.Windows.Forms.Label()
        Me.cmbCondition = New System.Windows.Forms.ComboBox()
        Me.lblfieldWise = New System.Windows.Forms.Label()
        Me.cmdField = New System.Windows.Forms.ComboBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblSearch = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Grd = New System.Windows.Forms.DataGridView()
        Me.Grp2 = New System.Windows.Forms.GroupBox()
        Me.txtSearchValue = New UserControlLibrery.NumericTextBox()
        Me.Grp1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grp2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Grp1
        '
        Me.Grp1.Controls.Add(Me.txtFieldValue)
        Me.Grp1.Controls.Add(Me.lblValue)
        Me.Grp1.Controls.Add(Me.lblcondition)
        Me.Grp1.Controls.Add(Me.cmbCondition)
        Me.Grp1.Controls.Add(Me.lblfieldWise)
        Me.Grp1.Controls.Add(Me.cmdField)
        Me.Grp1.Controls.Add(Me.btnSearch)
        Me.Grp1.Location = New System.Drawing.Point(3, -3)
        Me.Grp1.Name = "Grp1"
        Me.Grp1.Size = New System.Drawing.Size(872, 57)
        Me.Grp1.TabIndex = 0
        Me.Grp1.TabStop = False
        '
        'txtFieldValue
        '
        Me.txtFieldValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldValue.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFieldValue.iFormat = "###########.00"
        Me.txtFieldValue.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtFieldValue.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtFieldValue.iMax = CType(0, Long)
        Me.txtFieldValue.iMin = CType(0, Long)
        Me.txtFieldValue.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TypeCharacter
        Me.txtFieldValue.Location = New System.Drawing.Point(414, 29)
        Me.txtFieldValue.Name = "txtFieldValue"
        Me.txtFieldValue.Size = New System.Drawing.Size(315, 22)
        Me.txtFieldValue.TabIndex = 6
        '
        'lblValue
        '
        Me.lblValue.AutoSize = True
        Me.lblValue.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblValue.Location = New System.Drawing.Point(411, 13)
        Me.lblValue.Name = "lblValue"
        Me.lblValue.Size = New System.Drawing.Size(59, 16)
        Me.lblValue.TabIndex = 2
        Me.lblValue.Text = "Values :"
        '
        'lblcondition
        '
        Me.lblcondition.AutoSize = True
        Me.lblcondition.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcondition.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblcondition.Location = New System.Drawing.Point(203, 12)
        Me.lblcondition.Name = "lblcondition"
        Me.lblcondition.Size = New System.Drawing.Size(77, 16)
        Me.lblcondition.TabIndex = 1
        Me.lblcondition.Text = "Condition :"
        '
        'cmbCondition
        '
        Me.cmbCondition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCondition.FormattingEnabled = True
        Me.cmbCondition.Items.AddRange(New Object() {"=", "=>", "=<", "<>", "Like", "Not Like"})
        Me.cmbCondition.Location = New System.Drawing.Point(206, 28)
        Me.cmbCondition.Name = "cmbCondition"
        Me.cmbCondition.Size = New System.Drawing.Size(153, 24)
        Me.cmbCondition.TabIndex = 5
        '
        'lblfieldWise
        '
        Me.lblfieldWise.AutoSize = True
        Me.lblfieldWise.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblfieldWise.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblfieldWise.Location = New System.Drawing.Point(12, 12)
        Me.lblfieldWise.Name = "lblfieldWise"
        Me.lblfieldWise.Size = New System.Drawing.Size(48, 16)
        Me.lblfieldWise.TabIndex = 0
        Me.lblfieldWise.Text = "Field :"
        '
        'cmdField
        '
        Me.cmdField.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdField.FormattingEnabled = True
        Me.cmdField.Location = New System.Drawing.Point(15, 28)
        Me.cmdField.Name = "cmdField"
        Me.cmdField.Size = New System.Drawing.Size(153, 24)
        Me.cmdField.TabIndex = 4
        '
        'btnSearch
        '
        Me.btnSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.Location = New System.Drawing.Point(787, 17)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 28)
        Me.btnSearch.TabIndex = 3
        Me.btnSearch.Text = "&Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblSearch
        '
        Me.lblSearch.AutoSize = True
        Me.lblSearch.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSearch.Location = New System.Drawing.Point(12, 22)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(61, 16)
        Me.lblSearch.TabIndex = 1
        Me.lblSearch.Text = "Search :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Grd)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 97)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(872, 435)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'Grd
        '
        Me.Grd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(3, 16)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(866, 416)
        Me.Grd.TabIndex = 0
        '
        'Grp2
        '
        Me.Grp2.Controls.Add(Me.txtSearchValue)
        Me.Grp2.Controls.Add(Me.lblSearch)
        Me.Grp2.Location = New System.Drawing.Point(3, 52)
        Me.Grp2.Name = "Grp2"
        Me.Grp2.Size = New System.Drawing.Size(872, 48)
        Me.Grp2.TabIndex = 1
        Me.Grp2.TabStop = False
        '
        'txtSearchValue
        '
        Me.txtSearchValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchValue.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSearchValue.iFormat = "###########.00"
        Me.txtSearchValue.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtSearchValue.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtSearchValue.iMax = CType(0, Long)
        Me.txtSearchValue.iMin = CType(0, Long)
        Me.txtSearchValue.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.TypeCharacter
        Me.txtSearchValue.Location = New System.Drawing.Point(72, 19)
        Me.txtSearchValue.Name = "txtSearchValue"
        Me.txtSearchValue.Size = New System.Drawing.Size(315, 22)
        Me.txtSearchValue.TabIndex = 0
        '
        'FrmFormHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(877, 536)
        Me.Controls.Add(Me.Grp1)
        Me.Controls.Add(Me.Grp2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFormHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form Help"
        Me.Grp1.ResumeLayout(False)
        Me.Grp1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grp2.ResumeLayout(False)
        Me.Grp2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Grp1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblfieldWise As System.Windows.Forms.Label
    Friend WithEvents cmdField As System.Windows.Forms.ComboBox
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Grd As System.Windows.Forms.DataGridView
    Friend WithEvents lblcondition As System.Windows.Forms.Label
    Friend WithEvents cmbCondition As System.Windows.Forms.ComboBox
    Friend WithEvents lblValue As System.Windows.Forms.Label
    Friend WithEvents Grp2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSearchValue As UserControlLibrery.NumericTextBox
    Friend WithEvents txtFieldValue As UserControlLibrery.NumericTextBox
End Class
End Namespace
