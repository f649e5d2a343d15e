Namespace ZenmeVo
Partial Class FrmNetPrintSetting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmNetPrintSetting))
        Me.cmbControll = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTop = New System.Windows.Forms.TextBox()
        Me.lblTop = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLeft = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.btnSet_Paper_Size = New System.Windows.Forms.Button()
        Me.chkIs_bold = New System.Windows.Forms.CheckBox()
        Me.chkIs_Visible = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtFont_Size = New System.Windows.Forms.TextBox()
        Me.btnSet_Field_Property = New System.Windows.Forms.Button()
        Me.pnl_Report = New System.Windows.Forms.Panel()
        Me.Daily_Ref_Ticket_No = New System.Windows.Forms.Button()
        Me.Carton_Wt = New System.Windows.Forms.Button()
        Me.SFT_LBH = New System.Windows.Forms.Button()
        Me.SFT_H = New System.Windows.Forms.Button()
        Me.SFT_B = New System.Windows.Forms.Button()
        Me.SFT_L = New System.Windows.Forms.Button()
        Me.Add_Charges = New System.Windows.Forms.Button()
        Me.Long_Leaf = New System.Windows.Forms.Button()
        Me.Red_Leaf = New System.Windows.Forms.Button()
        Me.Rain_Leaf = New System.Windows.Forms.Button()
        Me.Bardan_Wt = New System.Windows.Forms.Button()
        Me.Bardan_Qty = New System.Windows.Forms.Button()
        Me.Deduction_Per = New System.Windows.Forms.Button()
        Me.Reel_No = New System.Windows.Forms.Button()
        Me.Batch_No = New System.Windows.Forms.Button()
        Me.Supplier_Wt_Diffrence_Text = New System.Windows.Forms.Button()
        Me.Supplier_Wt_Diffrence = New System.Windows.Forms.Button()
        Me.Supplier_Wt_Text = New System.Windows.Forms.Button()
        Me.Supplier_Wt = New System.Windows.Forms.Button()
        Me.InOut_Type = New System.Windows.Forms.Button()
        Me.Duplicate_Print = New System.Windows.Forms.Button()
        Me.Amount_text = New System.Windows.Forms.Button()
        Me.Amount = New System.Windows.Forms.Button()
        Me.Price_Text = New System.Windows.Forms.Button()
        Me.Price = New System.Windows.Forms.Button()
        Me.Final_Wt = New System.Windows.Forms.Button()
        Me.Final_Kg = New System.Windows.Forms.Button()
        Me.Final_Weight = New System.Windows.Forms.Button()
        Me.Deduction_Wt = New System.Windows.Forms.Button()
        Me.Deduction_Kg = New System.Windows.Forms.Button()
        Me.Deduction_Weight = New System.Windows.Forms.Button()
        Me.Net_Wt = New System.Windows.Forms.Button()
        Me.Tare_Wt = New System.Windows.Forms.Button()
        Me.Gross_Wt = New System.Windows.Forms.Button()
        Me.Nt_Kg = New System.Windows.Forms.Button()
        Me.Tr_Kg = New System.Windows.Forms.Button()
        Me.Gr_Kg = New System.Windows.Forms.Button()
        Me.PaymentMode = New System.Windows.Forms.Button()
        Me.Extra3 = New System.Windows.Forms.Button()
        Me.Extra1 = New System.Windows.Forms.Button()
        Me.Footer_Detail = New System.Windows.Forms.Button()
        Me.User_Name = New System.Windows.Forms.Button()
        Me.PCS = New System.Windows.Forms.Button()
        Me.Print_Time = New System.Windows.Forms.Button()
        Me.Tare_Time = New System.Windows.Forms.Button()
        Me.Gross_Time = New System.Windows.Forms.Button()
        Me.Charges = New System.Windows.Forms.Button()
        Me.Signature_Seprater_Line = New System.Windows.Forms.Button()
        Me.Operator_sign = New System.Windows.Forms.Button()
        Me.Net_Weight = New System.Windows.Forms.Button()
        Me.Gross_Date = New System.Windows.Forms.Button()
        Me.Tare_Date = New System.Windows.Forms.Button()
        Me.Gross_Weight = New System.Windows.Forms.Button()
        Me.Tare_Weight = New System.Windows.Forms.Button()
        Me.Weight_Seprater_Line = New System.Windows.Forms.Button()
        Me.Field06_Name = New System.Windows.Forms.Button()
        Me.Field05_Name = New System.Windows.Forms.Button()
        Me.Field03_Name = New System.Windows.Forms.Button()
        Me.Field04_Name = New System.Windows.Forms.Button()
        Me.Item_Name = New System.Windows.Forms.Button()
        Me.Field02_Name = New System.Windows.Forms.Button()
        Me.Field01_Name = New System.Windows.Forms.Button()
        Me.Vehicle_No = New System.Windows.Forms.Button()
        Me.Supplier_Name = New System.Windows.Forms.Button()
        Me.Party_Name = New System.Windows.Forms.Button()
        Me.Print_Date = New System.Windows.Forms.Button()
        Me.Ticket_No = New System.Windows.Forms.Button()
        Me.Heading_Seprater_Line = New System.Windows.Forms.Button()
        Me.Company_Address = New System.Windows.Forms.Button()
        Me.Company_Name = New System.Windows.Forms.Button()
        Me.Extra2 = New System.Windows.Forms.Button()
        Me.Extra4 = New System.Windows.Forms.Button()
        Me.pnl_Hight_Wedth = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.chkActive_Paper_Line_Feed = New System.Windows.Forms.CheckBox()
        Me.txtPaper_Line_Feed = New System.Windows.Forms.TextBox()
        Me.chkActive_Paper_Reverse_Feed = New System.Windows.Forms.CheckBox()
        Me.txtPaper_Reverse_Feed = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.OpsSlip_Print_Date = New System.Windows.Forms.RadioButton()
        Me.OpsEntry_Date = New System.Windows.Forms.RadioButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkPrint_Duplicate_On_RePrinting = New System.Windows.Forms.CheckBox()
        Me.chkIs_Manual_Weight_Indication = New System.Windows.Forms.CheckBox()
        Me.chkIs_Ticket_Cutting_Line = New System.Windows.Forms.CheckBox()
        Me.txtNo_Of_Copy = New System.Windows.Forms.TextBox()
        Me.chkIsTwo_Copy_In_One_Page = New System.Windows.Forms.CheckBox()
        Me.chkDraw_Box = New System.Windows.Forms.CheckBox()
        Me.chkIs_Preprinted = New System.Windows.Forms.CheckBox()
        Me.pnl_Heading_Size = New System.Windows.Forms.Panel()
        Me.TxtValue_Size = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtHeading_size = New System.Windows.Forms.TextBox()
        Me.LblHdr_size = New System.Windows.Forms.Label()
        Me.PnlSize = New System.Windows.Forms.Panel()
        Me.lblTotal_Char = New System.Windows.Forms.Label()
        Me.txtTotal_Char = New System.Windows.Forms.TextBox()
        Me.lblLeft_Slip = New System.Windows.Forms.Label()
        Me.txtSlip_Left = New System.Windows.Forms.TextBox()
        Me.lblTop_Slip = New System.Windows.Forms.Label()
        Me.txtSlip_Top = New System.Windows.Forms.TextBox()
        Me.pnlTest_Print = New System.Windows.Forms.Panel()
        Me.lblTk_No = New System.Windows.Forms.Label()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.Pr = New System.Windows.Forms.ProgressBar()
        Me.txtTicket_No = New System.Windows.Forms.TextBox()
        Me.pnl_Field_Proparty = New System.Windows.Forms.Panel()
        Me.cmbVisible_On = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtField_Text = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblField_Height = New System.Windows.Forms.Label()
        Me.txtField_Height = New System.Windows.Forms.TextBox()
        Me.lblField_Width = New System.Windows.Forms.Label()
        Me.txtField_Width = New System.Windows.Forms.TextBox()
        Me.cmbText_Align = New System.Windows.Forms.ComboBox()
        Me.btnRefresh_Field_Setting_From_Master = New System.Windows.Forms.Button()
        Me.btnAuto_Arrange_Field = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.pnl_Save = New System.Windows.Forms.Panel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave_Edited = New System.Windows.Forms.Button()
        Me.btnDefault = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.lblTicket_type = New System.Windows.Forms.Label()
        Me.cmbTicket_Type = New System.Windows.Forms.ComboBox()
        Me.pnl_Ticket_Type = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtLogo_Top = New System.Windows.Forms.TextBox()
        Me.txtLogo_Left = New System.Windows.Forms.TextBox()
        Me.txtLogo_Width = New System.Windows.Forms.TextBox()
        Me.txtLogo_Height = New System.Windows.Forms.TextBox()
        Me.txtAll_Controll_Font_Size = New System.Windows.Forms.TextBox()
        Me.cmbFont_Name = New System.Windows.Forms.ComboBox()
        Me.btnSet_All_Control_Font_Size = New System.Windows.Forms.Button()
        Me.btnSet_Default_All_Control_Font_Size = New System.Windows.Forms.Button()
        Me.btnExport_To_XML = New System.Windows.Forms.Button()
        Me.LstFile_List = New System.Windows.Forms.ListBox()
        Me.btnImport_From_XML = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkApply_Height_all = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtApply_Height_All = New System.Windows.Forms.TextBox()
        Me.chkApply_Width_All = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtApply_Width_All = New System.Windows.Forms.TextBox()
        Me.chkApply_Font_Size = New System.Windows.Forms.CheckBox()
        Me.chkApply_Font = New System.Windows.Forms.CheckBox()
        Me.grpFont = New System.Windows.Forms.GroupBox()
        Me.opsSelected_Controll = New System.Windows.Forms.RadioButton()
        Me.opsAll_Controll = New System.Windows.Forms.RadioButton()
        Me.lblFont_Size1 = New System.Windows.Forms.Label()
        Me.lblAll_Control_Font_Name = New System.Windows.Forms.Label()
        Me.lblSet_Font_And_Size = New System.Windows.Forms.Label()
        Me.pnlLogo = New System.Windows.Forms.Panel()
        Me.lblLogo_Height = New System.Windows.Forms.Label()
        Me.lblLogo_Width = New System.Windows.Forms.Label()
        Me.lblLogo_LEft = New System.Windows.Forms.Label()
        Me.lblLogo_Top = New System.Windows.Forms.Label()
        Me.lblLogo_Path = New System.Windows.Forms.Label()
        Me.chkIs_Active_Logo = New System.Windows.Forms.CheckBox()
        Me.btnLogo_Browse = New System.Windows.Forms.Button()
        Me.txtLogo_Path = New UserControlLibrery.NumericTextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkTicket_Print_Set_TopMost = New System.Windows.Forms.CheckBox()
        Me.chkAsk_To_User_For_Print_Another_Copy = New System.Windows.Forms.CheckBox()
        Me.pnlPrinter = New System.Windows.Forms.Panel()
        Me.btnSet_Printer_Name = New System.Windows.Forms.Button()
        Me.cmbPrinter_Name = New System.Windows.Forms.ComboBox()
        Me.lblPrinter_Name = New System.Windows.Forms.Label()
        Me.pnlRuler_Setting = New System.Windows.Forms.Panel()
        Me.cmbRuler_Type = New System.Windows.Forms.ComboBox()
        Me.btnSet_Change_Ruler_Type = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.pnlSetting = New System.Windows.Forms.Panel()
        Me.tabSetting = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.PnlBg = New System.Windows.Forms.Panel()
        Me.vrulerControl = New Lyquidity.UtilityLibrary.Controls.RulerControl()
        Me.hrulerControl = New Lyquidity.UtilityLibrary.Controls.RulerControl()
        Me.pnl_Report.SuspendLayout()
        Me.pnl_Hight_Wedth.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnl_Heading_Size.SuspendLayout()
        Me.PnlSize.SuspendLayout()
        Me.pnlTest_Print.SuspendLayout()
        Me.pnl_Field_Proparty.SuspendLayout()
        Me.pnl_Save.SuspendLayout()
        Me.pnl_Ticket_Type.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpFont.SuspendLayout()
        Me.pnlLogo.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pnlPrinter.SuspendLayout()
        Me.pnlRuler_Setting.SuspendLayout()
        Me.pnlSetting.SuspendLayout()
        Me.tabSetting.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.PnlBg.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbControll
        '
        Me.cmbControll.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbControll.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbControll.FormattingEnabled = True
        Me.cmbControll.Location = New System.Drawing.Point(100, 8)
        Me.cmbControll.Name = "cmbControll"
        Me.cmbControll.Size = New System.Drawing.Size(243, 21)
        Me.cmbControll.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmbControll, "Select Field Name which you want to move or modify proparies Like " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Top-Position /Left-Pos" & _
                "ition/Hieght/Width/Font-Size/Text-Align/Bold etc...")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(3, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Select Field :"
        '
        'txtTop
        '
        Me.txtTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTop.Location = New System.Drawing.Point(100, 35)
        Me.txtTop.Name = "txtTop"
        Me.txtTop.Size = New System.Drawing.Size(59, 20)
        Me.txtTop.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtTop, "Top Position of Field in Picxel")
        '
        'lblTop
        '
        Me.lblTop.AutoSize = True
        Me.lblTop.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTop.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblTop.Location = New System.Drawing.Point(55, 39)
        Me.lblTop.Name = "lblTop"
        Me.lblTop.Size = New System.Drawing.Size(39, 13)
        Me.lblTop.TabIndex = 3
        Me.lblTop.Text = "Top :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(54, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Left :"
        '
        'txtLeft
        '
        Me.txtLeft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLeft.Location = New System.Drawing.Point(100, 61)
        Me.txtLeft.Name = "txtLeft"
        Me.txtLeft.Size = New System.Drawing.Size(59, 20)
        Me.txtLeft.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtLeft, "Left Position of Field in Picxel")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label4.Location = New System.Drawing.Point(49, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Height :"
        Me.ToolTip1.SetToolTip(Me.Label4, "Set Ticket Size. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if Ticket actule size in Inch then 1 Inch = 100 " & _
                "Pixcel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exa. - [8 x 6] = [ 800 x 600 ] / [8 x 5] = [ 800 x 500]")
        '
        'txtHeight
        '
        Me.txtHeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHeight.Location = New System.Drawing.Point(112, 27)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(59, 20)
        Me.txtHeight.TabIndex = 3
        Me.txtHeight.Text = "575"
        Me.ToolTip1.SetToolTip(Me.txtHeight, "Set Ticket Size. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if Ticket actule size in Inch then 1 Inch = 100 " & _
                "Pixcel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exa. - [8 x 6] = [ 800 x 600 ] / [8 x 5] = [ 800 x 500]")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label5.Location = New System.Drawing.Point(54, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Width :"
        Me.ToolTip1.SetToolTip(Me.Label5, "Set Ticket Size. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if Ticket actule size in Inch then 1 Inch = 100 " & _
                "Pixcel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exa. - [8 x 6] = [ 800 x 600 ] / [8 x 5] = [ 800 x 500]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " ")
        '
        'txtWidth
        '
        Me.txtWidth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWidth.Location = New System.Drawing.Point(112, 3)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(59, 20)
        Me.txtWidth.TabIndex = 1
        Me.txtWidth.Text = "760"
        Me.ToolTip1.SetToolTip(Me.txtWidth, "Set Ticket Size. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if Ticket actule size in Inch then 1 Inch = 100 " & _
                "Pixcel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exa. - [8 x 6] = [ 800 x 600 ] / [8 x 5] = [ 800 x 500]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " ")
        '
        'btnSet_Paper_Size
        '
        Me.btnSet_Paper_Size.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSet_Paper_Size.ForeColor = System.Drawing.Color.Maroon
        Me.btnSet_Paper_Size.Location = New System.Drawing.Point(113, 341)
        Me.btnSet_Paper_Size.Name = "btnSet_Paper_Size"
        Me.btnSet_Paper_Size.Size = New System.Drawing.Size(151, 45)
        Me.btnSet_Paper_Size.TabIndex = 4
        Me.btnSet_Paper_Size.Text = "Set Page Setting"
        Me.ToolTip1.SetToolTip(Me.btnSet_Paper_Size, "this button use for Save current Tab-Page Setting like" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[Page-Width/Page-H" & _
                "eight/Page-Top/Page_Left/" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Total-Line_charactor/Field-Heading-Size/" & _
                "Field-Text-Size/" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "etc...]")
        Me.btnSet_Paper_Size.UseVisualStyleBackColor = True
        '
        'chkIs_bold
        '
        Me.chkIs_bold.AutoSize = True
        Me.chkIs_bold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIs_bold.ForeColor = System.Drawing.Color.Navy
        Me.chkIs_bold.Location = New System.Drawing.Point(192, 37)
        Me.chkIs_bold.Name = "chkIs_bold"
        Me.chkIs_bold.Size = New System.Drawing.Size(47, 17)
        Me.chkIs_bold.TabIndex = 9
        Me.chkIs_bold.Text = "Bold"
        Me.ToolTip1.SetToolTip(Me.chkIs_bold, "want to Font Bold then select control from drop down box and " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "tick mark this check" & _
                "box and save setting.")
        Me.chkIs_bold.UseVisualStyleBackColor = True
        '
        'chkIs_Visible
        '
        Me.chkIs_Visible.AutoSize = True
        Me.chkIs_Visible.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIs_Visible.ForeColor = System.Drawing.Color.Navy
        Me.chkIs_Visible.Location = New System.Drawing.Point(192, 60)
        Me.chkIs_Visible.Name = "chkIs_Visible"
        Me.chkIs_Visible.Size = New System.Drawing.Size(67, 17)
        Me.chkIs_Visible.TabIndex = 10
        Me.chkIs_Visible.Text = "Is Visible"
        Me.ToolTip1.SetToolTip(Me.chkIs_Visible, "want to visible field then select control from drop down box and " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "tick mark this ch" & _
                "eckbox and save setting.")
        Me.chkIs_Visible.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label6.Location = New System.Drawing.Point(19, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Font Size :"
        '
        'txtFont_Size
        '
        Me.txtFont_Size.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFont_Size.Location = New System.Drawing.Point(100, 87)
        Me.txtFont_Size.Name = "txtFont_Size"
        Me.txtFont_Size.Size = New System.Drawing.Size(59, 20)
        Me.txtFont_Size.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtFont_Size, "Field Font Size in Picxel")
        '
        'btnSet_Field_Property
        '
        Me.btnSet_Field_Property.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSet_Field_Property.ForeColor = System.Drawing.Color.Maroon
        Me.btnSet_Field_Property.Location = New System.Drawing.Point(100, 288)
        Me.btnSet_Field_Property.Name = "btnSet_Field_Property"
        Me.btnSet_Field_Property.Size = New System.Drawing.Size(162, 47)
        Me.btnSet_Field_Property.TabIndex = 11
        Me.btnSet_Field_Property.Text = "Set Field Property"
        Me.ToolTip1.SetToolTip(Me.btnSet_Field_Property, "After Modify Any Field Property Click on This Button to Save Setting for that Fiel" & _
                "d.")
        Me.btnSet_Field_Property.UseVisualStyleBackColor = True
        '
        'pnl_Report
        '
        Me.pnl_Report.BackColor = System.Drawing.Color.White
        Me.pnl_Report.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Report.Controls.Add(Me.Daily_Ref_Ticket_No)
        Me.pnl_Report.Controls.Add(Me.Carton_Wt)
        Me.pnl_Report.Controls.Add(Me.SFT_LBH)
        Me.pnl_Report.Controls.Add(Me.SFT_H)
        Me.pnl_Report.Controls.Add(Me.SFT_B)
        Me.pnl_Report.Controls.Add(Me.SFT_L)
        Me.pnl_Report.Controls.Add(Me.Add_Charges)
        Me.pnl_Report.Controls.Add(Me.Long_Leaf)
        Me.pnl_Report.Controls.Add(Me.Red_Leaf)
        Me.pnl_Report.Controls.Add(Me.Rain_Leaf)
        Me.pnl_Report.Controls.Add(Me.Bardan_Wt)
        Me.pnl_Report.Controls.Add(Me.Bardan_Qty)
        Me.pnl_Report.Controls.Add(Me.Deduction_Per)
        Me.pnl_Report.Controls.Add(Me.Reel_No)
        Me.pnl_Report.Controls.Add(Me.Batch_No)
        Me.pnl_Report.Controls.Add(Me.Supplier_Wt_Diffrence_Text)
        Me.pnl_Report.Controls.Add(Me.Supplier_Wt_Diffrence)
        Me.pnl_Report.Controls.Add(Me.Supplier_Wt_Text)
        Me.pnl_Report.Controls.Add(Me.Supplier_Wt)
        Me.pnl_Report.Controls.Add(Me.InOut_Type)
        Me.pnl_Report.Controls.Add(Me.Duplicate_Print)
        Me.pnl_Report.Controls.Add(Me.Amount_text)
        Me.pnl_Report.Controls.Add(Me.Amount)
        Me.pnl_Report.Controls.Add(Me.Price_Text)
        Me.pnl_Report.Controls.Add(Me.Price)
        Me.pnl_Report.Controls.Add(Me.Final_Wt)
        Me.pnl_Report.Controls.Add(Me.Final_Kg)
        Me.pnl_Report.Controls.Add(Me.Final_Weight)
        Me.pnl_Report.Controls.Add(Me.Deduction_Wt)
        Me.pnl_Report.Controls.Add(Me.Deduction_Kg)
        Me.pnl_Report.Controls.Add(Me.Deduction_Weight)
        Me.pnl_Report.Controls.Add(Me.Net_Wt)
        Me.pnl_Report.Controls.Add(Me.Tare_Wt)
        Me.pnl_Report.Controls.Add(Me.Gross_Wt)
        Me.pnl_Report.Controls.Add(Me.Nt_Kg)
        Me.pnl_Report.Controls.Add(Me.Tr_Kg)
        Me.pnl_Report.Controls.Add(Me.Gr_Kg)
        Me.pnl_Report.Controls.Add(Me.PaymentMode)
        Me.pnl_Report.Controls.Add(Me.Extra3)
        Me.pnl_Report.Controls.Add(Me.Extra1)
        Me.pnl_Report.Controls.Add(Me.Footer_Detail)
        Me.pnl_Report.Controls.Add(Me.User_Name)
        Me.pnl_Report.Controls.Add(Me.PCS)
        Me.pnl_Report.Controls.Add(Me.Print_Time)
        Me.pnl_Report.Controls.Add(Me.Tare_Time)
        Me.pnl_Report.Controls.Add(Me.Gross_Time)
        Me.pnl_Report.Controls.Add(Me.Charges)
        Me.pnl_Report.Controls.Add(Me.Signature_Seprater_Line)
        Me.pnl_Report.Controls.Add(Me.Operator_sign)
        Me.pnl_Report.Controls.Add(Me.Net_Weight)
        Me.pnl_Report.Controls.Add(Me.Gross_Date)
        Me.pnl_Report.Controls.Add(Me.Tare_Date)
        Me.pnl_Report.Controls.Add(Me.Gross_Weight)
        Me.pnl_Report.Controls.Add(Me.Tare_Weight)
        Me.pnl_Report.Controls.Add(Me.Weight_Seprater_Line)
        Me.pnl_Report.Controls.Add(Me.Field06_Name)
        Me.pnl_Report.Controls.Add(Me.Field05_Name)
        Me.pnl_Report.Controls.Add(Me.Field03_Name)
        Me.pnl_Report.Controls.Add(Me.Field04_Name)
        Me.pnl_Report.Controls.Add(Me.Item_Name)
        Me.pnl_Report.Controls.Add(Me.Field02_Name)
        Me.pnl_Report.Controls.Add(Me.Field01_Name)
        Me.pnl_Report.Controls.Add(Me.Vehicle_No)
        Me.pnl_Report.Controls.Add(Me.Supplier_Name)
        Me.pnl_Report.Controls.Add(Me.Party_Name)
        Me.pnl_Report.Controls.Add(Me.Print_Date)
        Me.pnl_Report.Controls.Add(Me.Ticket_No)
        Me.pnl_Report.Controls.Add(Me.Heading_Seprater_Line)
        Me.pnl_Report.Controls.Add(Me.Company_Address)
        Me.pnl_Report.Controls.Add(Me.Company_Name)
        Me.pnl_Report.Controls.Add(Me.Extra2)
        Me.pnl_Report.Controls.Add(Me.Extra4)
        Me.pnl_Report.Enabled = False
        Me.pnl_Report.Location = New System.Drawing.Point(26, 25)
        Me.pnl_Report.Name = "pnl_Report"
        Me.pnl_Report.Size = New System.Drawing.Size(760, 656)
        Me.pnl_Report.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.pnl_Report, "Ticket Area For Ticket Field Position Modification." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If want to change to Fiel" & _
                "d Postion then please tickmark ""Field Move With mouse""")
        '
        'Daily_Ref_Ticket_No
        '
        Me.Daily_Ref_Ticket_No.BackColor = System.Drawing.Color.DarkGray
        Me.Daily_Ref_Ticket_No.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Daily_Ref_Ticket_No.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Daily_Ref_Ticket_No.Location = New System.Drawing.Point(15, 609)
        Me.Daily_Ref_Ticket_No.Name = "Daily_Ref_Ticket_No"
        Me.Daily_Ref_Ticket_No.Size = New System.Drawing.Size(172, 27)
        Me.Daily_Ref_Ticket_No.TabIndex = 72
        Me.Daily_Ref_Ticket_No.Text = "Daily_Ref_Ticket_No"
        Me.Daily_Ref_Ticket_No.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Daily_Ref_Ticket_No.UseVisualStyleBackColor = False
        '
        'Carton_Wt
        '
        Me.Carton_Wt.BackColor = System.Drawing.Color.DarkGray
        Me.Carton_Wt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Carton_Wt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Carton_Wt.Location = New System.Drawing.Point(649, 578)
        Me.Carton_Wt.Name = "Carton_Wt"
        Me.Carton_Wt.Size = New System.Drawing.Size(74, 27)
        Me.Carton_Wt.TabIndex = 71
        Me.Carton_Wt.Text = "Carton_Wt"
        Me.Carton_Wt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Carton_Wt.UseVisualStyleBackColor = False
        '
        'SFT_LBH
        '
        Me.SFT_LBH.BackColor = System.Drawing.Color.DarkGray
        Me.SFT_LBH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SFT_LBH.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SFT_LBH.Location = New System.Drawing.Point(583, 578)
        Me.SFT_LBH.Name = "SFT_LBH"
        Me.SFT_LBH.Size = New System.Drawing.Size(60, 27)
        Me.SFT_LBH.TabIndex = 70
        Me.SFT_LBH.Text = "SFT_LBH"
        Me.SFT_LBH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SFT_LBH.UseVisualStyleBackColor = False
        '
        'SFT_H
        '
        Me.SFT_H.BackColor = System.Drawing.Color.DarkGray
        Me.SFT_H.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SFT_H.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SFT_H.Location = New System.Drawing.Point(517, 578)
        Me.SFT_H.Name = "SFT_H"
        Me.SFT_H.Size = New System.Drawing.Size(60, 27)
        Me.SFT_H.TabIndex = 69
        Me.SFT_H.Text = "SFT_H"
        Me.SFT_H.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SFT_H.UseVisualStyleBackColor = False
        '
        'SFT_B
        '
        Me.SFT_B.BackColor = System.Drawing.Color.DarkGray
        Me.SFT_B.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SFT_B.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SFT_B.Location = New System.Drawing.Point(451, 578)
        Me.SFT_B.Name = "SFT_B"
        Me.SFT_B.Size = New System.Drawing.Size(60, 27)
        Me.SFT_B.TabIndex = 68
        Me.SFT_B.Text = "SFT_B"
        Me.SFT_B.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SFT_B.UseVisualStyleBackColor = False
        '
        'SFT_L
        '
        Me.SFT_L.BackColor = System.Drawing.Color.DarkGray
        Me.SFT_L.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SFT_L.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SFT_L.Location = New System.Drawing.Point(386, 578)
        Me.SFT_L.Name = "SFT_L"
        Me.SFT_L.Size = New System.Drawing.Size(60, 27)
        Me.SFT_L.TabIndex = 67
        Me.SFT_L.Text = "SFT_L"
        Me.SFT_L.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SFT_L.UseVisualStyleBackColor = False
        '
        'Add_Charges
        '
        Me.Add_Charges.BackColor = System.Drawing.Color.DarkGray
        Me.Add_Charges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Add_Charges.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Add_Charges.Location = New System.Drawing.Point(282, 578)
        Me.Add_Charges.Name = "Add_Charges"
        Me.Add_Charges.Size = New System.Drawing.Size(83, 27)
        Me.Add_Charges.TabIndex = 66
        Me.Add_Charges.Text = "Add_Charges"
        Me.Add_Charges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Add_Charges.UseVisualStyleBackColor = False
        '
        'Long_Leaf
        '
        Me.Long_Leaf.BackColor = System.Drawing.Color.DarkGray
        Me.Long_Leaf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Long_Leaf.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Long_Leaf.Location = New System.Drawing.Point(193, 578)
        Me.Long_Leaf.Name = "Long_Leaf"
        Me.Long_Leaf.Size = New System.Drawing.Size(83, 27)
        Me.Long_Leaf.TabIndex = 65
        Me.Long_Leaf.Text = "Long_Leaf"
        Me.Long_Leaf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Long_Leaf.UseVisualStyleBackColor = False
        '
        'Red_Leaf
        '
        Me.Red_Leaf.BackColor = System.Drawing.Color.DarkGray
        Me.Red_Leaf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Red_Leaf.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Red_Leaf.Location = New System.Drawing.Point(104, 578)
        Me.Red_Leaf.Name = "Red_Leaf"
        Me.Red_Leaf.Size = New System.Drawing.Size(83, 27)
        Me.Red_Leaf.TabIndex = 64
        Me.Red_Leaf.Text = "Red_Leaf"
        Me.Red_Leaf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Red_Leaf.UseVisualStyleBackColor = False
        '
        'Rain_Leaf
        '
        Me.Rain_Leaf.BackColor = System.Drawing.Color.DarkGray
        Me.Rain_Leaf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Rain_Leaf.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rain_Leaf.Location = New System.Drawing.Point(15, 578)
        Me.Rain_Leaf.Name = "Rain_Leaf"
        Me.Rain_Leaf.Size = New System.Drawing.Size(83, 27)
        Me.Rain_Leaf.TabIndex = 63
        Me.Rain_Leaf.Text = "Rain_Leaf"
        Me.Rain_Leaf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Rain_Leaf.UseVisualStyleBackColor = False
        '
        'Bardan_Wt
        '
        Me.Bardan_Wt.BackColor = System.Drawing.Color.DarkGray
        Me.Bardan_Wt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bardan_Wt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bardan_Wt.Location = New System.Drawing.Point(666, 549)
        Me.Bardan_Wt.Name = "Bardan_Wt"
        Me.Bardan_Wt.Size = New System.Drawing.Size(79, 27)
        Me.Bardan_Wt.TabIndex = 62
        Me.Bardan_Wt.Text = "Bardan_Wt"
        Me.Bardan_Wt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Bardan_Wt.UseVisualStyleBackColor = False
        '
        'Bardan_Qty
        '
        Me.Bardan_Qty.BackColor = System.Drawing.Color.DarkGray
        Me.Bardan_Qty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bardan_Qty.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bardan_Qty.Location = New System.Drawing.Point(666, 521)
        Me.Bardan_Qty.Name = "Bardan_Qty"
        Me.Bardan_Qty.Size = New System.Drawing.Size(79, 27)
        Me.Bardan_Qty.TabIndex = 61
        Me.Bardan_Qty.Text = "Bardan_Qty"
        Me.Bardan_Qty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Bardan_Qty.UseVisualStyleBackColor = False
        '
        'Deduction_Per
        '
        Me.Deduction_Per.BackColor = System.Drawing.Color.DarkGray
        Me.Deduction_Per.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Deduction_Per.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Deduction_Per.Location = New System.Drawing.Point(295, 523)
        Me.Deduction_Per.Name = "Deduction_Per"
        Me.Deduction_Per.Size = New System.Drawing.Size(60, 27)
        Me.Deduction_Per.TabIndex = 60
        Me.Deduction_Per.Text = "Ded (%)"
        Me.Deduction_Per.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Deduction_Per.UseVisualStyleBackColor = False
        '
        'Reel_No
        '
        Me.Reel_No.BackColor = System.Drawing.Color.DarkGray
        Me.Reel_No.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Reel_No.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reel_No.Location = New System.Drawing.Point(440, 371)
        Me.Reel_No.Name = "Reel_No"
        Me.Reel_No.Size = New System.Drawing.Size(86, 28)
        Me.Reel_No.TabIndex = 59
        Me.Reel_No.Text = "Reel_No"
        Me.Reel_No.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Reel_No.UseVisualStyleBackColor = False
        '
        'Batch_No
        '
        Me.Batch_No.BackColor = System.Drawing.Color.DarkGray
        Me.Batch_No.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Batch_No.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Batch_No.Location = New System.Drawing.Point(350, 371)
        Me.Batch_No.Name = "Batch_No"
        Me.Batch_No.Size = New System.Drawing.Size(84, 28)
        Me.Batch_No.TabIndex = 58
        Me.Batch_No.Text = "Batch_No"
        Me.Batch_No.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Batch_No.UseVisualStyleBackColor = False
        '
        'Supplier_Wt_Diffrence_Text
        '
        Me.Supplier_Wt_Diffrence_Text.BackColor = System.Drawing.Color.DarkGray
        Me.Supplier_Wt_Diffrence_Text.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Supplier_Wt_Diffrence_Text.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Supplier_Wt_Diffrence_Text.Location = New System.Drawing.Point(386, 549)
        Me.Supplier_Wt_Diffrence_Text.Name = "Supplier_Wt_Diffrence_Text"
        Me.Supplier_Wt_Diffrence_Text.Size = New System.Drawing.Size(150, 27)
        Me.Supplier_Wt_Diffrence_Text.TabIndex = 57
        Me.Supplier_Wt_Diffrence_Text.Text = "Supplier_Wt_Diffrence_Text"
        Me.Supplier_Wt_Diffrence_Text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Supplier_Wt_Diffrence_Text.UseVisualStyleBackColor = False
        '
        'Supplier_Wt_Diffrence
        '
        Me.Supplier_Wt_Diffrence.BackColor = System.Drawing.Color.DarkGray
        Me.Supplier_Wt_Diffrence.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Supplier_Wt_Diffrence.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Supplier_Wt_Diffrence.Location = New System.Drawing.Point(538, 549)
        Me.Supplier_Wt_Diffrence.Name = "Supplier_Wt_Diffrence"
        Me.Supplier_Wt_Diffrence.Size = New System.Drawing.Size(125, 27)
        Me.Supplier_Wt_Diffrence.TabIndex = 56
        Me.Supplier_Wt_Diffrence.Text = "Supplier_Wt_Diffrence"
        Me.Supplier_Wt_Diffrence.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Supplier_Wt_Diffrence.UseVisualStyleBackColor = False
        '
        'Supplier_Wt_Text
        '
        Me.Supplier_Wt_Text.BackColor = System.Drawing.Color.DarkGray
        Me.Supplier_Wt_Text.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Supplier_Wt_Text.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Supplier_Wt_Text.Location = New System.Drawing.Point(15, 549)
        Me.Supplier_Wt_Text.Name = "Supplier_Wt_Text"
        Me.Supplier_Wt_Text.Size = New System.Drawing.Size(150, 27)
        Me.Supplier_Wt_Text.TabIndex = 55
        Me.Supplier_Wt_Text.Text = "Supplier_Wt_Text"
        Me.Supplier_Wt_Text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Supplier_Wt_Text.UseVisualStyleBackColor = False
        '
        'Supplier_Wt
        '
        Me.Supplier_Wt.BackColor = System.Drawing.Color.DarkGray
        Me.Supplier_Wt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Supplier_Wt.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Supplier_Wt.Location = New System.Drawing.Point(167, 549)
        Me.Supplier_Wt.Name = "Supplier_Wt"
        Me.Supplier_Wt.Size = New System.Drawing.Size(125, 27)
        Me.Supplier_Wt.TabIndex = 54
        Me.Supplier_Wt.Text = "Supplier_Wt"
        Me.Supplier_Wt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Supplier_Wt.UseVisualStyleBackColor = False
        '
        'InOut_Type
        '
        Me.InOut_Type.BackColor = System.Drawing.Color.DarkGray
        Me.InOut_Type.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.InOut_Type.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InOut_Type.Location = New System.Drawing.Point(600, 371)
        Me.InOut_Type.Name = "InOut_Type"
        Me.InOut_Type.Size = New System.Drawing.Size(145, 28)
        Me.InOut_Type.TabIndex = 53
        Me.InOut_Type.Text = "InOut_Type"
        Me.InOut_Type.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.InOut_Type.UseVisualStyleBackColor = False
        '
        'Duplicate_Print
        '
        Me.Duplicate_Print.BackColor = System.Drawing.Color.DarkGray
        Me.Duplicate_Print.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Duplicate_Print.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Duplicate_Print.Location = New System.Drawing.Point(600, 20)
        Me.Duplicate_Print.Name = "Duplicate_Print"
        Me.Duplicate_Print.Size = New System.Drawing.Size(145, 27)
        Me.Duplicate_Print.TabIndex = 52
        Me.Duplicate_Print.Text = "Duplicate_Print"
        Me.Duplicate_Print.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Duplicate_Print.UseVisualStyleBackColor = False
        '
        'Amount_text
        '
        Me.Amount_text.BackColor = System.Drawing.Color.DarkGray
        Me.Amount_text.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Amount_text.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amount_text.Location = New System.Drawing.Point(386, 521)
        Me.Amount_text.Name = "Amount_text"
        Me.Amount_text.Size = New System.Drawing.Size(150, 27)
        Me.Amount_text.TabIndex = 51
        Me.Amount_text.Text = "Amount_text"
        Me.Amount_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Amount_text.UseVisualStyleBackColor = False
        '
        'Amount
        '
        Me.Amount.BackColor = System.Drawing.Color.DarkGray
        Me.Amount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Amount.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amount.Location = New System.Drawing.Point(538, 521)
        Me.Amount.Name = "Amount"
        Me.Amount.Size = New System.Drawing.Size(125, 27)
        Me.Amount.TabIndex = 50
        Me.Amount.Text = "Amount"
        Me.Amount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Amount.UseVisualStyleBackColor = False
        '
        'Price_Text
        '
        Me.Price_Text.BackColor = System.Drawing.Color.DarkGray
        Me.Price_Text.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Price_Text.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Price_Text.Location = New System.Drawing.Point(15, 521)
        Me.Price_Text.Name = "Price_Text"
        Me.Price_Text.Size = New System.Drawing.Size(150, 27)
        Me.Price_Text.TabIndex = 49
        Me.Price_Text.Text = "Price_Text"
        Me.Price_Text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Price_Text.UseVisualStyleBackColor = False
        '
        'Price
        '
        Me.Price.BackColor = System.Drawing.Color.DarkGray
        Me.Price.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Price.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Price.Location = New System.Drawing.Point(167, 521)
        Me.Price.Name = "Price"
        Me.Price.Size = New System.Drawing.Size(125, 27)
        Me.Price.TabIndex = 48
        Me.Price.Text = "Price"
        Me.Price.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Price.UseVisualStyleBackColor = False
        '
        'Final_Wt
        '
        Me.Final_Wt.BackColor = System.Drawing.Color.DarkGray
        Me.Final_Wt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Final_Wt.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Final_Wt.Location = New System.Drawing.Point(386, 493)
        Me.Final_Wt.Name = "Final_Wt"
        Me.Final_Wt.Size = New System.Drawing.Size(150, 27)
        Me.Final_Wt.TabIndex = 47
        Me.Final_Wt.Text = "Final_Wt"
        Me.Final_Wt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Final_Wt.UseVisualStyleBackColor = False
        '
        'Final_Kg
        '
        Me.Final_Kg.BackColor = System.Drawing.Color.DarkGray
        Me.Final_Kg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Final_Kg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Final_Kg.Location = New System.Drawing.Point(666, 493)
        Me.Final_Kg.Name = "Final_Kg"
        Me.Final_Kg.Size = New System.Drawing.Size(40, 27)
        Me.Final_Kg.TabIndex = 46
        Me.Final_Kg.Text = "Kg."
        Me.Final_Kg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Final_Kg.UseVisualStyleBackColor = False
        '
        'Final_Weight
        '
        Me.Final_Weight.BackColor = System.Drawing.Color.DarkGray
        Me.Final_Weight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Final_Weight.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Final_Weight.Location = New System.Drawing.Point(538, 493)
        Me.Final_Weight.Name = "Final_Weight"
        Me.Final_Weight.Size = New System.Drawing.Size(125, 27)
        Me.Final_Weight.TabIndex = 45
        Me.Final_Weight.Text = "Final_Weight"
        Me.Final_Weight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Final_Weight.UseVisualStyleBackColor = False
        '
        'Deduction_Wt
        '
        Me.Deduction_Wt.BackColor = System.Drawing.Color.DarkGray
        Me.Deduction_Wt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Deduction_Wt.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Deduction_Wt.Location = New System.Drawing.Point(15, 493)
        Me.Deduction_Wt.Name = "Deduction_Wt"
        Me.Deduction_Wt.Size = New System.Drawing.Size(150, 27)
        Me.Deduction_Wt.TabIndex = 44
        Me.Deduction_Wt.Text = "Deduction_Wt"
        Me.Deduction_Wt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Deduction_Wt.UseVisualStyleBackColor = False
        '
        'Deduction_Kg
        '
        Me.Deduction_Kg.BackColor = System.Drawing.Color.DarkGray
        Me.Deduction_Kg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Deduction_Kg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Deduction_Kg.Location = New System.Drawing.Point(295, 493)
        Me.Deduction_Kg.Name = "Deduction_Kg"
        Me.Deduction_Kg.Size = New System.Drawing.Size(40, 27)
        Me.Deduction_Kg.TabIndex = 43
        Me.Deduction_Kg.Text = "Kg."
        Me.Deduction_Kg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Deduction_Kg.UseVisualStyleBackColor = False
        '
        'Deduction_Weight
        '
        Me.Deduction_Weight.BackColor = System.Drawing.Color.DarkGray
        Me.Deduction_Weight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Deduction_Weight.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Deduction_Weight.Location = New System.Drawing.Point(167, 493)
        Me.Deduction_Weight.Name = "Deduction_Weight"
        Me.Deduction_Weight.Size = New System.Drawing.Size(125, 27)
        Me.Deduction_Weight.TabIndex = 42
        Me.Deduction_Weight.Text = "Deduction_Weight"
        Me.Deduction_Weight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Deduction_Weight.UseVisualStyleBackColor = False
        '
        'Net_Wt
        '
        Me.Net_Wt.BackColor = System.Drawing.Color.DarkGray
        Me.Net_Wt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Net_Wt.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Net_Wt.Location = New System.Drawing.Point(15, 372)
        Me.Net_Wt.Name = "Net_Wt"
        Me.Net_Wt.Size = New System.Drawing.Size(150, 27)
        Me.Net_Wt.TabIndex = 41
        Me.Net_Wt.Text = "Net_Wt"
        Me.Net_Wt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Net_Wt.UseVisualStyleBackColor = False
        '
        'Tare_Wt
        '
        Me.Tare_Wt.BackColor = System.Drawing.Color.DarkGray
        Me.Tare_Wt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Tare_Wt.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tare_Wt.Location = New System.Drawing.Point(15, 343)
        Me.Tare_Wt.Name = "Tare_Wt"
        Me.Tare_Wt.Size = New System.Drawing.Size(150, 27)
        Me.Tare_Wt.TabIndex = 40
        Me.Tare_Wt.Text = "Tare_Wt"
        Me.Tare_Wt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Tare_Wt.UseVisualStyleBackColor = False
        '
        'Gross_Wt
        '
        Me.Gross_Wt.BackColor = System.Drawing.Color.DarkGray
        Me.Gross_Wt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Gross_Wt.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gross_Wt.Location = New System.Drawing.Point(15, 314)
        Me.Gross_Wt.Name = "Gross_Wt"
        Me.Gross_Wt.Size = New System.Drawing.Size(150, 27)
        Me.Gross_Wt.TabIndex = 39
        Me.Gross_Wt.Text = "Gross_Wt"
        Me.Gross_Wt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Gross_Wt.UseVisualStyleBackColor = False
        '
        'Nt_Kg
        '
        Me.Nt_Kg.BackColor = System.Drawing.Color.DarkGray
        Me.Nt_Kg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Nt_Kg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nt_Kg.Location = New System.Drawing.Point(295, 372)
        Me.Nt_Kg.Name = "Nt_Kg"
        Me.Nt_Kg.Size = New System.Drawing.Size(40, 27)
        Me.Nt_Kg.TabIndex = 38
        Me.Nt_Kg.Text = "Kg."
        Me.Nt_Kg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Nt_Kg.UseVisualStyleBackColor = False
        '
        'Tr_Kg
        '
        Me.Tr_Kg.BackColor = System.Drawing.Color.DarkGray
        Me.Tr_Kg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Tr_Kg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tr_Kg.Location = New System.Drawing.Point(295, 343)
        Me.Tr_Kg.Name = "Tr_Kg"
        Me.Tr_Kg.Size = New System.Drawing.Size(40, 27)
        Me.Tr_Kg.TabIndex = 37
        Me.Tr_Kg.Text = "Kg."
        Me.Tr_Kg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Tr_Kg.UseVisualStyleBackColor = False
        '
        'Gr_Kg
        '
        Me.Gr_Kg.BackColor = System.Drawing.Color.DarkGray
        Me.Gr_Kg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Gr_Kg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gr_Kg.Location = New System.Drawing.Point(295, 314)
        Me.Gr_Kg.Name = "Gr_Kg"
        Me.Gr_Kg.Size = New System.Drawing.Size(40, 27)
        Me.Gr_Kg.TabIndex = 36
        Me.Gr_Kg.Text = "Kg."
        Me.Gr_Kg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Gr_Kg.UseVisualStyleBackColor = False
        '
        'PaymentMode
        '
        Me.PaymentMode.BackColor = System.Drawing.Color.DarkGray
        Me.PaymentMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PaymentMode.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentMode.Location = New System.Drawing.Point(600, 280)
        Me.PaymentMode.Name = "PaymentMode"
        Me.PaymentMode.Size = New System.Drawing.Size(145, 27)
        Me.PaymentMode.TabIndex = 35
        Me.PaymentMode.Text = "PaymentMode"
        Me.PaymentMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PaymentMode.UseVisualStyleBackColor = False
        '
        'Extra3
        '
        Me.Extra3.BackColor = System.Drawing.Color.DarkGray
        Me.Extra3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Extra3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Extra3.Location = New System.Drawing.Point(538, 464)
        Me.Extra3.Name = "Extra3"
        Me.Extra3.Size = New System.Drawing.Size(150, 28)
        Me.Extra3.TabIndex = 33
        Me.Extra3.Text = "Extra3"
        Me.Extra3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Extra3.UseVisualStyleBackColor = False
        '
        'Extra1
        '
        Me.Extra1.BackColor = System.Drawing.Color.DarkGray
        Me.Extra1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Extra1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Extra1.Location = New System.Drawing.Point(15, 464)
        Me.Extra1.Name = "Extra1"
        Me.Extra1.Size = New System.Drawing.Size(150, 28)
        Me.Extra1.TabIndex = 31
        Me.Extra1.Text = "Extra1"
        Me.Extra1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Extra1.UseVisualStyleBackColor = False
        '
        'Footer_Detail
        '
        Me.Footer_Detail.BackColor = System.Drawing.Color.DarkGray
        Me.Footer_Detail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Footer_Detail.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Footer_Detail.Location = New System.Drawing.Point(15, 435)
        Me.Footer_Detail.Name = "Footer_Detail"
        Me.Footer_Detail.Size = New System.Drawing.Size(730, 28)
        Me.Footer_Detail.TabIndex = 30
        Me.Footer_Detail.Text = "Footer Detail"
        Me.Footer_Detail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Footer_Detail.UseVisualStyleBackColor = False
        '
        'User_Name
        '
        Me.User_Name.BackColor = System.Drawing.Color.DarkGray
        Me.User_Name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.User_Name.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.User_Name.Location = New System.Drawing.Point(15, 406)
        Me.User_Name.Name = "User_Name"
        Me.User_Name.Size = New System.Drawing.Size(360, 28)
        Me.User_Name.TabIndex = 29
        Me.User_Name.Text = "User_Name"
        Me.User_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.User_Name.UseVisualStyleBackColor = False
        '
        'PCS
        '
        Me.PCS.BackColor = System.Drawing.Color.DarkGray
        Me.PCS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PCS.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCS.Location = New System.Drawing.Point(15, 280)
        Me.PCS.Name = "PCS"
        Me.PCS.Size = New System.Drawing.Size(360, 27)
        Me.PCS.TabIndex = 28
        Me.PCS.Text = "PCS"
        Me.PCS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PCS.UseVisualStyleBackColor = False
        '
        'Print_Time
        '
        Me.Print_Time.BackColor = System.Drawing.Color.DarkGray
        Me.Print_Time.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Print_Time.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Print_Time.Location = New System.Drawing.Point(600, 106)
        Me.Print_Time.Name = "Print_Time"
        Me.Print_Time.Size = New System.Drawing.Size(145, 27)
        Me.Print_Time.TabIndex = 6
        Me.Print_Time.Text = "Print_Time"
        Me.Print_Time.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Print_Time.UseVisualStyleBackColor = False
        '
        'Tare_Time
        '
        Me.Tare_Time.BackColor = System.Drawing.Color.DarkGray
        Me.Tare_Time.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Tare_Time.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tare_Time.Location = New System.Drawing.Point(600, 343)
        Me.Tare_Time.Name = "Tare_Time"
        Me.Tare_Time.Size = New System.Drawing.Size(145, 27)
        Me.Tare_Time.TabIndex = 24
        Me.Tare_Time.Text = "Tare_Time"
        Me.Tare_Time.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Tare_Time.UseVisualStyleBackColor = False
        '
        'Gross_Time
        '
        Me.Gross_Time.BackColor = System.Drawing.Color.DarkGray
        Me.Gross_Time.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Gross_Time.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gross_Time.Location = New System.Drawing.Point(600, 314)
        Me.Gross_Time.Name = "Gross_Time"
        Me.Gross_Time.Size = New System.Drawing.Size(145, 27)
        Me.Gross_Time.TabIndex = 22
        Me.Gross_Time.Text = "Gross_Time"
        Me.Gross_Time.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Gross_Time.UseVisualStyleBackColor = False
        '
        'Charges
        '
        Me.Charges.BackColor = System.Drawing.Color.DarkGray
        Me.Charges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Charges.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Charges.Location = New System.Drawing.Point(385, 280)
        Me.Charges.Name = "Charges"
        Me.Charges.Size = New System.Drawing.Size(205, 27)
        Me.Charges.TabIndex = 25
        Me.Charges.Text = "Charges"
        Me.Charges.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Charges.UseVisualStyleBackColor = False
        '
        'Signature_Seprater_Line
        '
        Me.Signature_Seprater_Line.BackColor = System.Drawing.Color.Navy
        Me.Signature_Seprater_Line.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Signature_Seprater_Line.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Signature_Seprater_Line.Location = New System.Drawing.Point(15, 400)
        Me.Signature_Seprater_Line.Name = "Signature_Seprater_Line"
        Me.Signature_Seprater_Line.Size = New System.Drawing.Size(730, 5)
        Me.Signature_Seprater_Line.TabIndex = 26
        Me.Signature_Seprater_Line.Text = "Signature_Seprater_Line"
        Me.Signature_Seprater_Line.UseVisualStyleBackColor = False
        '
        'Operator_sign
        '
        Me.Operator_sign.BackColor = System.Drawing.Color.DarkGray
        Me.Operator_sign.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Operator_sign.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Operator_sign.Location = New System.Drawing.Point(385, 406)
        Me.Operator_sign.Name = "Operator_sign"
        Me.Operator_sign.Size = New System.Drawing.Size(360, 28)
        Me.Operator_sign.TabIndex = 27
        Me.Operator_sign.Text = "Operator_sign"
        Me.Operator_sign.UseVisualStyleBackColor = False
        '
        'Net_Weight
        '
        Me.Net_Weight.BackColor = System.Drawing.Color.DarkGray
        Me.Net_Weight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Net_Weight.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Net_Weight.Location = New System.Drawing.Point(167, 372)
        Me.Net_Weight.Name = "Net_Weight"
        Me.Net_Weight.Size = New System.Drawing.Size(125, 27)
        Me.Net_Weight.TabIndex = 20
        Me.Net_Weight.Text = "Net_Weight"
        Me.Net_Weight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Net_Weight.UseVisualStyleBackColor = False
        '
        'Gross_Date
        '
        Me.Gross_Date.BackColor = System.Drawing.Color.DarkGray
        Me.Gross_Date.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Gross_Date.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gross_Date.Location = New System.Drawing.Point(350, 314)
        Me.Gross_Date.Name = "Gross_Date"
        Me.Gross_Date.Size = New System.Drawing.Size(240, 27)
        Me.Gross_Date.TabIndex = 21
        Me.Gross_Date.Text = "Gross_Date"
        Me.Gross_Date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Gross_Date.UseVisualStyleBackColor = False
        '
        'Tare_Date
        '
        Me.Tare_Date.BackColor = System.Drawing.Color.DarkGray
        Me.Tare_Date.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Tare_Date.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tare_Date.Location = New System.Drawing.Point(350, 343)
        Me.Tare_Date.Name = "Tare_Date"
        Me.Tare_Date.Size = New System.Drawing.Size(240, 27)
        Me.Tare_Date.TabIndex = 23
        Me.Tare_Date.Text = "Tare_Date"
        Me.Tare_Date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Tare_Date.UseVisualStyleBackColor = False
        '
        'Gross_Weight
        '
        Me.Gross_Weight.BackColor = System.Drawing.Color.DarkGray
        Me.Gross_Weight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Gross_Weight.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gross_Weight.Location = New System.Drawing.Point(167, 314)
        Me.Gross_Weight.Name = "Gross_Weight"
        Me.Gross_Weight.Size = New System.Drawing.Size(125, 27)
        Me.Gross_Weight.TabIndex = 18
        Me.Gross_Weight.Text = "Gross_Weight"
        Me.Gross_Weight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Gross_Weight.UseVisualStyleBackColor = False
        '
        'Tare_Weight
        '
        Me.Tare_Weight.BackColor = System.Drawing.Color.DarkGray
        Me.Tare_Weight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Tare_Weight.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tare_Weight.Location = New System.Drawing.Point(167, 343)
        Me.Tare_Weight.Name = "Tare_Weight"
        Me.Tare_Weight.Size = New System.Drawing.Size(125, 27)
        Me.Tare_Weight.TabIndex = 19
        Me.Tare_Weight.Text = "Tare_Weight"
        Me.Tare_Weight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Tare_Weight.UseVisualStyleBackColor = False
        '
        'Weight_Seprater_Line
        '
        Me.Weight_Seprater_Line.BackColor = System.Drawing.Color.Navy
        Me.Weight_Seprater_Line.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Weight_Seprater_Line.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Weight_Seprater_Line.Location = New System.Drawing.Point(15, 308)
        Me.Weight_Seprater_Line.Name = "Weight_Seprater_Line"
        Me.Weight_Seprater_Line.Size = New System.Drawing.Size(730, 5)
        Me.Weight_Seprater_Line.TabIndex = 17
        Me.Weight_Seprater_Line.Text = "Weight_Seprater_Line"
        Me.Weight_Seprater_Line.UseVisualStyleBackColor = False
        '
        'Field06_Name
        '
        Me.Field06_Name.BackColor = System.Drawing.Color.DarkGray
        Me.Field06_Name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Field06_Name.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Field06_Name.Location = New System.Drawing.Point(385, 251)
        Me.Field06_Name.Name = "Field06_Name"
        Me.Field06_Name.Size = New System.Drawing.Size(360, 27)
        Me.Field06_Name.TabIndex = 16
        Me.Field06_Name.Text = "Field06_Name"
        Me.Field06_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Field06_Name.UseVisualStyleBackColor = False
        '
        'Field05_Name
        '
        Me.Field05_Name.BackColor = System.Drawing.Color.DarkGray
        Me.Field05_Name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Field05_Name.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Field05_Name.Location = New System.Drawing.Point(385, 222)
        Me.Field05_Name.Name = "Field05_Name"
        Me.Field05_Name.Size = New System.Drawing.Size(360, 27)
        Me.Field05_Name.TabIndex = 15
        Me.Field05_Name.Text = "Field05_Name"
        Me.Field05_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Field05_Name.UseVisualStyleBackColor = False
        '
        'Field03_Name
        '
        Me.Field03_Name.BackColor = System.Drawing.Color.DarkGray
        Me.Field03_Name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Field03_Name.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Field03_Name.Location = New System.Drawing.Point(15, 251)
        Me.Field03_Name.Name = "Field03_Name"
        Me.Field03_Name.Size = New System.Drawing.Size(360, 27)
        Me.Field03_Name.TabIndex = 13
        Me.Field03_Name.Text = "Field03_Name"
        Me.Field03_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Field03_Name.UseVisualStyleBackColor = False
        '
        'Field04_Name
        '
        Me.Field04_Name.BackColor = System.Drawing.Color.DarkGray
        Me.Field04_Name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Field04_Name.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Field04_Name.Location = New System.Drawing.Point(385, 193)
        Me.Field04_Name.Name = "Field04_Name"
        Me.Field04_Name.Size = New System.Drawing.Size(360, 27)
        Me.Field04_Name.TabIndex = 14
        Me.Field04_Name.Text = "Field04_Name"
        Me.Field04_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Field04_Name.UseVisualStyleBackColor = False
        '
        'Item_Name
        '
        Me.Item_Name.BackColor = System.Drawing.Color.DarkGray
        Me.Item_Name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Item_Name.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Item_Name.Location = New System.Drawing.Point(385, 164)
        Me.Item_Name.Name = "Item_Name"
        Me.Item_Name.Size = New System.Drawing.Size(360, 27)
        Me.Item_Name.TabIndex = 10
        Me.Item_Name.Text = "Item_Name"
        Me.Item_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Item_Name.UseVisualStyleBackColor = False
        '
        'Field02_Name
        '
        Me.Field02_Name.BackColor = System.Drawing.Color.DarkGray
        Me.Field02_Name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Field02_Name.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Field02_Name.Location = New System.Drawing.Point(15, 222)
        Me.Field02_Name.Name = "Field02_Name"
        Me.Field02_Name.Size = New System.Drawing.Size(360, 27)
        Me.Field02_Name.TabIndex = 12
        Me.Field02_Name.Text = "Field02_Name"
        Me.Field02_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Field02_Name.UseVisualStyleBackColor = False
        '
        'Field01_Name
        '
        Me.Field01_Name.BackColor = System.Drawing.Color.DarkGray
        Me.Field01_Name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Field01_Name.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Field01_Name.Location = New System.Drawing.Point(15, 193)
        Me.Field01_Name.Name = "Field01_Name"
        Me.Field01_Name.Size = New System.Drawing.Size(360, 27)
        Me.Field01_Name.TabIndex = 11
        Me.Field01_Name.Text = "Field01_Name"
        Me.Field01_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Field01_Name.UseVisualStyleBackColor = False
        '
        'Vehicle_No
        '
        Me.Vehicle_No.BackColor = System.Drawing.Color.DarkGray
        Me.Vehicle_No.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Vehicle_No.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vehicle_No.Location = New System.Drawing.Point(15, 164)
        Me.Vehicle_No.Name = "Vehicle_No"
        Me.Vehicle_No.Size = New System.Drawing.Size(360, 27)
        Me.Vehicle_No.TabIndex = 9
        Me.Vehicle_No.Text = "Vehicle_No"
        Me.Vehicle_No.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Vehicle_No.UseVisualStyleBackColor = False
        '
        'Supplier_Name
        '
        Me.Supplier_Name.BackColor = System.Drawing.Color.DarkGray
        Me.Supplier_Name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Supplier_Name.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Supplier_Name.Location = New System.Drawing.Point(385, 135)
        Me.Supplier_Name.Name = "Supplier_Name"
        Me.Supplier_Name.Size = New System.Drawing.Size(360, 27)
        Me.Supplier_Name.TabIndex = 8
        Me.Supplier_Name.Text = "Supplier_Name"
        Me.Supplier_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Supplier_Name.UseVisualStyleBackColor = False
        '
        'Party_Name
        '
        Me.Party_Name.BackColor = System.Drawing.Color.DarkGray
        Me.Party_Name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Party_Name.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Party_Name.Location = New System.Drawing.Point(15, 135)
        Me.Party_Name.Name = "Party_Name"
        Me.Party_Name.Size = New System.Drawing.Size(360, 27)
        Me.Party_Name.TabIndex = 7
        Me.Party_Name.Text = "Party_Name"
        Me.Party_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Party_Name.UseVisualStyleBackColor = False
        '
        'Print_Date
        '
        Me.Print_Date.BackColor = System.Drawing.Color.DarkGray
        Me.Print_Date.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Print_Date.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Print_Date.Location = New System.Drawing.Point(350, 106)
        Me.Print_Date.Name = "Print_Date"
        Me.Print_Date.Size = New System.Drawing.Size(240, 27)
        Me.Print_Date.TabIndex = 5
        Me.Print_Date.Text = "Print_Date"
        Me.Print_Date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Print_Date.UseVisualStyleBackColor = False
        '
        'Ticket_No
        '
        Me.Ticket_No.BackColor = System.Drawing.Color.DarkGray
        Me.Ticket_No.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Ticket_No.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ticket_No.Location = New System.Drawing.Point(15, 106)
        Me.Ticket_No.Name = "Ticket_No"
        Me.Ticket_No.Size = New System.Drawing.Size(275, 27)
        Me.Ticket_No.TabIndex = 4
        Me.Ticket_No.Text = "Ticket_No"
        Me.Ticket_No.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Ticket_No.UseVisualStyleBackColor = False
        '
        'Heading_Seprater_Line
        '
        Me.Heading_Seprater_Line.BackColor = System.Drawing.Color.Navy
        Me.Heading_Seprater_Line.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Heading_Seprater_Line.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Heading_Seprater_Line.Location = New System.Drawing.Point(15, 100)
        Me.Heading_Seprater_Line.Name = "Heading_Seprater_Line"
        Me.Heading_Seprater_Line.Size = New System.Drawing.Size(730, 5)
        Me.Heading_Seprater_Line.TabIndex = 3
        Me.Heading_Seprater_Line.Text = "Heading_Seprater_Line"
        Me.Heading_Seprater_Line.UseVisualStyleBackColor = False
        '
        'Company_Address
        '
        Me.Company_Address.BackColor = System.Drawing.Color.DarkGray
        Me.Company_Address.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Company_Address.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Company_Address.Location = New System.Drawing.Point(15, 49)
        Me.Company_Address.Name = "Company_Address"
        Me.Company_Address.Size = New System.Drawing.Size(730, 50)
        Me.Company_Address.TabIndex = 2
        Me.Company_Address.Text = "Company_Address"
        Me.Company_Address.UseVisualStyleBackColor = False
        '
        'Company_Name
        '
        Me.Company_Name.BackColor = System.Drawing.Color.DarkGray
        Me.Company_Name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Company_Name.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Company_Name.Location = New System.Drawing.Point(15, 18)
        Me.Company_Name.Name = "Company_Name"
        Me.Company_Name.Size = New System.Drawing.Size(730, 30)
        Me.Company_Name.TabIndex = 1
        Me.Company_Name.Text = "Company_Name"
        Me.Company_Name.UseVisualStyleBackColor = False
        '
        'Extra2
        '
        Me.Extra2.BackColor = System.Drawing.Color.DarkGray
        Me.Extra2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Extra2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Extra2.Location = New System.Drawing.Point(167, 464)
        Me.Extra2.Name = "Extra2"
        Me.Extra2.Size = New System.Drawing.Size(150, 28)
        Me.Extra2.TabIndex = 32
        Me.Extra2.Text = "Extra2"
        Me.Extra2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Extra2.UseVisualStyleBackColor = False
        '
        'Extra4
        '
        Me.Extra4.BackColor = System.Drawing.Color.DarkGray
        Me.Extra4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Extra4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Extra4.Location = New System.Drawing.Point(386, 464)
        Me.Extra4.Name = "Extra4"
        Me.Extra4.Size = New System.Drawing.Size(150, 28)
        Me.Extra4.TabIndex = 34
        Me.Extra4.Text = "Extra4"
        Me.Extra4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Extra4.UseVisualStyleBackColor = False
        '
        'pnl_Hight_Wedth
        '
        Me.pnl_Hight_Wedth.BackColor = System.Drawing.Color.Silver
        Me.pnl_Hight_Wedth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Hight_Wedth.Controls.Add(Me.Panel6)
        Me.pnl_Hight_Wedth.Controls.Add(Me.Panel3)
        Me.pnl_Hight_Wedth.Controls.Add(Me.Panel1)
        Me.pnl_Hight_Wedth.Controls.Add(Me.pnl_Heading_Size)
        Me.pnl_Hight_Wedth.Controls.Add(Me.PnlSize)
        Me.pnl_Hight_Wedth.Controls.Add(Me.btnSet_Paper_Size)
        Me.pnl_Hight_Wedth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Hight_Wedth.Enabled = False
        Me.pnl_Hight_Wedth.Location = New System.Drawing.Point(3, 3)
        Me.pnl_Hight_Wedth.Name = "pnl_Hight_Wedth"
        Me.pnl_Hight_Wedth.Size = New System.Drawing.Size(353, 420)
        Me.pnl_Hight_Wedth.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.pnl_Hight_Wedth, "this Tab-Page provide Setting like bellow." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[Page-Width/Page-Height/Page-T" & _
                "op/Page_Left/" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Total-Line_charactor/Field-Heading-Size" & _
                "/Field-Text-Size/" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "etc...]")
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.chkActive_Paper_Line_Feed)
        Me.Panel6.Controls.Add(Me.txtPaper_Line_Feed)
        Me.Panel6.Controls.Add(Me.chkActive_Paper_Reverse_Feed)
        Me.Panel6.Controls.Add(Me.txtPaper_Reverse_Feed)
        Me.Panel6.Location = New System.Drawing.Point(-1, 269)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(353, 28)
        Me.Panel6.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.Panel6, "Select Slip Print Date as per require here provide two type")
        '
        'chkActive_Paper_Line_Feed
        '
        Me.chkActive_Paper_Line_Feed.AutoSize = True
        Me.chkActive_Paper_Line_Feed.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkActive_Paper_Line_Feed.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.chkActive_Paper_Line_Feed.Location = New System.Drawing.Point(13, 29)
        Me.chkActive_Paper_Line_Feed.Name = "chkActive_Paper_Line_Feed"
        Me.chkActive_Paper_Line_Feed.Size = New System.Drawing.Size(176, 17)
        Me.chkActive_Paper_Line_Feed.TabIndex = 38
        Me.chkActive_Paper_Line_Feed.Text = "Active Paper Line Feed"
        Me.chkActive_Paper_Line_Feed.UseVisualStyleBackColor = True
        Me.chkActive_Paper_Line_Feed.Visible = False
        '
        'txtPaper_Line_Feed
        '
        Me.txtPaper_Line_Feed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPaper_Line_Feed.Location = New System.Drawing.Point(230, 27)
        Me.txtPaper_Line_Feed.MaxLength = 1
        Me.txtPaper_Line_Feed.Name = "txtPaper_Line_Feed"
        Me.txtPaper_Line_Feed.Size = New System.Drawing.Size(33, 20)
        Me.txtPaper_Line_Feed.TabIndex = 37
        Me.txtPaper_Line_Feed.Text = "2"
        Me.ToolTip1.SetToolTip(Me.txtPaper_Line_Feed, "Select Font Name and Size which you want to set for All Control,")
        Me.txtPaper_Line_Feed.Visible = False
        '
        'chkActive_Paper_Reverse_Feed
        '
        Me.chkActive_Paper_Reverse_Feed.AutoSize = True
        Me.chkActive_Paper_Reverse_Feed.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkActive_Paper_Reverse_Feed.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.chkActive_Paper_Reverse_Feed.Location = New System.Drawing.Point(13, 6)
        Me.chkActive_Paper_Reverse_Feed.Name = "chkActive_Paper_Reverse_Feed"
        Me.chkActive_Paper_Reverse_Feed.Size = New System.Drawing.Size(202, 17)
        Me.chkActive_Paper_Reverse_Feed.TabIndex = 36
        Me.chkActive_Paper_Reverse_Feed.Text = "Active Paper Reverse Feed"
        Me.chkActive_Paper_Reverse_Feed.UseVisualStyleBackColor = True
        '
        'txtPaper_Reverse_Feed
        '
        Me.txtPaper_Reverse_Feed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPaper_Reverse_Feed.Location = New System.Drawing.Point(230, 4)
        Me.txtPaper_Reverse_Feed.MaxLength = 1
        Me.txtPaper_Reverse_Feed.Name = "txtPaper_Reverse_Feed"
        Me.txtPaper_Reverse_Feed.Size = New System.Drawing.Size(33, 20)
        Me.txtPaper_Reverse_Feed.TabIndex = 35
        Me.txtPaper_Reverse_Feed.Text = "1"
        Me.ToolTip1.SetToolTip(Me.txtPaper_Reverse_Feed, "Select Font Name and Size which you want to set for All Control,")
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.OpsSlip_Print_Date)
        Me.Panel3.Controls.Add(Me.OpsEntry_Date)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Location = New System.Drawing.Point(-1, 231)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(353, 32)
        Me.Panel3.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.Panel3, "Select Slip Print Date as per require here provide two type")
        '
        'OpsSlip_Print_Date
        '
        Me.OpsSlip_Print_Date.AutoSize = True
        Me.OpsSlip_Print_Date.Checked = True
        Me.OpsSlip_Print_Date.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.OpsSlip_Print_Date.Location = New System.Drawing.Point(98, 5)
        Me.OpsSlip_Print_Date.Name = "OpsSlip_Print_Date"
        Me.OpsSlip_Print_Date.Size = New System.Drawing.Size(118, 17)
        Me.OpsSlip_Print_Date.TabIndex = 23
        Me.OpsSlip_Print_Date.TabStop = True
        Me.OpsSlip_Print_Date.Text = "Slip Print Date"
        Me.ToolTip1.SetToolTip(Me.OpsSlip_Print_Date, "Select Slip Print Date as per require here provide two type" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-> Slip Entry Date " & _
                "Priting " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-> Slip Print Now Date - current date" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "by deafalt" & _
                " its now date is selected.")
        Me.OpsSlip_Print_Date.UseVisualStyleBackColor = True
        '
        'OpsEntry_Date
        '
        Me.OpsEntry_Date.AutoSize = True
        Me.OpsEntry_Date.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.OpsEntry_Date.Location = New System.Drawing.Point(216, 5)
        Me.OpsEntry_Date.Name = "OpsEntry_Date"
        Me.OpsEntry_Date.Size = New System.Drawing.Size(129, 17)
        Me.OpsEntry_Date.TabIndex = 22
        Me.OpsEntry_Date.Text = "Print Entry Date"
        Me.ToolTip1.SetToolTip(Me.OpsEntry_Date, "Select Slip Print Date as per require here provide two type")
        Me.OpsEntry_Date.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label15.Location = New System.Drawing.Point(10, 7)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 13)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Print Date :"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Label15, "Select Slip Print Date as per require here provide two type")
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.chkPrint_Duplicate_On_RePrinting)
        Me.Panel1.Controls.Add(Me.chkIs_Manual_Weight_Indication)
        Me.Panel1.Controls.Add(Me.chkIs_Ticket_Cutting_Line)
        Me.Panel1.Controls.Add(Me.txtNo_Of_Copy)
        Me.Panel1.Controls.Add(Me.chkIsTwo_Copy_In_One_Page)
        Me.Panel1.Controls.Add(Me.chkDraw_Box)
        Me.Panel1.Controls.Add(Me.chkIs_Preprinted)
        Me.Panel1.Location = New System.Drawing.Point(-1, 116)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(353, 110)
        Me.Panel1.TabIndex = 24
        '
        'chkPrint_Duplicate_On_RePrinting
        '
        Me.chkPrint_Duplicate_On_RePrinting.AutoSize = True
        Me.chkPrint_Duplicate_On_RePrinting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrint_Duplicate_On_RePrinting.ForeColor = System.Drawing.Color.Navy
        Me.chkPrint_Duplicate_On_RePrinting.Location = New System.Drawing.Point(146, 66)
        Me.chkPrint_Duplicate_On_RePrinting.Name = "chkPrint_Duplicate_On_RePrinting"
        Me.chkPrint_Duplicate_On_RePrinting.Size = New System.Drawing.Size(196, 17)
        Me.chkPrint_Duplicate_On_RePrinting.TabIndex = 23
        Me.chkPrint_Duplicate_On_RePrinting.Text = "Print Duplicate Label On Re-Printing"
        Me.chkPrint_Duplicate_On_RePrinting.UseVisualStyleBackColor = True
        Me.chkPrint_Duplicate_On_RePrinting.Visible = False
        '
        'chkIs_Manual_Weight_Indication
        '
        Me.chkIs_Manual_Weight_Indication.AutoSize = True
        Me.chkIs_Manual_Weight_Indication.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIs_Manual_Weight_Indication.ForeColor = System.Drawing.Color.Navy
        Me.chkIs_Manual_Weight_Indication.Location = New System.Drawing.Point(146, 47)
        Me.chkIs_Manual_Weight_Indication.Name = "chkIs_Manual_Weight_Indication"
        Me.chkIs_Manual_Weight_Indication.Size = New System.Drawing.Size(147, 17)
        Me.chkIs_Manual_Weight_Indication.TabIndex = 22
        Me.chkIs_Manual_Weight_Indication.Text = "Manual Weight Indication"
        Me.chkIs_Manual_Weight_Indication.UseVisualStyleBackColor = True
        '
        'chkIs_Ticket_Cutting_Line
        '
        Me.chkIs_Ticket_Cutting_Line.AutoSize = True
        Me.chkIs_Ticket_Cutting_Line.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIs_Ticket_Cutting_Line.ForeColor = System.Drawing.Color.Navy
        Me.chkIs_Ticket_Cutting_Line.Location = New System.Drawing.Point(146, 28)
        Me.chkIs_Ticket_Cutting_Line.Name = "chkIs_Ticket_Cutting_Line"
        Me.chkIs_Ticket_Cutting_Line.Size = New System.Drawing.Size(130, 17)
        Me.chkIs_Ticket_Cutting_Line.TabIndex = 17
        Me.chkIs_Ticket_Cutting_Line.Text = "Draw Slip Cutting Line"
        Me.ToolTip1.SetToolTip(Me.chkIs_Ticket_Cutting_Line, "if Require to Drow Line Beween Two Ticket mean Cutting are line.")
        Me.chkIs_Ticket_Cutting_Line.UseVisualStyleBackColor = True
        '
        'txtNo_Of_Copy
        '
        Me.txtNo_Of_Copy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNo_Of_Copy.Location = New System.Drawing.Point(221, 86)
        Me.txtNo_Of_Copy.MaxLength = 2
        Me.txtNo_Of_Copy.Name = "txtNo_Of_Copy"
        Me.txtNo_Of_Copy.Size = New System.Drawing.Size(31, 20)
        Me.txtNo_Of_Copy.TabIndex = 21
        Me.txtNo_Of_Copy.Text = "1"
        Me.ToolTip1.SetToolTip(Me.txtNo_Of_Copy, "Nuber of Ticket Copy in Single Paper Require ?." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if Single Paper Single Cop" & _
                "y require no need to set this setting.")
        '
        'chkIsTwo_Copy_In_One_Page
        '
        Me.chkIsTwo_Copy_In_One_Page.AutoSize = True
        Me.chkIsTwo_Copy_In_One_Page.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsTwo_Copy_In_One_Page.ForeColor = System.Drawing.Color.Navy
        Me.chkIsTwo_Copy_In_One_Page.Location = New System.Drawing.Point(146, 88)
        Me.chkIsTwo_Copy_In_One_Page.Name = "chkIsTwo_Copy_In_One_Page"
        Me.chkIsTwo_Copy_In_One_Page.Size = New System.Drawing.Size(74, 17)
        Me.chkIsTwo_Copy_In_One_Page.TabIndex = 18
        Me.chkIsTwo_Copy_In_One_Page.Text = "Print Copy"
        Me.ToolTip1.SetToolTip(Me.chkIsTwo_Copy_In_One_Page, "if require 2 or 3 copy in Single Page then tickmark this checkbox," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and set no" & _
                " of copy you want in Same page.")
        Me.chkIsTwo_Copy_In_One_Page.UseVisualStyleBackColor = True
        '
        'chkDraw_Box
        '
        Me.chkDraw_Box.AutoSize = True
        Me.chkDraw_Box.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDraw_Box.ForeColor = System.Drawing.Color.Navy
        Me.chkDraw_Box.Location = New System.Drawing.Point(146, 7)
        Me.chkDraw_Box.Name = "chkDraw_Box"
        Me.chkDraw_Box.Size = New System.Drawing.Size(72, 17)
        Me.chkDraw_Box.TabIndex = 16
        Me.chkDraw_Box.Text = "Draw Box"
        Me.ToolTip1.SetToolTip(Me.chkDraw_Box, "If Require Border in Slip then Tick mark this Option Draw-Box")
        Me.chkDraw_Box.UseVisualStyleBackColor = True
        '
        'chkIs_Preprinted
        '
        Me.chkIs_Preprinted.AutoSize = True
        Me.chkIs_Preprinted.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIs_Preprinted.ForeColor = System.Drawing.Color.Navy
        Me.chkIs_Preprinted.Location = New System.Drawing.Point(13, 5)
        Me.chkIs_Preprinted.Name = "chkIs_Preprinted"
        Me.chkIs_Preprinted.Size = New System.Drawing.Size(112, 19)
        Me.chkIs_Preprinted.TabIndex = 17
        Me.chkIs_Preprinted.Text = "Is Preprinted "
        Me.ToolTip1.SetToolTip(Me.chkIs_Preprinted, "If Require Preprinted Ticket then tickmark this checkbox" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and test after setti" & _
                "ng.")
        Me.chkIs_Preprinted.UseVisualStyleBackColor = True
        '
        'pnl_Heading_Size
        '
        Me.pnl_Heading_Size.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Heading_Size.Controls.Add(Me.TxtValue_Size)
        Me.pnl_Heading_Size.Controls.Add(Me.Label3)
        Me.pnl_Heading_Size.Controls.Add(Me.txtHeading_size)
        Me.pnl_Heading_Size.Controls.Add(Me.LblHdr_size)
        Me.pnl_Heading_Size.Enabled = False
        Me.pnl_Heading_Size.Location = New System.Drawing.Point(-1, 81)
        Me.pnl_Heading_Size.Name = "pnl_Heading_Size"
        Me.pnl_Heading_Size.Size = New System.Drawing.Size(353, 30)
        Me.pnl_Heading_Size.TabIndex = 19
        '
        'TxtValue_Size
        '
        Me.TxtValue_Size.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtValue_Size.Location = New System.Drawing.Point(253, 5)
        Me.TxtValue_Size.Name = "TxtValue_Size"
        Me.TxtValue_Size.Size = New System.Drawing.Size(31, 20)
        Me.TxtValue_Size.TabIndex = 20
        Me.TxtValue_Size.Text = "18"
        Me.ToolTip1.SetToolTip(Me.TxtValue_Size, "Require to change Field Text charactor length then change this box value")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(168, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Value Size :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Label3, "Require to change Page-Height then change this box value")
        '
        'txtHeading_size
        '
        Me.txtHeading_size.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHeading_size.Location = New System.Drawing.Point(113, 5)
        Me.txtHeading_size.Name = "txtHeading_size"
        Me.txtHeading_size.Size = New System.Drawing.Size(31, 20)
        Me.txtHeading_size.TabIndex = 18
        Me.txtHeading_size.Text = "13"
        Me.ToolTip1.SetToolTip(Me.txtHeading_size, "Require to change Field Heading Value")
        '
        'LblHdr_size
        '
        Me.LblHdr_size.AutoSize = True
        Me.LblHdr_size.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LblHdr_size.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LblHdr_size.Location = New System.Drawing.Point(10, 8)
        Me.LblHdr_size.Name = "LblHdr_size"
        Me.LblHdr_size.Size = New System.Drawing.Size(99, 13)
        Me.LblHdr_size.TabIndex = 16
        Me.LblHdr_size.Text = "Heading Size :"
        Me.LblHdr_size.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PnlSize
        '
        Me.PnlSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlSize.Controls.Add(Me.lblTotal_Char)
        Me.PnlSize.Controls.Add(Me.txtTotal_Char)
        Me.PnlSize.Controls.Add(Me.lblLeft_Slip)
        Me.PnlSize.Controls.Add(Me.txtSlip_Left)
        Me.PnlSize.Controls.Add(Me.lblTop_Slip)
        Me.PnlSize.Controls.Add(Me.txtSlip_Top)
        Me.PnlSize.Controls.Add(Me.Label4)
        Me.PnlSize.Controls.Add(Me.txtHeight)
        Me.PnlSize.Controls.Add(Me.Label5)
        Me.PnlSize.Controls.Add(Me.txtWidth)
        Me.PnlSize.Location = New System.Drawing.Point(-1, -1)
        Me.PnlSize.Name = "PnlSize"
        Me.PnlSize.Size = New System.Drawing.Size(355, 77)
        Me.PnlSize.TabIndex = 23
        '
        'lblTotal_Char
        '
        Me.lblTotal_Char.AutoSize = True
        Me.lblTotal_Char.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTotal_Char.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblTotal_Char.Location = New System.Drawing.Point(25, 54)
        Me.lblTotal_Char.Name = "lblTotal_Char"
        Me.lblTotal_Char.Size = New System.Drawing.Size(81, 13)
        Me.lblTotal_Char.TabIndex = 9
        Me.lblTotal_Char.Text = "Total char :"
        '
        'txtTotal_Char
        '
        Me.txtTotal_Char.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal_Char.Location = New System.Drawing.Point(113, 50)
        Me.txtTotal_Char.Name = "txtTotal_Char"
        Me.txtTotal_Char.Size = New System.Drawing.Size(59, 20)
        Me.txtTotal_Char.TabIndex = 10
        Me.txtTotal_Char.Text = "90"
        Me.ToolTip1.SetToolTip(Me.txtTotal_Char, "Set Ticket Height")
        '
        'lblLeft_Slip
        '
        Me.lblLeft_Slip.AutoSize = True
        Me.lblLeft_Slip.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblLeft_Slip.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblLeft_Slip.Location = New System.Drawing.Point(209, 31)
        Me.lblLeft_Slip.Name = "lblLeft_Slip"
        Me.lblLeft_Slip.Size = New System.Drawing.Size(40, 13)
        Me.lblLeft_Slip.TabIndex = 7
        Me.lblLeft_Slip.Text = "Left :"
        '
        'txtSlip_Left
        '
        Me.txtSlip_Left.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSlip_Left.Location = New System.Drawing.Point(253, 27)
        Me.txtSlip_Left.Name = "txtSlip_Left"
        Me.txtSlip_Left.Size = New System.Drawing.Size(59, 20)
        Me.txtSlip_Left.TabIndex = 8
        Me.txtSlip_Left.Text = "5"
        '
        'lblTop_Slip
        '
        Me.lblTop_Slip.AutoSize = True
        Me.lblTop_Slip.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTop_Slip.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblTop_Slip.Location = New System.Drawing.Point(210, 7)
        Me.lblTop_Slip.Name = "lblTop_Slip"
        Me.lblTop_Slip.Size = New System.Drawing.Size(39, 13)
        Me.lblTop_Slip.TabIndex = 5
        Me.lblTop_Slip.Text = "Top :"
        '
        'txtSlip_Top
        '
        Me.txtSlip_Top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSlip_Top.Location = New System.Drawing.Point(253, 3)
        Me.txtSlip_Top.Name = "txtSlip_Top"
        Me.txtSlip_Top.Size = New System.Drawing.Size(59, 20)
        Me.txtSlip_Top.TabIndex = 6
        Me.txtSlip_Top.Text = "5"
        '
        'pnlTest_Print
        '
        Me.pnlTest_Print.BackColor = System.Drawing.Color.Silver
        Me.pnlTest_Print.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTest_Print.Controls.Add(Me.lblTk_No)
        Me.pnlTest_Print.Controls.Add(Me.btnPrint)
        Me.pnlTest_Print.Controls.Add(Me.Pr)
        Me.pnlTest_Print.Controls.Add(Me.txtTicket_No)
        Me.pnlTest_Print.Location = New System.Drawing.Point(4, 523)
        Me.pnlTest_Print.Name = "pnlTest_Print"
        Me.pnlTest_Print.Size = New System.Drawing.Size(366, 31)
        Me.pnlTest_Print.TabIndex = 25
        Me.pnlTest_Print.Tag = ""
        Me.ToolTip1.SetToolTip(Me.pnlTest_Print, "Test Print Ticket after any change in setting and field proparties.")
        '
        'lblTk_No
        '
        Me.lblTk_No.AutoSize = True
        Me.lblTk_No.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTk_No.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblTk_No.Location = New System.Drawing.Point(10, 10)
        Me.lblTk_No.Name = "lblTk_No"
        Me.lblTk_No.Size = New System.Drawing.Size(76, 13)
        Me.lblTk_No.TabIndex = 18
        Me.lblTk_No.Text = "Ticket No :"
        Me.ToolTip1.SetToolTip(Me.lblTk_No, "Test Print Ticket after any change in setting and field proparties.")
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.Location = New System.Drawing.Point(156, 2)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 28)
        Me.btnPrint.TabIndex = 6
        Me.btnPrint.Text = "Test Print"
        Me.ToolTip1.SetToolTip(Me.btnPrint, "Test Print Ticket after any change in setting and field proparties." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "also change like pre" & _
                "printed ticket format etc...")
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'Pr
        '
        Me.Pr.Location = New System.Drawing.Point(239, 4)
        Me.Pr.Name = "Pr"
        Me.Pr.Size = New System.Drawing.Size(122, 26)
        Me.Pr.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.Pr.TabIndex = 20
        Me.Pr.Visible = False
        '
        'txtTicket_No
        '
        Me.txtTicket_No.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTicket_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTicket_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTicket_No.Location = New System.Drawing.Point(87, 3)
        Me.txtTicket_No.Name = "txtTicket_No"
        Me.txtTicket_No.Size = New System.Drawing.Size(63, 26)
        Me.txtTicket_No.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.txtTicket_No, "Ticket_No Require here for testing Ticket Print.")
        '
        'pnl_Field_Proparty
        '
        Me.pnl_Field_Proparty.BackColor = System.Drawing.Color.Silver
        Me.pnl_Field_Proparty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Field_Proparty.Controls.Add(Me.cmbVisible_On)
        Me.pnl_Field_Proparty.Controls.Add(Me.Label12)
        Me.pnl_Field_Proparty.Controls.Add(Me.Label17)
        Me.pnl_Field_Proparty.Controls.Add(Me.txtField_Text)
        Me.pnl_Field_Proparty.Controls.Add(Me.Label7)
        Me.pnl_Field_Proparty.Controls.Add(Me.lblField_Height)
        Me.pnl_Field_Proparty.Controls.Add(Me.txtField_Height)
        Me.pnl_Field_Proparty.Controls.Add(Me.lblField_Width)
        Me.pnl_Field_Proparty.Controls.Add(Me.txtField_Width)
        Me.pnl_Field_Proparty.Controls.Add(Me.cmbText_Align)
        Me.pnl_Field_Proparty.Controls.Add(Me.btnSet_Field_Property)
        Me.pnl_Field_Proparty.Controls.Add(Me.Label6)
        Me.pnl_Field_Proparty.Controls.Add(Me.txtFont_Size)
        Me.pnl_Field_Proparty.Controls.Add(Me.chkIs_Visible)
        Me.pnl_Field_Proparty.Controls.Add(Me.chkIs_bold)
        Me.pnl_Field_Proparty.Controls.Add(Me.Label2)
        Me.pnl_Field_Proparty.Controls.Add(Me.txtLeft)
        Me.pnl_Field_Proparty.Controls.Add(Me.lblTop)
        Me.pnl_Field_Proparty.Controls.Add(Me.txtTop)
        Me.pnl_Field_Proparty.Controls.Add(Me.Label1)
        Me.pnl_Field_Proparty.Controls.Add(Me.cmbControll)
        Me.pnl_Field_Proparty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Field_Proparty.Enabled = False
        Me.pnl_Field_Proparty.Location = New System.Drawing.Point(3, 3)
        Me.pnl_Field_Proparty.Name = "pnl_Field_Proparty"
        Me.pnl_Field_Proparty.Size = New System.Drawing.Size(353, 420)
        Me.pnl_Field_Proparty.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.pnl_Field_Proparty, "Select Field Name which you want to move or modify proparies Like " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Top-Position /Left-Pos" & _
                "ition/Hieght/Width/Font-Size/Text-Align/Bold etc...")
        '
        'cmbVisible_On
        '
        Me.cmbVisible_On.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVisible_On.FormattingEnabled = True
        Me.cmbVisible_On.Location = New System.Drawing.Point(100, 192)
        Me.cmbVisible_On.Name = "cmbVisible_On"
        Me.cmbVisible_On.Size = New System.Drawing.Size(161, 21)
        Me.cmbVisible_On.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.cmbVisible_On, "Set Field Text Alignment")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label12.Location = New System.Drawing.Point(15, 196)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(79, 13)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Visible On :"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label17.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label17.Location = New System.Drawing.Point(15, 223)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 13)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = "Field Text :"
        '
        'txtField_Text
        '
        Me.txtField_Text.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField_Text.Location = New System.Drawing.Point(100, 219)
        Me.txtField_Text.MaxLength = 250
        Me.txtField_Text.Multiline = True
        Me.txtField_Text.Name = "txtField_Text"
        Me.txtField_Text.Size = New System.Drawing.Size(243, 63)
        Me.txtField_Text.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtField_Text, "Require to change Field Text")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label7.Location = New System.Drawing.Point(13, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Text Align :"
        '
        'lblField_Height
        '
        Me.lblField_Height.AutoSize = True
        Me.lblField_Height.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblField_Height.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblField_Height.Location = New System.Drawing.Point(1, 145)
        Me.lblField_Height.Name = "lblField_Height"
        Me.lblField_Height.Size = New System.Drawing.Size(93, 13)
        Me.lblField_Height.TabIndex = 16
        Me.lblField_Height.Text = "Field Height :"
        '
        'txtField_Height
        '
        Me.txtField_Height.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField_Height.Location = New System.Drawing.Point(100, 141)
        Me.txtField_Height.Name = "txtField_Height"
        Me.txtField_Height.Size = New System.Drawing.Size(59, 20)
        Me.txtField_Height.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.txtField_Height, "Require to change Field Height")
        '
        'lblField_Width
        '
        Me.lblField_Width.AutoSize = True
        Me.lblField_Width.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblField_Width.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblField_Width.Location = New System.Drawing.Point(6, 118)
        Me.lblField_Width.Name = "lblField_Width"
        Me.lblField_Width.Size = New System.Drawing.Size(88, 13)
        Me.lblField_Width.TabIndex = 14
        Me.lblField_Width.Text = "Field Width :"
        '
        'txtField_Width
        '
        Me.txtField_Width.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField_Width.Location = New System.Drawing.Point(100, 114)
        Me.txtField_Width.Name = "txtField_Width"
        Me.txtField_Width.Size = New System.Drawing.Size(59, 20)
        Me.txtField_Width.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.txtField_Width, "Require to change Field Width")
        '
        'cmbText_Align
        '
        Me.cmbText_Align.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbText_Align.FormattingEnabled = True
        Me.cmbText_Align.Location = New System.Drawing.Point(100, 166)
        Me.cmbText_Align.Name = "cmbText_Align"
        Me.cmbText_Align.Size = New System.Drawing.Size(161, 21)
        Me.cmbText_Align.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.cmbText_Align, "Set Field Text Alignment")
        '
        'btnRefresh_Field_Setting_From_Master
        '
        Me.btnRefresh_Field_Setting_From_Master.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh_Field_Setting_From_Master.ForeColor = System.Drawing.Color.Maroon
        Me.btnRefresh_Field_Setting_From_Master.Location = New System.Drawing.Point(98, 87)
        Me.btnRefresh_Field_Setting_From_Master.Name = "btnRefresh_Field_Setting_From_Master"
        Me.btnRefresh_Field_Setting_From_Master.Size = New System.Drawing.Size(162, 66)
        Me.btnRefresh_Field_Setting_From_Master.TabIndex = 20
        Me.btnRefresh_Field_Setting_From_Master.Text = "Refresh Field Setting From Master"
        Me.ToolTip1.SetToolTip(Me.btnRefresh_Field_Setting_From_Master, "After Modify Any Field Property Click on This Button to Save Setting for that Fiel" & _
                "d.")
        Me.btnRefresh_Field_Setting_From_Master.UseVisualStyleBackColor = True
        '
        'btnAuto_Arrange_Field
        '
        Me.btnAuto_Arrange_Field.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAuto_Arrange_Field.ForeColor = System.Drawing.Color.Maroon
        Me.btnAuto_Arrange_Field.Location = New System.Drawing.Point(98, 19)
        Me.btnAuto_Arrange_Field.Name = "btnAuto_Arrange_Field"
        Me.btnAuto_Arrange_Field.Size = New System.Drawing.Size(162, 65)
        Me.btnAuto_Arrange_Field.TabIndex = 19
        Me.btnAuto_Arrange_Field.Text = "Auto Arrange Field And Remove Blank Space"
        Me.ToolTip1.SetToolTip(Me.btnAuto_Arrange_Field, "Auto Arrange Field And Remove Blank Space it working as its owen rules.")
        Me.btnAuto_Arrange_Field.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ForeColor = System.Drawing.Color.Black
        Me.btnRefresh.Location = New System.Drawing.Point(18, 5)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 30)
        Me.btnRefresh.TabIndex = 3
        Me.btnRefresh.Text = "Refresh"
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "Refresh After modification of any proparties.")
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'pnl_Save
        '
        Me.pnl_Save.BackColor = System.Drawing.Color.Silver
        Me.pnl_Save.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Save.Controls.Add(Me.btnClose)
        Me.pnl_Save.Controls.Add(Me.btnSave_Edited)
        Me.pnl_Save.Controls.Add(Me.btnDefault)
        Me.pnl_Save.Controls.Add(Me.btnRefresh)
        Me.pnl_Save.Enabled = False
        Me.pnl_Save.Location = New System.Drawing.Point(4, 559)
        Me.pnl_Save.Name = "pnl_Save"
        Me.pnl_Save.Size = New System.Drawing.Size(366, 40)
        Me.pnl_Save.TabIndex = 7
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Location = New System.Drawing.Point(269, 5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 30)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Tag = ""
        Me.btnClose.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.btnClose, "After Click Clear Button." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Select Ticket Type and Set it." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave_Edited
        '
        Me.btnSave_Edited.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave_Edited.ForeColor = System.Drawing.Color.Black
        Me.btnSave_Edited.Location = New System.Drawing.Point(187, 5)
        Me.btnSave_Edited.Name = "btnSave_Edited"
        Me.btnSave_Edited.Size = New System.Drawing.Size(75, 30)
        Me.btnSave_Edited.TabIndex = 7
        Me.btnSave_Edited.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.btnSave_Edited, "After Modify Field Postion Click on Save Button to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "save all change setting,")
        Me.btnSave_Edited.UseVisualStyleBackColor = True
        '
        'btnDefault
        '
        Me.btnDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDefault.ForeColor = System.Drawing.Color.Black
        Me.btnDefault.Location = New System.Drawing.Point(100, 5)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(80, 30)
        Me.btnDefault.TabIndex = 4
        Me.btnDefault.Text = "Set Default"
        Me.ToolTip1.SetToolTip(Me.btnDefault, resources.GetString("btnDefault.ToolTip"))
        Me.btnDefault.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnClear.ForeColor = System.Drawing.Color.Black
        Me.btnClear.Location = New System.Drawing.Point(225, 29)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 26)
        Me.btnClear.TabIndex = 8
        Me.btnClear.Tag = ""
        Me.btnClear.Text = "Clear"
        Me.ToolTip1.SetToolTip(Me.btnClear, "After Click Clear Button." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Select Ticket Type and Set it." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'lblTicket_type
        '
        Me.lblTicket_type.AutoSize = True
        Me.lblTicket_type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTicket_type.ForeColor = System.Drawing.Color.DarkRed
        Me.lblTicket_type.Location = New System.Drawing.Point(43, 8)
        Me.lblTicket_type.Name = "lblTicket_type"
        Me.lblTicket_type.Size = New System.Drawing.Size(99, 16)
        Me.lblTicket_type.TabIndex = 16
        Me.lblTicket_type.Text = "Ticket Type :"
        Me.lblTicket_type.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbTicket_Type
        '
        Me.cmbTicket_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTicket_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTicket_Type.ForeColor = System.Drawing.Color.Maroon
        Me.cmbTicket_Type.FormattingEnabled = True
        Me.cmbTicket_Type.Location = New System.Drawing.Point(147, 4)
        Me.cmbTicket_Type.Name = "cmbTicket_Type"
        Me.cmbTicket_Type.Size = New System.Drawing.Size(153, 23)
        Me.cmbTicket_Type.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.cmbTicket_Type, "Select Ticket Type" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "System Provide Two Type Ticket like Column-1, Column" & _
                "-2...." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'pnl_Ticket_Type
        '
        Me.pnl_Ticket_Type.BackColor = System.Drawing.Color.Silver
        Me.pnl_Ticket_Type.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Ticket_Type.Controls.Add(Me.btnOK)
        Me.pnl_Ticket_Type.Controls.Add(Me.btnClear)
        Me.pnl_Ticket_Type.Controls.Add(Me.lblTicket_type)
        Me.pnl_Ticket_Type.Controls.Add(Me.cmbTicket_Type)
        Me.pnl_Ticket_Type.Location = New System.Drawing.Point(3, 3)
        Me.pnl_Ticket_Type.Name = "pnl_Ticket_Type"
        Me.pnl_Ticket_Type.Size = New System.Drawing.Size(363, 62)
        Me.pnl_Ticket_Type.TabIndex = 18
        '
        'btnOK
        '
        Me.btnOK.ForeColor = System.Drawing.Color.Maroon
        Me.btnOK.Location = New System.Drawing.Point(147, 29)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 26)
        Me.btnOK.TabIndex = 17
        Me.btnOK.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.btnOK, "Selsct Ticket Type and Press OK Button so bellow Setting Open")
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'txtLogo_Top
        '
        Me.txtLogo_Top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLogo_Top.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogo_Top.Location = New System.Drawing.Point(45, 71)
        Me.txtLogo_Top.MaxLength = 3
        Me.txtLogo_Top.Name = "txtLogo_Top"
        Me.txtLogo_Top.Size = New System.Drawing.Size(36, 21)
        Me.txtLogo_Top.TabIndex = 19
        Me.txtLogo_Top.Text = "5"
        Me.ToolTip1.SetToolTip(Me.txtLogo_Top, "Logo Top Position in Pixcel")
        '
        'txtLogo_Left
        '
        Me.txtLogo_Left.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLogo_Left.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogo_Left.Location = New System.Drawing.Point(127, 71)
        Me.txtLogo_Left.MaxLength = 3
        Me.txtLogo_Left.Name = "txtLogo_Left"
        Me.txtLogo_Left.Size = New System.Drawing.Size(36, 21)
        Me.txtLogo_Left.TabIndex = 21
        Me.txtLogo_Left.Text = "5"
        Me.ToolTip1.SetToolTip(Me.txtLogo_Left, "Loto Left Position in Pixcel")
        '
        'txtLogo_Width
        '
        Me.txtLogo_Width.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLogo_Width.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogo_Width.Location = New System.Drawing.Point(221, 71)
        Me.txtLogo_Width.MaxLength = 3
        Me.txtLogo_Width.Name = "txtLogo_Width"
        Me.txtLogo_Width.Size = New System.Drawing.Size(36, 21)
        Me.txtLogo_Width.TabIndex = 23
        Me.txtLogo_Width.Text = "100"
        Me.ToolTip1.SetToolTip(Me.txtLogo_Width, "Logo Width Position in Pixcel")
        '
        'txtLogo_Height
        '
        Me.txtLogo_Height.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLogo_Height.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogo_Height.Location = New System.Drawing.Point(319, 71)
        Me.txtLogo_Height.MaxLength = 3
        Me.txtLogo_Height.Name = "txtLogo_Height"
        Me.txtLogo_Height.Size = New System.Drawing.Size(36, 21)
        Me.txtLogo_Height.TabIndex = 25
        Me.txtLogo_Height.Text = "75"
        Me.ToolTip1.SetToolTip(Me.txtLogo_Height, "Logo Height Position in Pixcel")
        '
        'txtAll_Controll_Font_Size
        '
        Me.txtAll_Controll_Font_Size.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAll_Controll_Font_Size.Location = New System.Drawing.Point(77, 82)
        Me.txtAll_Controll_Font_Size.MaxLength = 2
        Me.txtAll_Controll_Font_Size.Name = "txtAll_Controll_Font_Size"
        Me.txtAll_Controll_Font_Size.Size = New System.Drawing.Size(35, 20)
        Me.txtAll_Controll_Font_Size.TabIndex = 10
        Me.txtAll_Controll_Font_Size.Text = "10"
        Me.ToolTip1.SetToolTip(Me.txtAll_Controll_Font_Size, "Select Font Name and Size which you want to set for All Control,")
        '
        'cmbFont_Name
        '
        Me.cmbFont_Name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbFont_Name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFont_Name.FormattingEnabled = True
        Me.cmbFont_Name.Location = New System.Drawing.Point(77, 56)
        Me.cmbFont_Name.Name = "cmbFont_Name"
        Me.cmbFont_Name.Size = New System.Drawing.Size(173, 21)
        Me.cmbFont_Name.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.cmbFont_Name, "Select Font Name and Size which you want to set for All Control," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[note: its not change " & _
                "Company_Name and Company Address Font and Size]")
        '
        'btnSet_All_Control_Font_Size
        '
        Me.btnSet_All_Control_Font_Size.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSet_All_Control_Font_Size.Location = New System.Drawing.Point(255, 65)
        Me.btnSet_All_Control_Font_Size.Name = "btnSet_All_Control_Font_Size"
        Me.btnSet_All_Control_Font_Size.Size = New System.Drawing.Size(103, 35)
        Me.btnSet_All_Control_Font_Size.TabIndex = 26
        Me.btnSet_All_Control_Font_Size.Text = "Set Font And Size"
        Me.ToolTip1.SetToolTip(Me.btnSet_All_Control_Font_Size, "Set All Controll Font And Size. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[note: its not change Company_Name and" & _
                " Company Address Font and Size]")
        Me.btnSet_All_Control_Font_Size.UseVisualStyleBackColor = True
        '
        'btnSet_Default_All_Control_Font_Size
        '
        Me.btnSet_Default_All_Control_Font_Size.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSet_Default_All_Control_Font_Size.Location = New System.Drawing.Point(255, 30)
        Me.btnSet_Default_All_Control_Font_Size.Name = "btnSet_Default_All_Control_Font_Size"
        Me.btnSet_Default_All_Control_Font_Size.Size = New System.Drawing.Size(103, 35)
        Me.btnSet_Default_All_Control_Font_Size.TabIndex = 29
        Me.btnSet_Default_All_Control_Font_Size.Text = "Set Default Font And Size"
        Me.ToolTip1.SetToolTip(Me.btnSet_Default_All_Control_Font_Size, "Set All Controll Font And Size As a Default.")
        Me.btnSet_Default_All_Control_Font_Size.UseVisualStyleBackColor = True
        '
        'btnExport_To_XML
        '
        Me.btnExport_To_XML.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport_To_XML.Location = New System.Drawing.Point(19, 124)
        Me.btnExport_To_XML.Name = "btnExport_To_XML"
        Me.btnExport_To_XML.Size = New System.Drawing.Size(157, 41)
        Me.btnExport_To_XML.TabIndex = 12
        Me.btnExport_To_XML.Text = "Export Current Setting Format"
        Me.ToolTip1.SetToolTip(Me.btnExport_To_XML, "Export Net Printing Setting In XML File so it will used next time to import and us" & _
                "e in festure.")
        Me.btnExport_To_XML.UseVisualStyleBackColor = True
        '
        'LstFile_List
        '
        Me.LstFile_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstFile_List.FormattingEnabled = True
        Me.LstFile_List.ItemHeight = 16
        Me.LstFile_List.Location = New System.Drawing.Point(2, 21)
        Me.LstFile_List.Name = "LstFile_List"
        Me.LstFile_List.Size = New System.Drawing.Size(353, 100)
        Me.LstFile_List.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.LstFile_List, "List of All Exported Net Printing XML Format File. which you can import whenu requ" & _
                "ire.")
        '
        'btnImport_From_XML
        '
        Me.btnImport_From_XML.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImport_From_XML.Location = New System.Drawing.Point(182, 124)
        Me.btnImport_From_XML.Name = "btnImport_From_XML"
        Me.btnImport_From_XML.Size = New System.Drawing.Size(157, 41)
        Me.btnImport_From_XML.TabIndex = 9
        Me.btnImport_From_XML.Text = "Import Selected Setting Format"
        Me.ToolTip1.SetToolTip(Me.btnImport_From_XML, "Import Net Printing Setting From XML File which we exported in past.")
        Me.btnImport_From_XML.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.chkApply_Height_all)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.txtApply_Height_All)
        Me.Panel2.Controls.Add(Me.chkApply_Width_All)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.txtApply_Width_All)
        Me.Panel2.Controls.Add(Me.chkApply_Font_Size)
        Me.Panel2.Controls.Add(Me.chkApply_Font)
        Me.Panel2.Controls.Add(Me.grpFont)
        Me.Panel2.Controls.Add(Me.btnSet_Default_All_Control_Font_Size)
        Me.Panel2.Controls.Add(Me.btnSet_All_Control_Font_Size)
        Me.Panel2.Controls.Add(Me.cmbFont_Name)
        Me.Panel2.Controls.Add(Me.lblFont_Size1)
        Me.Panel2.Controls.Add(Me.lblAll_Control_Font_Name)
        Me.Panel2.Controls.Add(Me.lblSet_Font_And_Size)
        Me.Panel2.Controls.Add(Me.txtAll_Controll_Font_Size)
        Me.Panel2.Location = New System.Drawing.Point(0, 174)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(359, 143)
        Me.Panel2.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.Panel2, "Set All Controll Font And Size. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[note: its not change Company_Name and" & _
                " Company Address Font and Size]")
        '
        'chkApply_Height_all
        '
        Me.chkApply_Height_all.AutoSize = True
        Me.chkApply_Height_all.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkApply_Height_all.ForeColor = System.Drawing.Color.Maroon
        Me.chkApply_Height_all.Location = New System.Drawing.Point(183, 111)
        Me.chkApply_Height_all.Name = "chkApply_Height_all"
        Me.chkApply_Height_all.Size = New System.Drawing.Size(15, 14)
        Me.chkApply_Height_all.TabIndex = 37
        Me.chkApply_Height_all.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Label11.Location = New System.Drawing.Point(131, 111)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 13)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "Height :"
        '
        'txtApply_Height_All
        '
        Me.txtApply_Height_All.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtApply_Height_All.Location = New System.Drawing.Point(199, 107)
        Me.txtApply_Height_All.MaxLength = 3
        Me.txtApply_Height_All.Name = "txtApply_Height_All"
        Me.txtApply_Height_All.Size = New System.Drawing.Size(35, 20)
        Me.txtApply_Height_All.TabIndex = 35
        Me.txtApply_Height_All.Text = "10"
        Me.ToolTip1.SetToolTip(Me.txtApply_Height_All, "Select Font Name and Size which you want to set for All Control,")
        '
        'chkApply_Width_All
        '
        Me.chkApply_Width_All.AutoSize = True
        Me.chkApply_Width_All.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkApply_Width_All.ForeColor = System.Drawing.Color.Maroon
        Me.chkApply_Width_All.Location = New System.Drawing.Point(61, 110)
        Me.chkApply_Width_All.Name = "chkApply_Width_All"
        Me.chkApply_Width_All.Size = New System.Drawing.Size(15, 14)
        Me.chkApply_Width_All.TabIndex = 34
        Me.chkApply_Width_All.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Maroon
        Me.Label10.Location = New System.Drawing.Point(9, 110)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 13)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "Width :"
        '
        'txtApply_Width_All
        '
        Me.txtApply_Width_All.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtApply_Width_All.Location = New System.Drawing.Point(77, 106)
        Me.txtApply_Width_All.MaxLength = 3
        Me.txtApply_Width_All.Name = "txtApply_Width_All"
        Me.txtApply_Width_All.Size = New System.Drawing.Size(35, 20)
        Me.txtApply_Width_All.TabIndex = 32
        Me.txtApply_Width_All.Text = "10"
        Me.ToolTip1.SetToolTip(Me.txtApply_Width_All, "Select Font Name and Size which you want to set for All Control,")
        '
        'chkApply_Font_Size
        '
        Me.chkApply_Font_Size.AutoSize = True
        Me.chkApply_Font_Size.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkApply_Font_Size.ForeColor = System.Drawing.Color.Maroon
        Me.chkApply_Font_Size.Location = New System.Drawing.Point(61, 86)
        Me.chkApply_Font_Size.Name = "chkApply_Font_Size"
        Me.chkApply_Font_Size.Size = New System.Drawing.Size(15, 14)
        Me.chkApply_Font_Size.TabIndex = 31
        Me.chkApply_Font_Size.UseVisualStyleBackColor = True
        '
        'chkApply_Font
        '
        Me.chkApply_Font.AutoSize = True
        Me.chkApply_Font.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkApply_Font.ForeColor = System.Drawing.Color.Maroon
        Me.chkApply_Font.Location = New System.Drawing.Point(61, 60)
        Me.chkApply_Font.Name = "chkApply_Font"
        Me.chkApply_Font.Size = New System.Drawing.Size(15, 14)
        Me.chkApply_Font.TabIndex = 26
        Me.chkApply_Font.UseVisualStyleBackColor = True
        '
        'grpFont
        '
        Me.grpFont.Controls.Add(Me.opsSelected_Controll)
        Me.grpFont.Controls.Add(Me.opsAll_Controll)
        Me.grpFont.Location = New System.Drawing.Point(7, 22)
        Me.grpFont.Name = "grpFont"
        Me.grpFont.Size = New System.Drawing.Size(241, 30)
        Me.grpFont.TabIndex = 30
        Me.grpFont.TabStop = False
        '
        'opsSelected_Controll
        '
        Me.opsSelected_Controll.AutoSize = True
        Me.opsSelected_Controll.Location = New System.Drawing.Point(113, 9)
        Me.opsSelected_Controll.Name = "opsSelected_Controll"
        Me.opsSelected_Controll.Size = New System.Drawing.Size(122, 17)
        Me.opsSelected_Controll.TabIndex = 1
        Me.opsSelected_Controll.Text = "Selected Controll"
        Me.opsSelected_Controll.UseVisualStyleBackColor = True
        '
        'opsAll_Controll
        '
        Me.opsAll_Controll.AutoSize = True
        Me.opsAll_Controll.Checked = True
        Me.opsAll_Controll.Location = New System.Drawing.Point(9, 9)
        Me.opsAll_Controll.Name = "opsAll_Controll"
        Me.opsAll_Controll.Size = New System.Drawing.Size(86, 17)
        Me.opsAll_Controll.TabIndex = 0
        Me.opsAll_Controll.TabStop = True
        Me.opsAll_Controll.Text = "All Controll"
        Me.opsAll_Controll.UseVisualStyleBackColor = True
        '
        'lblFont_Size1
        '
        Me.lblFont_Size1.AutoSize = True
        Me.lblFont_Size1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFont_Size1.ForeColor = System.Drawing.Color.Maroon
        Me.lblFont_Size1.Location = New System.Drawing.Point(10, 86)
        Me.lblFont_Size1.Name = "lblFont_Size1"
        Me.lblFont_Size1.Size = New System.Drawing.Size(45, 13)
        Me.lblFont_Size1.TabIndex = 27
        Me.lblFont_Size1.Text = "F Size :"
        '
        'lblAll_Control_Font_Name
        '
        Me.lblAll_Control_Font_Name.AutoSize = True
        Me.lblAll_Control_Font_Name.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAll_Control_Font_Name.ForeColor = System.Drawing.Color.Maroon
        Me.lblAll_Control_Font_Name.Location = New System.Drawing.Point(10, 60)
        Me.lblAll_Control_Font_Name.Name = "lblAll_Control_Font_Name"
        Me.lblAll_Control_Font_Name.Size = New System.Drawing.Size(38, 13)
        Me.lblAll_Control_Font_Name.TabIndex = 26
        Me.lblAll_Control_Font_Name.Text = "Font :"
        '
        'lblSet_Font_And_Size
        '
        Me.lblSet_Font_And_Size.AutoSize = True
        Me.lblSet_Font_And_Size.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSet_Font_And_Size.ForeColor = System.Drawing.Color.Maroon
        Me.lblSet_Font_And_Size.Location = New System.Drawing.Point(6, 6)
        Me.lblSet_Font_And_Size.Name = "lblSet_Font_And_Size"
        Me.lblSet_Font_And_Size.Size = New System.Drawing.Size(197, 13)
        Me.lblSet_Font_And_Size.TabIndex = 17
        Me.lblSet_Font_And_Size.Text = "Set All Controll Font And Size"
        '
        'pnlLogo
        '
        Me.pnlLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLogo.Controls.Add(Me.txtLogo_Height)
        Me.pnlLogo.Controls.Add(Me.lblLogo_Height)
        Me.pnlLogo.Controls.Add(Me.txtLogo_Width)
        Me.pnlLogo.Controls.Add(Me.lblLogo_Width)
        Me.pnlLogo.Controls.Add(Me.txtLogo_Left)
        Me.pnlLogo.Controls.Add(Me.lblLogo_LEft)
        Me.pnlLogo.Controls.Add(Me.txtLogo_Top)
        Me.pnlLogo.Controls.Add(Me.lblLogo_Top)
        Me.pnlLogo.Controls.Add(Me.lblLogo_Path)
        Me.pnlLogo.Controls.Add(Me.chkIs_Active_Logo)
        Me.pnlLogo.Controls.Add(Me.btnLogo_Browse)
        Me.pnlLogo.Controls.Add(Me.txtLogo_Path)
        Me.pnlLogo.Location = New System.Drawing.Point(0, 68)
        Me.pnlLogo.Name = "pnlLogo"
        Me.pnlLogo.Size = New System.Drawing.Size(359, 100)
        Me.pnlLogo.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.pnlLogo, "Set Logo im Net Printing Slip, Select Logo :Jpg File and Set its size and Save it " & _
                "and try to test print.")
        '
        'lblLogo_Height
        '
        Me.lblLogo_Height.AutoSize = True
        Me.lblLogo_Height.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogo_Height.ForeColor = System.Drawing.Color.Maroon
        Me.lblLogo_Height.Location = New System.Drawing.Point(265, 75)
        Me.lblLogo_Height.Name = "lblLogo_Height"
        Me.lblLogo_Height.Size = New System.Drawing.Size(57, 13)
        Me.lblLogo_Height.TabIndex = 24
        Me.lblLogo_Height.Text = "Height :"
        '
        'lblLogo_Width
        '
        Me.lblLogo_Width.AutoSize = True
        Me.lblLogo_Width.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogo_Width.ForeColor = System.Drawing.Color.Maroon
        Me.lblLogo_Width.Location = New System.Drawing.Point(171, 75)
        Me.lblLogo_Width.Name = "lblLogo_Width"
        Me.lblLogo_Width.Size = New System.Drawing.Size(52, 13)
        Me.lblLogo_Width.TabIndex = 22
        Me.lblLogo_Width.Text = "Width :"
        '
        'lblLogo_LEft
        '
        Me.lblLogo_LEft.AutoSize = True
        Me.lblLogo_LEft.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogo_LEft.ForeColor = System.Drawing.Color.Maroon
        Me.lblLogo_LEft.Location = New System.Drawing.Point(88, 75)
        Me.lblLogo_LEft.Name = "lblLogo_LEft"
        Me.lblLogo_LEft.Size = New System.Drawing.Size(40, 13)
        Me.lblLogo_LEft.TabIndex = 20
        Me.lblLogo_LEft.Text = "Left :"
        '
        'lblLogo_Top
        '
        Me.lblLogo_Top.AutoSize = True
        Me.lblLogo_Top.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogo_Top.ForeColor = System.Drawing.Color.Maroon
        Me.lblLogo_Top.Location = New System.Drawing.Point(6, 75)
        Me.lblLogo_Top.Name = "lblLogo_Top"
        Me.lblLogo_Top.Size = New System.Drawing.Size(39, 13)
        Me.lblLogo_Top.TabIndex = 18
        Me.lblLogo_Top.Text = "Top :"
        '
        'lblLogo_Path
        '
        Me.lblLogo_Path.AutoSize = True
        Me.lblLogo_Path.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogo_Path.ForeColor = System.Drawing.Color.Maroon
        Me.lblLogo_Path.Location = New System.Drawing.Point(4, 27)
        Me.lblLogo_Path.Name = "lblLogo_Path"
        Me.lblLogo_Path.Size = New System.Drawing.Size(162, 14)
        Me.lblLogo_Path.TabIndex = 17
        Me.lblLogo_Path.Text = "Select "".Jpg"" File Path. :-"
        '
        'chkIs_Active_Logo
        '
        Me.chkIs_Active_Logo.AutoSize = True
        Me.chkIs_Active_Logo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIs_Active_Logo.ForeColor = System.Drawing.Color.Maroon
        Me.chkIs_Active_Logo.Location = New System.Drawing.Point(3, 3)
        Me.chkIs_Active_Logo.Name = "chkIs_Active_Logo"
        Me.chkIs_Active_Logo.Size = New System.Drawing.Size(132, 18)
        Me.chkIs_Active_Logo.TabIndex = 7
        Me.chkIs_Active_Logo.Text = "Active Slip Logo"
        Me.chkIs_Active_Logo.UseVisualStyleBackColor = True
        '
        'btnLogo_Browse
        '
        Me.btnLogo_Browse.Location = New System.Drawing.Point(315, 44)
        Me.btnLogo_Browse.Name = "btnLogo_Browse"
        Me.btnLogo_Browse.Size = New System.Drawing.Size(39, 23)
        Me.btnLogo_Browse.TabIndex = 9
        Me.btnLogo_Browse.Text = "...."
        Me.ToolTip1.SetToolTip(Me.btnLogo_Browse, "Browse your logo File Path and File Name.")
        Me.btnLogo_Browse.UseVisualStyleBackColor = True
        '
        'txtLogo_Path
        '
        Me.txtLogo_Path.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLogo_Path.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogo_Path.iAllowDecimal = True
        Me.txtLogo_Path.iBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLogo_Path.iFormat = "###########.00"
        Me.txtLogo_Path.iGotFoucsColor = System.Drawing.Color.PaleTurquoise
        Me.txtLogo_Path.iLostFoucsColor = System.Drawing.Color.Empty
        Me.txtLogo_Path.iMax = CType(0, Long)
        Me.txtLogo_Path.iMin = CType(0, Long)
        Me.txtLogo_Path.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.NormalText
        Me.txtLogo_Path.Location = New System.Drawing.Point(3, 45)
        Me.txtLogo_Path.Name = "txtLogo_Path"
        Me.txtLogo_Path.Size = New System.Drawing.Size(306, 22)
        Me.txtLogo_Path.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtLogo_Path, "Select Slip Logo ""Jpg"" File Path and Set it on Installation Directory of you logo.")
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Location = New System.Drawing.Point(0, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(359, 385)
        Me.Panel4.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.Panel4, "Set Lable As Per Require for Ticket_No/Gross_Wt/Tare_Wt/Net_Wt/Operator_Sign/User" & _
                "_Name." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[noet: other field name you can change from menu ""M" & _
                "aster"" -> ""Field Setting"" ]")
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.btnExport_To_XML)
        Me.Panel5.Controls.Add(Me.btnImport_From_XML)
        Me.Panel5.Controls.Add(Me.LstFile_List)
        Me.Panel5.Location = New System.Drawing.Point(0, -1)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(359, 170)
        Me.Panel5.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.Panel5, "List of All Exported Net Printing XML Format File. which you can import whenu requ" & _
                "ire.")
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(-2, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(259, 20)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Select Require Print Format"
        '
        'chkTicket_Print_Set_TopMost
        '
        Me.chkTicket_Print_Set_TopMost.AutoSize = True
        Me.chkTicket_Print_Set_TopMost.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkTicket_Print_Set_TopMost.ForeColor = System.Drawing.Color.Maroon
        Me.chkTicket_Print_Set_TopMost.Location = New System.Drawing.Point(11, 13)
        Me.chkTicket_Print_Set_TopMost.Name = "chkTicket_Print_Set_TopMost"
        Me.chkTicket_Print_Set_TopMost.Size = New System.Drawing.Size(184, 17)
        Me.chkTicket_Print_Set_TopMost.TabIndex = 11
        Me.chkTicket_Print_Set_TopMost.Text = "Ticket Print Set TopMost"
        Me.ToolTip1.SetToolTip(Me.chkTicket_Print_Set_TopMost, "Set Ticket Print as Top Of All Form.")
        Me.chkTicket_Print_Set_TopMost.UseVisualStyleBackColor = True
        '
        'chkAsk_To_User_For_Print_Another_Copy
        '
        Me.chkAsk_To_User_For_Print_Another_Copy.AutoSize = True
        Me.chkAsk_To_User_For_Print_Another_Copy.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkAsk_To_User_For_Print_Another_Copy.ForeColor = System.Drawing.Color.Maroon
        Me.chkAsk_To_User_For_Print_Another_Copy.Location = New System.Drawing.Point(11, 36)
        Me.chkAsk_To_User_For_Print_Another_Copy.Name = "chkAsk_To_User_For_Print_Another_Copy"
        Me.chkAsk_To_User_For_Print_Another_Copy.Size = New System.Drawing.Size(257, 17)
        Me.chkAsk_To_User_For_Print_Another_Copy.TabIndex = 12
        Me.chkAsk_To_User_For_Print_Another_Copy.Text = "Ask To User For Print Another Copy"
        Me.ToolTip1.SetToolTip(Me.chkAsk_To_User_For_Print_Another_Copy, "Ask To Operator For Another Print Copy, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Note : its work when u used direc" & _
                "t print to printer. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "when u used print preview then this function not wo" & _
                "rking.")
        Me.chkAsk_To_User_For_Print_Another_Copy.UseVisualStyleBackColor = True
        Me.chkAsk_To_User_For_Print_Another_Copy.Visible = False
        '
        'pnlPrinter
        '
        Me.pnlPrinter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPrinter.Controls.Add(Me.btnSet_Printer_Name)
        Me.pnlPrinter.Controls.Add(Me.cmbPrinter_Name)
        Me.pnlPrinter.Controls.Add(Me.lblPrinter_Name)
        Me.pnlPrinter.Location = New System.Drawing.Point(0, 319)
        Me.pnlPrinter.Name = "pnlPrinter"
        Me.pnlPrinter.Size = New System.Drawing.Size(359, 40)
        Me.pnlPrinter.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.pnlPrinter, "set printer name here then its send print this printer. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "its not require to se" & _
                "t as default.")
        '
        'btnSet_Printer_Name
        '
        Me.btnSet_Printer_Name.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSet_Printer_Name.Location = New System.Drawing.Point(250, 3)
        Me.btnSet_Printer_Name.Name = "btnSet_Printer_Name"
        Me.btnSet_Printer_Name.Size = New System.Drawing.Size(103, 31)
        Me.btnSet_Printer_Name.TabIndex = 30
        Me.btnSet_Printer_Name.Text = "Set Printer"
        Me.ToolTip1.SetToolTip(Me.btnSet_Printer_Name, "Set Printer name so software send print in selected printer.")
        Me.btnSet_Printer_Name.UseVisualStyleBackColor = True
        '
        'cmbPrinter_Name
        '
        Me.cmbPrinter_Name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbPrinter_Name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbPrinter_Name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrinter_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPrinter_Name.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPrinter_Name.FormattingEnabled = True
        Me.cmbPrinter_Name.Location = New System.Drawing.Point(68, 6)
        Me.cmbPrinter_Name.Name = "cmbPrinter_Name"
        Me.cmbPrinter_Name.Size = New System.Drawing.Size(173, 24)
        Me.cmbPrinter_Name.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.cmbPrinter_Name, "Select Font Name and Size which you want to set for All Control," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[note: its not change " & _
                "Company_Name and Company Address Font and Size]")
        '
        'lblPrinter_Name
        '
        Me.lblPrinter_Name.AutoSize = True
        Me.lblPrinter_Name.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrinter_Name.ForeColor = System.Drawing.Color.Maroon
        Me.lblPrinter_Name.Location = New System.Drawing.Point(9, 11)
        Me.lblPrinter_Name.Name = "lblPrinter_Name"
        Me.lblPrinter_Name.Size = New System.Drawing.Size(52, 13)
        Me.lblPrinter_Name.TabIndex = 29
        Me.lblPrinter_Name.Text = "Name :"
        '
        'pnlRuler_Setting
        '
        Me.pnlRuler_Setting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRuler_Setting.Controls.Add(Me.cmbRuler_Type)
        Me.pnlRuler_Setting.Controls.Add(Me.btnSet_Change_Ruler_Type)
        Me.pnlRuler_Setting.Controls.Add(Me.Label9)
        Me.pnlRuler_Setting.Location = New System.Drawing.Point(0, 360)
        Me.pnlRuler_Setting.Name = "pnlRuler_Setting"
        Me.pnlRuler_Setting.Size = New System.Drawing.Size(359, 40)
        Me.pnlRuler_Setting.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.pnlRuler_Setting, "set printer name here then its send print this printer. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "its not require to se" & _
                "t as default.")
        '
        'cmbRuler_Type
        '
        Me.cmbRuler_Type.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbRuler_Type.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbRuler_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRuler_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRuler_Type.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRuler_Type.FormattingEnabled = True
        Me.cmbRuler_Type.Items.AddRange(New Object() {"smPoints", "smPixels", "smCentimetres", "smInches", "smMillimetres"})
        Me.cmbRuler_Type.Location = New System.Drawing.Point(91, 6)
        Me.cmbRuler_Type.Name = "cmbRuler_Type"
        Me.cmbRuler_Type.Size = New System.Drawing.Size(153, 24)
        Me.cmbRuler_Type.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.cmbRuler_Type, "Select Font Name and Size which you want to set for All Control," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[note: its not change " & _
                "Company_Name and Company Address Font and Size]")
        '
        'btnSet_Change_Ruler_Type
        '
        Me.btnSet_Change_Ruler_Type.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSet_Change_Ruler_Type.Location = New System.Drawing.Point(250, 3)
        Me.btnSet_Change_Ruler_Type.Name = "btnSet_Change_Ruler_Type"
        Me.btnSet_Change_Ruler_Type.Size = New System.Drawing.Size(103, 31)
        Me.btnSet_Change_Ruler_Type.TabIndex = 30
        Me.btnSet_Change_Ruler_Type.Text = "Set"
        Me.ToolTip1.SetToolTip(Me.btnSet_Change_Ruler_Type, "Set Printer name so software send print in selected printer.")
        Me.btnSet_Change_Ruler_Type.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Location = New System.Drawing.Point(9, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 13)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Ruler Type :"
        '
        'pnlSetting
        '
        Me.pnlSetting.Controls.Add(Me.tabSetting)
        Me.pnlSetting.Controls.Add(Me.pnlTest_Print)
        Me.pnlSetting.Controls.Add(Me.pnl_Ticket_Type)
        Me.pnlSetting.Controls.Add(Me.pnl_Save)
        Me.pnlSetting.Location = New System.Drawing.Point(789, 1)
        Me.pnlSetting.Name = "pnlSetting"
        Me.pnlSetting.Size = New System.Drawing.Size(373, 603)
        Me.pnlSetting.TabIndex = 19
        '
        'tabSetting
        '
        Me.tabSetting.Controls.Add(Me.TabPage2)
        Me.tabSetting.Controls.Add(Me.TabPage1)
        Me.tabSetting.Controls.Add(Me.TabPage3)
        Me.tabSetting.Controls.Add(Me.TabPage4)
        Me.tabSetting.Controls.Add(Me.TabPage5)
        Me.tabSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSetting.Location = New System.Drawing.Point(3, 66)
        Me.tabSetting.Name = "tabSetting"
        Me.tabSetting.SelectedIndex = 0
        Me.tabSetting.Size = New System.Drawing.Size(367, 452)
        Me.tabSetting.TabIndex = 19
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Silver
        Me.TabPage2.Controls.Add(Me.pnl_Field_Proparty)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(359, 426)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Filed Setting"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Silver
        Me.TabPage1.Controls.Add(Me.pnl_Hight_Wedth)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(359, 426)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Page Setting"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Silver
        Me.TabPage3.Controls.Add(Me.btnRefresh_Field_Setting_From_Master)
        Me.TabPage3.Controls.Add(Me.btnAuto_Arrange_Field)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(359, 426)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Page-1"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.Silver
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(359, 426)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Page-2"
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.Silver
        Me.TabPage5.Controls.Add(Me.pnlRuler_Setting)
        Me.TabPage5.Controls.Add(Me.pnlPrinter)
        Me.TabPage5.Controls.Add(Me.Panel2)
        Me.TabPage5.Controls.Add(Me.pnlLogo)
        Me.TabPage5.Controls.Add(Me.chkAsk_To_User_For_Print_Another_Copy)
        Me.TabPage5.Controls.Add(Me.chkTicket_Print_Set_TopMost)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(359, 426)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Page-3"
        '
        'PnlBg
        '
        Me.PnlBg.AutoScroll = True
        Me.PnlBg.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.PnlBg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBg.Controls.Add(Me.vrulerControl)
        Me.PnlBg.Controls.Add(Me.hrulerControl)
        Me.PnlBg.Controls.Add(Me.pnl_Report)
        Me.PnlBg.Location = New System.Drawing.Point(1, 1)
        Me.PnlBg.Name = "PnlBg"
        Me.PnlBg.Size = New System.Drawing.Size(789, 603)
        Me.PnlBg.TabIndex = 20
        '
        'vrulerControl
        '
        Me.vrulerControl.ActualSize = True
        Me.vrulerControl.BackColor = System.Drawing.Color.Khaki
        Me.vrulerControl.DivisionMarkFactor = 5
        Me.vrulerControl.Divisions = 10
        Me.vrulerControl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.vrulerControl.Location = New System.Drawing.Point(-1, 24)
        Me.vrulerControl.MajorInterval = 100
        Me.vrulerControl.MiddleMarkFactor = 3
        Me.vrulerControl.MouseTrackingOn = True
        Me.vrulerControl.Name = "vrulerControl"
        Me.vrulerControl.Orientation = Lyquidity.UtilityLibrary.Controls.enumOrientation.orVertical
        Me.vrulerControl.RulerAlignment = Lyquidity.UtilityLibrary.Controls.enumRulerAlignment.raBottomOrRight
        Me.vrulerControl.ScaleMode = Lyquidity.UtilityLibrary.Controls.enumScaleMode.smPixels
        Me.vrulerControl.Size = New System.Drawing.Size(26, 575)
        Me.vrulerControl.StartValue = 0R
        Me.vrulerControl.TabIndex = 53
        Me.vrulerControl.VerticalNumbers = False
        Me.vrulerControl.ZoomFactor = 1.0R
        '
        'hrulerControl
        '
        Me.hrulerControl.ActualSize = True
        Me.hrulerControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hrulerControl.BackColor = System.Drawing.Color.Khaki
        Me.hrulerControl.DivisionMarkFactor = 5
        Me.hrulerControl.Divisions = 10
        Me.hrulerControl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.hrulerControl.Location = New System.Drawing.Point(26, 0)
        Me.hrulerControl.MajorInterval = 100
        Me.hrulerControl.MiddleMarkFactor = 3
        Me.hrulerControl.MouseTrackingOn = True
        Me.hrulerControl.Name = "hrulerControl"
        Me.hrulerControl.Orientation = Lyquidity.UtilityLibrary.Controls.enumOrientation.orHorizontal
        Me.hrulerControl.RulerAlignment = Lyquidity.UtilityLibrary.Controls.enumRulerAlignment.raBottomOrRight
        Me.hrulerControl.ScaleMode = Lyquidity.UtilityLibrary.Controls.enumScaleMode.smPixels
        Me.hrulerControl.Size = New System.Drawing.Size(741, 25)
        Me.hrulerControl.StartValue = 0R
        Me.hrulerControl.TabIndex = 52
        Me.hrulerControl.VerticalNumbers = False
        Me.hrulerControl.ZoomFactor = 1.0R
        '
        'FrmNetPrintSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1162, 605)
        Me.Controls.Add(Me.PnlBg)
        Me.Controls.Add(Me.pnlSetting)
        Me.KeyPreview = True
        Me.Name = "FrmNetPrintSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Net Printing Setting"
        Me.pnl_Report.ResumeLayout(False)
        Me.pnl_Hight_Wedth.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnl_Heading_Size.ResumeLayout(False)
        Me.pnl_Heading_Size.PerformLayout()
        Me.PnlSize.ResumeLayout(False)
        Me.PnlSize.PerformLayout()
        Me.pnlTest_Print.ResumeLayout(False)
        Me.pnlTest_Print.PerformLayout()
        Me.pnl_Field_Proparty.ResumeLayout(False)
        Me.pnl_Field_Proparty.PerformLayout()
        Me.pnl_Save.ResumeLayout(False)
        Me.pnl_Ticket_Type.ResumeLayout(False)
        Me.pnl_Ticket_Type.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.grpFont.ResumeLayout(False)
        Me.grpFont.PerformLayout()
        Me.pnlLogo.ResumeLayout(False)
        Me.pnlLogo.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.pnlPrinter.ResumeLayout(False)
        Me.pnlPrinter.PerformLayout()
        Me.pnlRuler_Setting.ResumeLayout(False)
        Me.pnlRuler_Setting.PerformLayout()
        Me.pnlSetting.ResumeLayout(False)
        Me.tabSetting.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.PnlBg.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
