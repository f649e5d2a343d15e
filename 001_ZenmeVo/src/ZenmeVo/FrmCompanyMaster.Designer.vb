Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCompanyMaster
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCompanyMaster))
        Me.txtRegKey = New UserControlLibrery.NumericTextBox()
        Me.txtWebsite = New UserControlLibrery.NumericTextBox()
        Me.txtEmail = New UserControlLibrery.NumericTextBox()
        Me.txtPlantID = New UserControlLibrery.NumericTextBox()
        Me.txtTelephone = New UserControlLibrery.NumericTextBox()
        Me.txtCity = New UserControlLibrery.NumericTextBox()
        Me.txtAdd2 = New UserControlLibrery.NumericTextBox()
        Me.txtAdd1 = New UserControlLibrery.NumericTextBox()
        Me.txtCompanyName = New UserControlLibrery.NumericTextBox()
        Me.txtCompanyShortName = New UserControlLibrery.NumericTextBox()
        Me.lblRegKey = New System.Windows.Forms.Label()
        Me.lblWebsite = New System.Windows.Forms.Label()
        Me.lblEmainl = New System.Windows.Forms.Label()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.lblTelphon = New System.Windows.Forms.Label()
        Me.lblAdd1 = New System.Windows.Forms.Label()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.lblComanyName = New System.Windows.Forms.Label()
        Me.lblCompanyShortName = New System.Windows.Forms.Label()
        Me.txtCoCode = New System.Windows.Forms.TextBox()
        Me.lblCoCode = New System.Windows.Forms.Label()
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtNo_Of_WB = New UserControlLibrery.NumericTextBox()
        Me.btnGenerate_File = New System.Windows.Forms.Button()
        Me.btnTest_Reg_Key = New System.Windows.Forms.Button()
        Me.TL.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtRegKey
        '
        Me.txtRegKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRegKey.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegKey.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRegKey.iFormat = "###########.00"
        Me.txtRegKey.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtRegKey.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtRegKey.iMax = CType(0, Long)
        Me.txtRegKey.iMin = CType(0, Long)
        Me.txtRegKey.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AllChar
        Me.txtRegKey.Location = New System.Drawing.Point(155, 51)
        Me.txtRegKey.MaxLength = 500
        Me.txtRegKey.Multiline = True
        Me.txtRegKey.Name = "txtRegKey"
        Me.txtRegKey.Size = New System.Drawing.Size(424, 93)
        Me.txtRegKey.TabIndex = 21
        '
        'txtWebsite
        '
        Me.txtWebsite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWebsite.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtWebsite.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWebsite.iFormat = "###########.00"
        Me.txtWebsite.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtWebsite.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtWebsite.iMax = CType(0, Long)
        Me.txtWebsite.iMin = CType(0, Long)
        Me.txtWebsite.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AllChar
        Me.txtWebsite.Location = New System.Drawing.Point(167, 281)
        Me.txtWebsite.MaxLength = 50
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Size = New System.Drawing.Size(424, 26)
        Me.txtWebsite.TabIndex = 19
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtEmail.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEmail.iFormat = "###########.00"
        Me.txtEmail.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtEmail.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtEmail.iMax = CType(0, Long)
        Me.txtEmail.iMin = CType(0, Long)
        Me.txtEmail.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AllChar
        Me.txtEmail.Location = New System.Drawing.Point(437, 249)
        Me.txtEmail.MaxLength = 30
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(154, 26)
        Me.txtEmail.TabIndex = 17
        '
        'txtPlantID
        '
        Me.txtPlantID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPlantID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPlantID.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtPlantID.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPlantID.iFormat = "###########.00"
        Me.txtPlantID.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtPlantID.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtPlantID.iMax = CType(0, Long)
        Me.txtPlantID.iMin = CType(0, Long)
        Me.txtPlantID.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AllChar
        Me.txtPlantID.Location = New System.Drawing.Point(155, 19)
        Me.txtPlantID.MaxLength = 20
        Me.txtPlantID.Name = "txtPlantID"
        Me.txtPlantID.Size = New System.Drawing.Size(175, 26)
        Me.txtPlantID.TabIndex = 15
        '
        'txtTelephone
        '
        Me.txtTelephone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTelephone.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtTelephone.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTelephone.iFormat = "###########.00"
        Me.txtTelephone.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtTelephone.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtTelephone.iMax = CType(0, Long)
        Me.txtTelephone.iMin = CType(0, Long)
        Me.txtTelephone.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AllChar
        Me.txtTelephone.Location = New System.Drawing.Point(168, 249)
        Me.txtTelephone.MaxLength = 20
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.Size = New System.Drawing.Size(174, 26)
        Me.txtTelephone.TabIndex = 13
        '
        'txtCity
        '
        Me.txtCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtCity.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCity.iFormat = "###########.00"
        Me.txtCity.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtCity.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtCity.iMax = CType(0, Long)
        Me.txtCity.iMin = CType(0, Long)
        Me.txtCity.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AllChar
        Me.txtCity.Location = New System.Drawing.Point(168, 217)
        Me.txtCity.MaxLength = 30
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(424, 26)
        Me.txtCity.TabIndex = 11
        '
        'txtAdd2
        '
        Me.txtAdd2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtAdd2.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAdd2.iFormat = "###########.00"
        Me.txtAdd2.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtAdd2.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtAdd2.iMax = CType(0, Long)
        Me.txtAdd2.iMin = CType(0, Long)
        Me.txtAdd2.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AllChar
        Me.txtAdd2.Location = New System.Drawing.Point(168, 185)
        Me.txtAdd2.MaxLength = 90
        Me.txtAdd2.Name = "txtAdd2"
        Me.txtAdd2.Size = New System.Drawing.Size(424, 26)
        Me.txtAdd2.TabIndex = 9
        '
        'txtAdd1
        '
        Me.txtAdd1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdd1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtAdd1.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAdd1.iFormat = "###########.00"
        Me.txtAdd1.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtAdd1.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtAdd1.iMax = CType(0, Long)
        Me.txtAdd1.iMin = CType(0, Long)
        Me.txtAdd1.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AllChar
        Me.txtAdd1.Location = New System.Drawing.Point(168, 153)
        Me.txtAdd1.MaxLength = 90
        Me.txtAdd1.Name = "txtAdd1"
        Me.txtAdd1.Size = New System.Drawing.Size(424, 26)
        Me.txtAdd1.TabIndex = 8
        '
        'txtCompanyName
        '
        Me.txtCompanyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompanyName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtCompanyName.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCompanyName.iFormat = "###########.00"
        Me.txtCompanyName.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtCompanyName.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtCompanyName.iMax = CType(0, Long)
        Me.txtCompanyName.iMin = CType(0, Long)
        Me.txtCompanyName.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AllChar
        Me.txtCompanyName.Location = New System.Drawing.Point(168, 121)
        Me.txtCompanyName.MaxLength = 50
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(424, 26)
        Me.txtCompanyName.TabIndex = 6
        '
        'txtCompanyShortName
        '
        Me.txtCompanyShortName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompanyShortName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCompanyShortName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtCompanyShortName.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCompanyShortName.iFormat = "###########.00"
        Me.txtCompanyShortName.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtCompanyShortName.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtCompanyShortName.iMax = CType(0, Long)
        Me.txtCompanyShortName.iMin = CType(0, Long)
        Me.txtCompanyShortName.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AllChar
        Me.txtCompanyShortName.Location = New System.Drawing.Point(168, 89)
        Me.txtCompanyShortName.MaxLength = 5
        Me.txtCompanyShortName.Name = "txtCompanyShortName"
        Me.txtCompanyShortName.Size = New System.Drawing.Size(108, 26)
        Me.txtCompanyShortName.TabIndex = 2
        '
        'lblRegKey
        '
        Me.lblRegKey.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblRegKey.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblRegKey.Location = New System.Drawing.Point(69, 56)
        Me.lblRegKey.Name = "lblRegKey"
        Me.lblRegKey.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblRegKey.Size = New System.Drawing.Size(80, 16)
        Me.lblRegKey.TabIndex = 20
        Me.lblRegKey.Text = "Reg. Key"
        Me.ToolTip1.SetToolTip(Me.lblRegKey, "Reg Key")
        '
        'lblWebsite
        '
        Me.lblWebsite.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblWebsite.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblWebsite.Location = New System.Drawing.Point(85, 286)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblWebsite.Size = New System.Drawing.Size(76, 16)
        Me.lblWebsite.TabIndex = 18
        Me.lblWebsite.Text = "GST No"
        Me.ToolTip1.SetToolTip(Me.lblWebsite, "Website")
        '
        'lblEmainl
        '
        Me.lblEmainl.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblEmainl.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblEmainl.Location = New System.Drawing.Point(374, 254)
        Me.lblEmainl.Name = "lblEmainl"
        Me.lblEmainl.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblEmainl.Size = New System.Drawing.Size(57, 16)
        Me.lblEmainl.TabIndex = 16
        Me.lblEmainl.Text = "Email"
        Me.ToolTip1.SetToolTip(Me.lblEmainl, "Email")
        '
        'lblFax
        '
        Me.lblFax.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblFax.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblFax.Location = New System.Drawing.Point(50, 22)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(103, 21)
        Me.lblFax.TabIndex = 14
        Me.lblFax.Text = "Plant "
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblFax, "Fax")
        '
        'lblTelphon
        '
        Me.lblTelphon.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTelphon.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblTelphon.Location = New System.Drawing.Point(100, 254)
        Me.lblTelphon.Name = "lblTelphon"
        Me.lblTelphon.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTelphon.Size = New System.Drawing.Size(62, 16)
        Me.lblTelphon.TabIndex = 12
        Me.lblTelphon.Text = "Phone"
        Me.ToolTip1.SetToolTip(Me.lblTelphon, "Phone")
        '
        'lblAdd1
        '
        Me.lblAdd1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblAdd1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblAdd1.Location = New System.Drawing.Point(86, 158)
        Me.lblAdd1.Name = "lblAdd1"
        Me.lblAdd1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAdd1.Size = New System.Drawing.Size(76, 16)
        Me.lblAdd1.TabIndex = 7
        Me.lblAdd1.Text = "Address"
        Me.ToolTip1.SetToolTip(Me.lblAdd1, "Address")
        '
        'lblCity
        '
        Me.lblCity.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblCity.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblCity.Location = New System.Drawing.Point(116, 222)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCity.Size = New System.Drawing.Size(46, 16)
        Me.lblCity.TabIndex = 10
        Me.lblCity.Text = "City"
        Me.ToolTip1.SetToolTip(Me.lblCity, "City")
        '
        'lblComanyName
        '
        Me.lblComanyName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblComanyName.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblComanyName.Location = New System.Drawing.Point(30, 126)
        Me.lblComanyName.Name = "lblComanyName"
        Me.lblComanyName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblComanyName.Size = New System.Drawing.Size(132, 16)
        Me.lblComanyName.TabIndex = 5
        Me.lblComanyName.Text = "Company Name"
        Me.ToolTip1.SetToolTip(Me.lblComanyName, "Company Name")
        '
        'lblCompanyShortName
        '
        Me.lblCompanyShortName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblCompanyShortName.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblCompanyShortName.Location = New System.Drawing.Point(60, 94)
        Me.lblCompanyShortName.Name = "lblCompanyShortName"
        Me.lblCompanyShortName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCompanyShortName.Size = New System.Drawing.Size(102, 16)
        Me.lblCompanyShortName.TabIndex = 1
        Me.lblCompanyShortName.Text = "Short Name "
        Me.ToolTip1.SetToolTip(Me.lblCompanyShortName, "Short Name ")
        '
        'txtCoCode
        '
        Me.txtCoCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtCoCode.Location = New System.Drawing.Point(553, 89)
        Me.txtCoCode.Name = "txtCoCode"
        Me.txtCoCode.ReadOnly = True
        Me.txtCoCode.Size = New System.Drawing.Size(39, 26)
        Me.txtCoCode.TabIndex = 4
        '
        'lblCoCode
        '
        Me.lblCoCode.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblCoCode.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblCoCode.Location = New System.Drawing.Point(462, 92)
        Me.lblCoCode.Name = "lblCoCode"
        Me.lblCoCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCoCode.Size = New System.Drawing.Size(73, 16)
        Me.lblCoCode.TabIndex = 3
        Me.lblCoCode.Text = "CoCode"
        Me.ToolTip1.SetToolTip(Me.lblCoCode, "CoCode")
        '
        'TL
        '
        Me.TL.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.TL.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TLAdd, Me.TLSave, Me.TLSearch, Me.TLDelete, Me.ToolStripSeparator2, Me.TLFirst, Me.TLPrivious, Me.TLNext, Me.TLLast, Me.ToolStripSeparator3, Me.TLExit})
        Me.TL.Location = New System.Drawing.Point(0, 0)
        Me.TL.Name = "TL"
        Me.TL.Size = New System.Drawing.Size(603, 39)
        Me.TL.TabIndex = 0
        Me.TL.Text = "ToolStrip"
        '
        'TLAdd
        '
        Me.TLAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLAdd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLAdd.Image = CType(resources.GetObject("TLAdd.Image"), System.Drawing.Image)
        Me.TLAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLAdd.Name = "TLAdd"
        Me.TLAdd.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLAdd.Size = New System.Drawing.Size(46, 36)
        Me.TLAdd.Text = "Add"
        Me.TLAdd.ToolTipText = "(F2),(Ctrl+A) - To Add New"
        '
        'TLSave
        '
        Me.TLSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLSave.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLSave.Image = CType(resources.GetObject("TLSave.Image"), System.Drawing.Image)
        Me.TLSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLSave.Name = "TLSave"
        Me.TLSave.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLSave.Size = New System.Drawing.Size(46, 36)
        Me.TLSave.Text = "Save"
        Me.TLSave.ToolTipText = "(F10),(Ctrl+S) - To Save"
        '
        'TLSearch
        '
        Me.TLSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLSearch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLSearch.Image = CType(resources.GetObject("TLSearch.Image"), System.Drawing.Image)
        Me.TLSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLSearch.Name = "TLSearch"
        Me.TLSearch.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLSearch.Size = New System.Drawing.Size(46, 36)
        Me.TLSearch.Text = "Search"
        Me.TLSearch.ToolTipText = "(F3),(Ctrl+E) - To Search"
        '
        'TLDelete
        '
        Me.TLDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLDelete.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLDelete.Image = CType(resources.GetObject("TLDelete.Image"), System.Drawing.Image)
        Me.TLDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLDelete.Name = "TLDelete"
        Me.TLDelete.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLDelete.Size = New System.Drawing.Size(46, 36)
        Me.TLDelete.Text = "Delete"
        Me.TLDelete.ToolTipText = "(Ctrl+D) - To Delete"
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
        Me.TLFirst.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLFirst.Image = CType(resources.GetObject("TLFirst.Image"), System.Drawing.Image)
        Me.TLFirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLFirst.Name = "TLFirst"
        Me.TLFirst.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLFirst.Size = New System.Drawing.Size(46, 36)
        Me.TLFirst.Text = "First"
        Me.TLFirst.ToolTipText = "(F6),(Ctrl+F) - To Move First"
        '
        'TLPrivious
        '
        Me.TLPrivious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLPrivious.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLPrivious.Image = CType(resources.GetObject("TLPrivious.Image"), System.Drawing.Image)
        Me.TLPrivious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLPrivious.Name = "TLPrivious"
        Me.TLPrivious.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLPrivious.Size = New System.Drawing.Size(46, 36)
        Me.TLPrivious.Text = "Privous"
        Me.TLPrivious.ToolTipText = "(F7),(Ctrl+P) - To Move Priv"
        '
        'TLNext
        '
        Me.TLNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLNext.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLNext.Image = CType(resources.GetObject("TLNext.Image"), System.Drawing.Image)
        Me.TLNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLNext.Name = "TLNext"
        Me.TLNext.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLNext.Size = New System.Drawing.Size(46, 36)
        Me.TLNext.Text = "Next"
        Me.TLNext.ToolTipText = "(F8),(Ctrl+N) - To Move Next"
        '
        'TLLast
        '
        Me.TLLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLLast.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLLast.Image = CType(resources.GetObject("TLLast.Image"), System.Drawing.Image)
        Me.TLLast.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLLast.Name = "TLLast"
        Me.TLLast.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TLLast.Size = New System.Drawing.Size(46, 36)
        Me.TLLast.Text = "Last"
        Me.TLLast.ToolTipText = "(F9),(Ctrl+L) - To Move Last"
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
        Me.TLExit.ToolTipText = "(Ctrl+X) - To Exit"
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 39)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(603, 34)
        Me.Panel2.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(603, 34)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company Master"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label2.Location = New System.Drawing.Point(342, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(154, 21)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "No Of Weighbridge "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label2, "Fax")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtNo_Of_WB)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.btnGenerate_File)
        Me.GroupBox1.Controls.Add(Me.btnTest_Reg_Key)
        Me.GroupBox1.Controls.Add(Me.txtRegKey)
        Me.GroupBox1.Controls.Add(Me.txtPlantID)
        Me.GroupBox1.Controls.Add(Me.lblFax)
        Me.GroupBox1.Controls.Add(Me.lblRegKey)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 313)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(585, 180)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Reg Key :"
        '
        'txtNo_Of_WB
        '
        Me.txtNo_Of_WB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNo_Of_WB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtNo_Of_WB.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNo_Of_WB.iFormat = "###########"
        Me.txtNo_Of_WB.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtNo_Of_WB.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtNo_Of_WB.iMax = CType(0, Long)
        Me.txtNo_Of_WB.iMin = CType(0, Long)
        Me.txtNo_Of_WB.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.NumericText
        Me.txtNo_Of_WB.Location = New System.Drawing.Point(496, 19)
        Me.txtNo_Of_WB.MaxLength = 20
        Me.txtNo_Of_WB.Name = "txtNo_Of_WB"
        Me.txtNo_Of_WB.Size = New System.Drawing.Size(83, 26)
        Me.txtNo_Of_WB.TabIndex = 32
        Me.txtNo_Of_WB.Text = "1"
        '
        'btnGenerate_File
        '
        Me.btnGenerate_File.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGenerate_File.Location = New System.Drawing.Point(156, 150)
        Me.btnGenerate_File.Name = "btnGenerate_File"
        Me.btnGenerate_File.Size = New System.Drawing.Size(74, 22)
        Me.btnGenerate_File.TabIndex = 30
        Me.btnGenerate_File.Text = "Generate File"
        Me.btnGenerate_File.UseVisualStyleBackColor = True
        '
        'btnTest_Reg_Key
        '
        Me.btnTest_Reg_Key.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTest_Reg_Key.Location = New System.Drawing.Point(505, 150)
        Me.btnTest_Reg_Key.Name = "btnTest_Reg_Key"
        Me.btnTest_Reg_Key.Size = New System.Drawing.Size(74, 22)
        Me.btnTest_Reg_Key.TabIndex = 29
        Me.btnTest_Reg_Key.Text = "Test Reg. Key"
        Me.btnTest_Reg_Key.UseVisualStyleBackColor = True
        '
        'FrmCompanyMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(603, 495)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtWebsite)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.TL)
        Me.Controls.Add(Me.txtCompanyShortName)
        Me.Controls.Add(Me.lblEmainl)
        Me.Controls.Add(Me.lblCoCode)
        Me.Controls.Add(Me.lblWebsite)
        Me.Controls.Add(Me.txtTelephone)
        Me.Controls.Add(Me.txtCoCode)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.lblTelphon)
        Me.Controls.Add(Me.lblCompanyShortName)
        Me.Controls.Add(Me.lblAdd1)
        Me.Controls.Add(Me.txtAdd2)
        Me.Controls.Add(Me.txtCompanyName)
        Me.Controls.Add(Me.lblComanyName)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.txtAdd1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCompanyMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Company Master"
        Me.TL.ResumeLayout(False)
        Me.TL.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCoCode As System.Windows.Forms.TextBox
    Friend WithEvents lblCoCode As System.Windows.Forms.Label
    Friend WithEvents lblAdd1 As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblComanyName As System.Windows.Forms.Label
    Friend WithEvents lblCompanyShortName As System.Windows.Forms.Label
    Friend WithEvents lblTelphon As System.Windows.Forms.Label
    Friend WithEvents lblWebsite As System.Windows.Forms.Label
    Friend WithEvents lblEmainl As System.Windows.Forms.Label
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents lblRegKey As System.Windows.Forms.Label
    Friend WithEvents txtRegKey As UserControlLibrery.NumericTextBox
    Friend WithEvents txtWebsite As UserControlLibrery.NumericTextBox
    Friend WithEvents txtEmail As UserControlLibrery.NumericTextBox
    Friend WithEvents txtPlantID As UserControlLibrery.NumericTextBox
    Friend WithEvents txtTelephone As UserControlLibrery.NumericTextBox
    Friend WithEvents txtCity As UserControlLibrery.NumericTextBox
    Friend WithEvents txtAdd2 As UserControlLibrery.NumericTextBox
    Friend WithEvents txtAdd1 As UserControlLibrery.NumericTextBox
    Friend WithEvents txtCompanyName As UserControlLibrery.NumericTextBox
    Friend WithEvents txtCompanyShortName As UserControlLibrery.NumericTextBox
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
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnTest_Reg_Key As System.Windows.Forms.Button
    Friend WithEvents btnGenerate_File As System.Windows.Forms.Button
    Friend WithEvents txtNo_Of_WB As UserControlLibrery.NumericTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
End Namespace
