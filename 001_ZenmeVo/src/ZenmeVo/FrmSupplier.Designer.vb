Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSupplier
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSupplier))
        Me.txtSupplier_Code_No = New UserControlLibrery.NumericTextBox()
        Me.lblSupplier_Code_No = New System.Windows.Forms.Label()
        Me.txtSupplier_Name = New UserControlLibrery.NumericTextBox()
        Me.lblSupplier_Name = New System.Windows.Forms.Label()
        Me.txtAdd1 = New UserControlLibrery.NumericTextBox()
        Me.lblAdd1 = New System.Windows.Forms.Label()
        Me.txtAdd2 = New UserControlLibrery.NumericTextBox()
        Me.lblAdd2 = New System.Windows.Forms.Label()
        Me.txtCity = New UserControlLibrery.NumericTextBox()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.txtPhone = New UserControlLibrery.NumericTextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.txtMobile = New UserControlLibrery.NumericTextBox()
        Me.lblMobile = New System.Windows.Forms.Label()
        Me.txtEmail = New UserControlLibrery.NumericTextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtWebsite = New UserControlLibrery.NumericTextBox()
        Me.lblWebsite = New System.Windows.Forms.Label()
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
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TL.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSupplier_Code_No
        '
        Me.txtSupplier_Code_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupplier_Code_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupplier_Code_No.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSupplier_Code_No.iFormat = "###########.00"
        Me.txtSupplier_Code_No.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtSupplier_Code_No.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtSupplier_Code_No.iMax = CType(0, Long)
        Me.txtSupplier_Code_No.iMin = CType(0, Long)
        Me.txtSupplier_Code_No.iTextType = CType(0, UserControlLibrery.NumericTextBox.EnmTextType)
        Me.txtSupplier_Code_No.Location = New System.Drawing.Point(186, 91)
        Me.txtSupplier_Code_No.MaxLength = 10
        Me.txtSupplier_Code_No.Name = "txtSupplier_Code_No"
        Me.txtSupplier_Code_No.Size = New System.Drawing.Size(187, 26)
        Me.txtSupplier_Code_No.TabIndex = 2
        '
        'lblSupplier_Code_No
        '
        Me.lblSupplier_Code_No.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplier_Code_No.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblSupplier_Code_No.Location = New System.Drawing.Point(30, 96)
        Me.lblSupplier_Code_No.Name = "lblSupplier_Code_No"
        Me.lblSupplier_Code_No.Size = New System.Drawing.Size(150, 16)
        Me.lblSupplier_Code_No.TabIndex = 1
        Me.lblSupplier_Code_No.Text = "Code No :"
        Me.lblSupplier_Code_No.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSupplier_Code_No, "Code No :")
        '
        'txtSupplier_Name
        '
        Me.txtSupplier_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupplier_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupplier_Name.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSupplier_Name.iFormat = "###########.00"
        Me.txtSupplier_Name.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtSupplier_Name.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtSupplier_Name.iMax = CType(0, Long)
        Me.txtSupplier_Name.iMin = CType(0, Long)
        Me.txtSupplier_Name.iTextType = CType(0, UserControlLibrery.NumericTextBox.EnmTextType)
        Me.txtSupplier_Name.Location = New System.Drawing.Point(186, 125)
        Me.txtSupplier_Name.MaxLength = 150
        Me.txtSupplier_Name.Name = "txtSupplier_Name"
        Me.txtSupplier_Name.Size = New System.Drawing.Size(463, 26)
        Me.txtSupplier_Name.TabIndex = 4
        '
        'lblSupplier_Name
        '
        Me.lblSupplier_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplier_Name.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblSupplier_Name.Location = New System.Drawing.Point(30, 130)
        Me.lblSupplier_Name.Name = "lblSupplier_Name"
        Me.lblSupplier_Name.Size = New System.Drawing.Size(150, 16)
        Me.lblSupplier_Name.TabIndex = 3
        Me.lblSupplier_Name.Text = "Supplier Name "
        Me.lblSupplier_Name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSupplier_Name, "Supplier Name ")
        '
        'txtAdd1
        '
        Me.txtAdd1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdd1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd1.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAdd1.iFormat = "###########.00"
        Me.txtAdd1.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtAdd1.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtAdd1.iMax = CType(0, Long)
        Me.txtAdd1.iMin = CType(0, Long)
        Me.txtAdd1.iTextType = CType(0, UserControlLibrery.NumericTextBox.EnmTextType)
        Me.txtAdd1.Location = New System.Drawing.Point(186, 159)
        Me.txtAdd1.MaxLength = 50
        Me.txtAdd1.Name = "txtAdd1"
        Me.txtAdd1.Size = New System.Drawing.Size(463, 26)
        Me.txtAdd1.TabIndex = 6
        '
        'lblAdd1
        '
        Me.lblAdd1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdd1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblAdd1.Location = New System.Drawing.Point(30, 164)
        Me.lblAdd1.Name = "lblAdd1"
        Me.lblAdd1.Size = New System.Drawing.Size(150, 16)
        Me.lblAdd1.TabIndex = 5
        Me.lblAdd1.Text = "Address 1 :"
        Me.lblAdd1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblAdd1, "Address 1 :")
        '
        'txtAdd2
        '
        Me.txtAdd2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd2.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAdd2.iFormat = "###########.00"
        Me.txtAdd2.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtAdd2.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtAdd2.iMax = CType(0, Long)
        Me.txtAdd2.iMin = CType(0, Long)
        Me.txtAdd2.iTextType = CType(0, UserControlLibrery.NumericTextBox.EnmTextType)
        Me.txtAdd2.Location = New System.Drawing.Point(186, 193)
        Me.txtAdd2.MaxLength = 50
        Me.txtAdd2.Name = "txtAdd2"
        Me.txtAdd2.Size = New System.Drawing.Size(463, 26)
        Me.txtAdd2.TabIndex = 8
        '
        'lblAdd2
        '
        Me.lblAdd2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdd2.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblAdd2.Location = New System.Drawing.Point(30, 198)
        Me.lblAdd2.Name = "lblAdd2"
        Me.lblAdd2.Size = New System.Drawing.Size(150, 16)
        Me.lblAdd2.TabIndex = 7
        Me.lblAdd2.Text = "Address 2 :"
        Me.lblAdd2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblAdd2, "Address 2 :")
        '
        'txtCity
        '
        Me.txtCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCity.iFormat = "###########.00"
        Me.txtCity.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtCity.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtCity.iMax = CType(0, Long)
        Me.txtCity.iMin = CType(0, Long)
        Me.txtCity.iTextType = CType(0, UserControlLibrery.NumericTextBox.EnmTextType)
        Me.txtCity.Location = New System.Drawing.Point(186, 227)
        Me.txtCity.MaxLength = 30
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(187, 26)
        Me.txtCity.TabIndex = 10
        '
        'lblCity
        '
        Me.lblCity.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblCity.Location = New System.Drawing.Point(30, 232)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(150, 16)
        Me.lblCity.TabIndex = 9
        Me.lblCity.Text = "City :"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblCity, "City :")
        '
        'txtPhone
        '
        Me.txtPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPhone.iFormat = "###########.00"
        Me.txtPhone.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtPhone.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtPhone.iMax = CType(0, Long)
        Me.txtPhone.iMin = CType(0, Long)
        Me.txtPhone.iTextType = CType(0, UserControlLibrery.NumericTextBox.EnmTextType)
        Me.txtPhone.Location = New System.Drawing.Point(186, 261)
        Me.txtPhone.MaxLength = 15
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(187, 26)
        Me.txtPhone.TabIndex = 12
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblPhone.Location = New System.Drawing.Point(30, 266)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(150, 16)
        Me.lblPhone.TabIndex = 11
        Me.lblPhone.Text = "Phone :"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPhone, "Phone :")
        '
        'txtMobile
        '
        Me.txtMobile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobile.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMobile.iFormat = "###########.00"
        Me.txtMobile.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtMobile.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtMobile.iMax = CType(0, Long)
        Me.txtMobile.iMin = CType(0, Long)
        Me.txtMobile.iTextType = CType(0, UserControlLibrery.NumericTextBox.EnmTextType)
        Me.txtMobile.Location = New System.Drawing.Point(186, 295)
        Me.txtMobile.MaxLength = 15
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(187, 26)
        Me.txtMobile.TabIndex = 14
        '
        'lblMobile
        '
        Me.lblMobile.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobile.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblMobile.Location = New System.Drawing.Point(30, 300)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(150, 16)
        Me.lblMobile.TabIndex = 13
        Me.lblMobile.Text = "Mobile :"
        Me.lblMobile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblMobile, "Mobile :")
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEmail.iFormat = "###########.00"
        Me.txtEmail.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtEmail.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtEmail.iMax = CType(0, Long)
        Me.txtEmail.iMin = CType(0, Long)
        Me.txtEmail.iTextType = CType(0, UserControlLibrery.NumericTextBox.EnmTextType)
        Me.txtEmail.Location = New System.Drawing.Point(186, 329)
        Me.txtEmail.MaxLength = 30
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(463, 26)
        Me.txtEmail.TabIndex = 16
        '
        'lblEmail
        '
        Me.lblEmail.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblEmail.Location = New System.Drawing.Point(30, 334)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(150, 16)
        Me.lblEmail.TabIndex = 15
        Me.lblEmail.Text = "Email :"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblEmail, "Email :")
        '
        'txtWebsite
        '
        Me.txtWebsite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWebsite.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWebsite.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWebsite.iFormat = "###########.00"
        Me.txtWebsite.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtWebsite.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtWebsite.iMax = CType(0, Long)
        Me.txtWebsite.iMin = CType(0, Long)
        Me.txtWebsite.iTextType = CType(0, UserControlLibrery.NumericTextBox.EnmTextType)
        Me.txtWebsite.Location = New System.Drawing.Point(186, 363)
        Me.txtWebsite.MaxLength = 30
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Size = New System.Drawing.Size(463, 26)
        Me.txtWebsite.TabIndex = 18
        '
        'lblWebsite
        '
        Me.lblWebsite.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsite.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblWebsite.Location = New System.Drawing.Point(30, 368)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(150, 16)
        Me.lblWebsite.TabIndex = 17
        Me.lblWebsite.Text = "Website :"
        Me.lblWebsite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblWebsite, "Website :")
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
        Me.lblHeading.Text = "Supplier Master"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmSupplier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(661, 407)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.TL)
        Me.Controls.Add(Me.txtSupplier_Code_No)
        Me.Controls.Add(Me.lblSupplier_Code_No)
        Me.Controls.Add(Me.txtSupplier_Name)
        Me.Controls.Add(Me.lblSupplier_Name)
        Me.Controls.Add(Me.txtAdd1)
        Me.Controls.Add(Me.lblAdd1)
        Me.Controls.Add(Me.txtAdd2)
        Me.Controls.Add(Me.lblAdd2)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.txtMobile)
        Me.Controls.Add(Me.lblMobile)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtWebsite)
        Me.Controls.Add(Me.lblWebsite)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSupplier"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Supplier Master"
        Me.TL.ResumeLayout(False)
        Me.TL.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSupplier_Code_No As UserControlLibrery.NumericTextBox
    Friend WithEvents lblSupplier_Code_No As System.Windows.Forms.Label
    Friend WithEvents txtSupplier_Name As UserControlLibrery.NumericTextBox
    Friend WithEvents lblSupplier_Name As System.Windows.Forms.Label
    Friend WithEvents txtAdd1 As UserControlLibrery.NumericTextBox
    Friend WithEvents lblAdd1 As System.Windows.Forms.Label
    Friend WithEvents txtAdd2 As UserControlLibrery.NumericTextBox
    Friend WithEvents lblAdd2 As System.Windows.Forms.Label
    Friend WithEvents txtCity As UserControlLibrery.NumericTextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtPhone As UserControlLibrery.NumericTextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtMobile As UserControlLibrery.NumericTextBox
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents txtEmail As UserControlLibrery.NumericTextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtWebsite As UserControlLibrery.NumericTextBox
    Friend WithEvents lblWebsite As System.Windows.Forms.Label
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
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
End Namespace
