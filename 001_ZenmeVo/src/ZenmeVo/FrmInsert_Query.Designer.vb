Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInsert_Query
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInsert_Query))
        Me.txtInsert_Query = New UserControlLibrery.NumericTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtUpdate_Query = New UserControlLibrery.NumericTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDelete_Query = New UserControlLibrery.NumericTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btnClose_Setting = New System.Windows.Forms.Button()
        Me.btnSave_Setting = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnTest_Insert_Query = New System.Windows.Forms.Button()
        Me.txtResult = New UserControlLibrery.NumericTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnTest_Update_Query = New System.Windows.Forms.Button()
        Me.btnTest_Delete_Query = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtCreate_Query = New UserControlLibrery.NumericTextBox()
        Me.txtDrop_Table_Query = New UserControlLibrery.NumericTextBox()
        Me.btnTest_Create_Query = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnTest_Drop_Table_Query = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtInsert_Query
        '
        Me.txtInsert_Query.BackColor = System.Drawing.Color.DarkSlateGray
        Me.txtInsert_Query.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInsert_Query.Font = New System.Drawing.Font("Verdana", 8.75!)
        Me.txtInsert_Query.ForeColor = System.Drawing.Color.White
        Me.txtInsert_Query.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInsert_Query.iFormat = "###########.00"
        Me.txtInsert_Query.iGotFoucsColor = System.Drawing.Color.DarkSlateGray
        Me.txtInsert_Query.iLostFoucsColor = System.Drawing.Color.DarkSlateGray
        Me.txtInsert_Query.iMax = CType(0, Long)
        Me.txtInsert_Query.iMin = CType(0, Long)
        Me.txtInsert_Query.iTextType = Global.UserControlLibrery.NumericTextBox.EnmTextType.Text
        Me.txtInsert_Query.Location = New System.Drawing.Point(468, 63)
        Me.txtInsert_Query.MaxLength = 200
        Me.txtInsert_Query.Multiline = True
        Me.txtInsert_Query.Name = "txtInsert_Query"
        Me.txtInsert_Query.Size = New System.Drawing.Size(431, 70)
        Me.txtInsert_Query.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.txtInsert_Query, "== Replace Parameter In SQL Query ==" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[#?NOW_DATE#]   = '"" & Format(Now, D" & _
                "ateFormatStore & "" HH:mm:ss"") & ""'" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[#?WT#]" & Global.Microsoft.VisualBasic.ChrW(9) & " = Live Weig" & _
                "ht ")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label7.Location = New System.Drawing.Point(468, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 14)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "Insert Query :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUpdate_Query
        '
        Me.txtUpdate_Query.BackColor = System.Drawing.Color.DarkSlateGray
        Me.txtUpdate_Query.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUpdate_Query.Font = New System.Drawing.Font("Verdana", 8.75!)
        Me.txtUpdate_Query.ForeColor = System.Drawing.Color.White
        Me.txtUpdate_Query.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUpdate_Query.iFormat = "###########.00"
        Me.txtUpdate_Query.iGotFoucsColor = System.Drawing.Color.DarkSlateGray
        Me.txtUpdate_Query.iLostFoucsColor = System.Drawing.Color.DarkSlateGray
        Me.txtUpdate_Query.iMax = CType(0, Long)
        Me.txtUpdate_Query.iMin = CType(0, Long)
        Me.txtUpdate_Query.iTextType = Global.UserControlLibrery.NumericTextBox.EnmTextType.Text
        Me.txtUpdate_Query.Location = New System.Drawing.Point(16, 190)
        Me.txtUpdate_Query.MaxLength = 200
        Me.txtUpdate_Query.Multiline = True
        Me.txtUpdate_Query.Name = "txtUpdate_Query"
        Me.txtUpdate_Query.Size = New System.Drawing.Size(431, 70)
        Me.txtUpdate_Query.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.txtUpdate_Query, "== Replace Parameter In SQL Query ==" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[#?NOW_DATE#]   = '"" & Format(Now, D" & _
                "ateFormatStore & "" HH:mm:ss"") & ""'" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[#?WT#]" & Global.Microsoft.VisualBasic.ChrW(9) & " = Live Weig" & _
                "ht ")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label1.Location = New System.Drawing.Point(16, 167)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 14)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Update Query :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDelete_Query
        '
        Me.txtDelete_Query.BackColor = System.Drawing.Color.DarkSlateGray
        Me.txtDelete_Query.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDelete_Query.Font = New System.Drawing.Font("Verdana", 8.75!)
        Me.txtDelete_Query.ForeColor = System.Drawing.Color.White
        Me.txtDelete_Query.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDelete_Query.iFormat = "###########.00"
        Me.txtDelete_Query.iGotFoucsColor = System.Drawing.Color.DarkSlateGray
        Me.txtDelete_Query.iLostFoucsColor = System.Drawing.Color.DarkSlateGray
        Me.txtDelete_Query.iMax = CType(0, Long)
        Me.txtDelete_Query.iMin = CType(0, Long)
        Me.txtDelete_Query.iTextType = Global.UserControlLibrery.NumericTextBox.EnmTextType.Text
        Me.txtDelete_Query.Location = New System.Drawing.Point(465, 190)
        Me.txtDelete_Query.MaxLength = 200
        Me.txtDelete_Query.Multiline = True
        Me.txtDelete_Query.Name = "txtDelete_Query"
        Me.txtDelete_Query.Size = New System.Drawing.Size(431, 70)
        Me.txtDelete_Query.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.txtDelete_Query, "== Replace Parameter In SQL Query ==" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[#?NOW_DATE#]   = '"" & Format(Now, D" & _
                "ateFormatStore & "" HH:mm:ss"") & ""'" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[#?WT#]" & Global.Microsoft.VisualBasic.ChrW(9) & " = Live Weig" & _
                "ht ")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label2.Location = New System.Drawing.Point(468, 167)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 14)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Delete Query :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Silver
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.btnClose_Setting)
        Me.Panel6.Controls.Add(Me.btnSave_Setting)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 427)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(909, 49)
        Me.Panel6.TabIndex = 33
        '
        'btnClose_Setting
        '
        Me.btnClose_Setting.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose_Setting.Location = New System.Drawing.Point(809, 6)
        Me.btnClose_Setting.Name = "btnClose_Setting"
        Me.btnClose_Setting.Size = New System.Drawing.Size(90, 35)
        Me.btnClose_Setting.TabIndex = 18
        Me.btnClose_Setting.Text = "Close"
        Me.btnClose_Setting.UseVisualStyleBackColor = True
        '
        'btnSave_Setting
        '
        Me.btnSave_Setting.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave_Setting.Location = New System.Drawing.Point(709, 6)
        Me.btnSave_Setting.Name = "btnSave_Setting"
        Me.btnSave_Setting.Size = New System.Drawing.Size(90, 35)
        Me.btnSave_Setting.TabIndex = 17
        Me.btnSave_Setting.Text = "Save"
        Me.btnSave_Setting.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = CType(resources.GetObject("Panel3.BackgroundImage"), System.Drawing.Image)
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(909, 31)
        Me.Panel3.TabIndex = 34
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(909, 31)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "SQL Query For Data Posting in Database"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTest_Insert_Query
        '
        Me.btnTest_Insert_Query.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTest_Insert_Query.Location = New System.Drawing.Point(763, 139)
        Me.btnTest_Insert_Query.Name = "btnTest_Insert_Query"
        Me.btnTest_Insert_Query.Size = New System.Drawing.Size(136, 27)
        Me.btnTest_Insert_Query.TabIndex = 19
        Me.btnTest_Insert_Query.Text = "Insert Record"
        Me.btnTest_Insert_Query.UseVisualStyleBackColor = True
        '
        'txtResult
        '
        Me.txtResult.BackColor = System.Drawing.Color.DarkSlateGray
        Me.txtResult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResult.Font = New System.Drawing.Font("Verdana", 8.75!)
        Me.txtResult.ForeColor = System.Drawing.Color.White
        Me.txtResult.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResult.iFormat = "###########.00"
        Me.txtResult.iGotFoucsColor = System.Drawing.Color.DarkSlateGray
        Me.txtResult.iLostFoucsColor = System.Drawing.Color.DarkSlateGray
        Me.txtResult.iMax = CType(0, Long)
        Me.txtResult.iMin = CType(0, Long)
        Me.txtResult.iTextType = Global.UserControlLibrery.NumericTextBox.EnmTextType.Text
        Me.txtResult.Location = New System.Drawing.Point(465, 320)
        Me.txtResult.MaxLength = 200
        Me.txtResult.Multiline = True
        Me.txtResult.Name = "txtResult"
        Me.txtResult.Size = New System.Drawing.Size(431, 70)
        Me.txtResult.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.txtResult, "When We Click On Test Insert or other Test Button Final Execute SQL Query Will Di" & _
                "splay." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label3.Location = New System.Drawing.Point(468, 300)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 14)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Result :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnTest_Update_Query
        '
        Me.btnTest_Update_Query.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTest_Update_Query.Location = New System.Drawing.Point(311, 266)
        Me.btnTest_Update_Query.Name = "btnTest_Update_Query"
        Me.btnTest_Update_Query.Size = New System.Drawing.Size(136, 27)
        Me.btnTest_Update_Query.TabIndex = 37
        Me.btnTest_Update_Query.Text = "Update Record"
        Me.btnTest_Update_Query.UseVisualStyleBackColor = True
        '
        'btnTest_Delete_Query
        '
        Me.btnTest_Delete_Query.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTest_Delete_Query.Location = New System.Drawing.Point(760, 266)
        Me.btnTest_Delete_Query.Name = "btnTest_Delete_Query"
        Me.btnTest_Delete_Query.Size = New System.Drawing.Size(136, 27)
        Me.btnTest_Delete_Query.TabIndex = 38
        Me.btnTest_Delete_Query.Text = "Delete Record"
        Me.btnTest_Delete_Query.UseVisualStyleBackColor = True
        '
        'txtCreate_Query
        '
        Me.txtCreate_Query.BackColor = System.Drawing.Color.DarkSlateGray
        Me.txtCreate_Query.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCreate_Query.Font = New System.Drawing.Font("Verdana", 8.75!)
        Me.txtCreate_Query.ForeColor = System.Drawing.Color.White
        Me.txtCreate_Query.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCreate_Query.iFormat = "###########.00"
        Me.txtCreate_Query.iGotFoucsColor = System.Drawing.Color.DarkSlateGray
        Me.txtCreate_Query.iLostFoucsColor = System.Drawing.Color.DarkSlateGray
        Me.txtCreate_Query.iMax = CType(0, Long)
        Me.txtCreate_Query.iMin = CType(0, Long)
        Me.txtCreate_Query.iTextType = Global.UserControlLibrery.NumericTextBox.EnmTextType.Text
        Me.txtCreate_Query.Location = New System.Drawing.Point(16, 63)
        Me.txtCreate_Query.MaxLength = 200
        Me.txtCreate_Query.Multiline = True
        Me.txtCreate_Query.Name = "txtCreate_Query"
        Me.txtCreate_Query.Size = New System.Drawing.Size(431, 70)
        Me.txtCreate_Query.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.txtCreate_Query, "== Create Table In Database ==")
        '
        'txtDrop_Table_Query
        '
        Me.txtDrop_Table_Query.BackColor = System.Drawing.Color.DarkSlateGray
        Me.txtDrop_Table_Query.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDrop_Table_Query.Font = New System.Drawing.Font("Verdana", 8.75!)
        Me.txtDrop_Table_Query.ForeColor = System.Drawing.Color.White
        Me.txtDrop_Table_Query.iBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDrop_Table_Query.iFormat = "###########.00"
        Me.txtDrop_Table_Query.iGotFoucsColor = System.Drawing.Color.DarkSlateGray
        Me.txtDrop_Table_Query.iLostFoucsColor = System.Drawing.Color.DarkSlateGray
        Me.txtDrop_Table_Query.iMax = CType(0, Long)
        Me.txtDrop_Table_Query.iMin = CType(0, Long)
        Me.txtDrop_Table_Query.iTextType = Global.UserControlLibrery.NumericTextBox.EnmTextType.Text
        Me.txtDrop_Table_Query.Location = New System.Drawing.Point(16, 320)
        Me.txtDrop_Table_Query.MaxLength = 200
        Me.txtDrop_Table_Query.Multiline = True
        Me.txtDrop_Table_Query.Name = "txtDrop_Table_Query"
        Me.txtDrop_Table_Query.Size = New System.Drawing.Size(431, 70)
        Me.txtDrop_Table_Query.TabIndex = 42
        Me.ToolTip1.SetToolTip(Me.txtDrop_Table_Query, "== Drop Table In Database ==" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'btnTest_Create_Query
        '
        Me.btnTest_Create_Query.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTest_Create_Query.Location = New System.Drawing.Point(311, 139)
        Me.btnTest_Create_Query.Name = "btnTest_Create_Query"
        Me.btnTest_Create_Query.Size = New System.Drawing.Size(136, 27)
        Me.btnTest_Create_Query.TabIndex = 41
        Me.btnTest_Create_Query.Text = "Create Table"
        Me.btnTest_Create_Query.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label5.Location = New System.Drawing.Point(16, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 14)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Create Query :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnTest_Drop_Table_Query
        '
        Me.btnTest_Drop_Table_Query.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTest_Drop_Table_Query.Location = New System.Drawing.Point(311, 396)
        Me.btnTest_Drop_Table_Query.Name = "btnTest_Drop_Table_Query"
        Me.btnTest_Drop_Table_Query.Size = New System.Drawing.Size(136, 27)
        Me.btnTest_Drop_Table_Query.TabIndex = 44
        Me.btnTest_Drop_Table_Query.Text = "Drop Table"
        Me.btnTest_Drop_Table_Query.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label6.Location = New System.Drawing.Point(16, 300)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 14)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "Drop Table Query :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmInsert_Query
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(909, 476)
        Me.Controls.Add(Me.btnTest_Drop_Table_Query)
        Me.Controls.Add(Me.txtDrop_Table_Query)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnTest_Create_Query)
        Me.Controls.Add(Me.txtCreate_Query)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnTest_Delete_Query)
        Me.Controls.Add(Me.btnTest_Update_Query)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtResult)
        Me.Controls.Add(Me.btnTest_Insert_Query)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.txtDelete_Query)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtUpdate_Query)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtInsert_Query)
        Me.Controls.Add(Me.Label7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "FrmInsert_Query"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SQL Query"
        Me.ToolTip1.SetToolTip(Me, "== Replace Parameter In SQL Query ==" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[#?NOW_DATE#]   = '"" & Format(Now, D" & _
                "ateFormatStore & "" HH:mm:ss"") & ""'" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[#?WT#]" & Global.Microsoft.VisualBasic.ChrW(9) & " = Live Weig" & _
                "ht ")
        Me.Panel6.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtInsert_Query As UserControlLibrery.NumericTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtUpdate_Query As UserControlLibrery.NumericTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDelete_Query As UserControlLibrery.NumericTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents btnClose_Setting As System.Windows.Forms.Button
    Friend WithEvents btnSave_Setting As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnTest_Insert_Query As System.Windows.Forms.Button
    Friend WithEvents txtResult As UserControlLibrery.NumericTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnTest_Update_Query As System.Windows.Forms.Button
    Friend WithEvents btnTest_Delete_Query As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnTest_Create_Query As System.Windows.Forms.Button
    Friend WithEvents txtCreate_Query As UserControlLibrery.NumericTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnTest_Drop_Table_Query As System.Windows.Forms.Button
    Friend WithEvents txtDrop_Table_Query As UserControlLibrery.NumericTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
End Namespace
