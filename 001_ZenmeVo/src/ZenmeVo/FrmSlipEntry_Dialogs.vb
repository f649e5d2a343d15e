Imports UsrRegister
Imports UserControlLibrery

Namespace ZenmeVo

''' <summary>
''' Manual weight entry (F8/F9 and the Manual option of FrmSlipEntry). The caller sets Text and
''' sWeight_Format and reads iManual_Weight after the dialog closes; Cancel leaves it 0.
''' </summary>
Public Class FrmManual_Wt
    Inherits System.Windows.Forms.Form

    Public sWeight_Format As String = ""
    ''' <summary>
    ''' Load resets this to 0, so a value left from an earlier showing of the same instance is never
    ''' carried into a new one. Only a numeric OK sets it.
    ''' </summary>
    Public iManual_Weight As Double = 0
    Friend WithEvents txtManual_Weight As New NumericTextBox
    Friend WithEvents btnOk As New Button
    Friend WithEvents btnCancel As New Button

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MaximizeBox = False : Me.MinimizeBox = False
        Me.ClientSize = New Size(330, 110)
        Me.KeyPreview = True
        txtManual_Weight.Name = "txtManual_Weight"
        txtManual_Weight.Font = New Font("Arial", 18, FontStyle.Bold)
        txtManual_Weight.SetBounds(15, 12, 300, 36)
        txtManual_Weight.TextAlign = HorizontalAlignment.Right
        btnOk.Name = "btnOk" : btnOk.Text = "&Ok" : btnOk.SetBounds(135, 65, 85, 30)
        btnCancel.Name = "btnCancel" : btnCancel.Text = "&Cancel" : btnCancel.SetBounds(230, 65, 85, 30)
        Me.Controls.AddRange(New Control() {txtManual_Weight, btnOk, btnCancel})
        ' Enter triggers btnOk and Esc triggers btnCancel, so the weight can be typed and
        ' confirmed from the keyboard alone.
        Me.AcceptButton = btnOk : Me.CancelButton = btnCancel
    End Sub

    Private Sub FrmManual_Wt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        iManual_Weight = 0
        ' The format is copied only when the form loads, so the caller must set sWeight_Format
        ' before ShowDialog. Setting it afterwards has no effect.
        txtManual_Weight.iFormat = sWeight_Format
        txtManual_Weight.Select()
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' Empty or non-numeric text keeps the dialog open and returns focus to the box, so
        ' iManual_Weight is never set from bad input.
        If Not IsNumeric(txtManual_Weight.Text) Then
            MsgBox("Please Enter Weight.", MsgBoxStyle.Information)
            txtManual_Weight.Select()
            Exit Sub
        End If
        iManual_Weight = CDbl(txtManual_Weight.Text)
        ' Setting DialogResult closes the modal form. FrmSlipEntry takes the weight only when
        ' ShowDialog returns OK.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        iManual_Weight = 0
        ' Closing without setting DialogResult makes ShowDialog return Cancel, so btnStore_Click
        ' stops without writing a weight.
        Me.Close()
    End Sub
End Class

''' <summary>
''' Supervisor approval for a tare outside the vehicle's tolerance: an admin user (UsrType 0)
''' of tblUser_Master with its password sets blPassAuthorise.
''' </summary>
Public Class FrmAllowed_User_Tolerance
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This starts False and becomes True only after a matching admin login. Closing the window any
    ''' other way leaves it False, which Check_Tare_Tolerance treats as a refusal.
    ''' </summary>
    Public blPassAuthorise As Boolean = False
    Friend WithEvents txtUserName As New TextBox
    Friend WithEvents txtPassword As New TextBox
    Friend WithEvents btnOk As New Button
    Friend WithEvents btnCancel As New Button

    Public Sub New()
        Me.Text = "Allow Tolerance : Authorised User"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MaximizeBox = False : Me.MinimizeBox = False
        Me.ClientSize = New Size(330, 125)
        Dim lblUser As New Label With {.Text = "User Name :", .Location = New Point(12, 15), .AutoSize = True}
        Dim lblPass As New Label With {.Text = "Password :", .Location = New Point(12, 48), .AutoSize = True}
        txtUserName.Name = "txtUserName" : txtUserName.SetBounds(110, 12, 205, 24)
        txtPassword.Name = "txtPassword" : txtPassword.SetBounds(110, 45, 205, 24) : txtPassword.UseSystemPasswordChar = True
        btnOk.Name = "btnOk" : btnOk.Text = "&Ok" : btnOk.SetBounds(135, 82, 85, 30)
        btnCancel.Name = "btnCancel" : btnCancel.Text = "&Cancel" : btnCancel.SetBounds(230, 82, 85, 30)
        Me.Controls.AddRange(New Control() {lblUser, lblPass, txtUserName, txtPassword, btnOk, btnCancel})
        Me.AcceptButton = btnOk : Me.CancelButton = btnCancel
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' User name and password are trimmed before they are compared, so "admin " matches
        ' "admin". Only rows with UsrType 0 are counted, so a valid non-admin login still fails.
        Dim dt As DataTable = ModSlip_Sql.Get_Table("Select Count(*) As Cnt From tblUser_Master Where UsrName = @UsrName And UsrPassword = @UsrPassword And UsrType = 0", _
                                                    "@UsrName", txtUserName.Text.Trim, "@UsrPassword", txtPassword.Text.Trim)
        ' A count of 0 keeps the dialog open for another try. Only the password is cleared, so the
        ' user name stays filled in.
        If dt.Rows.Count > 0 AndAlso Val(dt.Rows(0)("Cnt").ToString) > 0 Then
            blPassAuthorise = True
            ' The flag is set before closing, because the caller reads it only after ShowDialog
            ' returns.
            Me.Close()
        Else
            MsgBox("Wrong User Name Or Password, Try Again")
            txtPassword.Clear()
            txtPassword.Select()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        blPassAuthorise = False
        Me.Close()
    End Sub
End Class

''' <summary>
''' Shows the saved weight in large figures when the live display is hidden on the slip entry.
''' </summary>
Public Class FrmCustome_Msg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This is copied into the label on Load, so it must be set before the form is shown.
    ''' </summary>
    Public sWt As String = ""
    Friend WithEvents lblWt As New Label
    Friend WithEvents btnOk As New Button

    Public Sub New()
        Me.Text = "Weight Saved"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MaximizeBox = False : Me.MinimizeBox = False
        Me.ClientSize = New Size(360, 150)
        lblWt.Name = "lblWt" : lblWt.Font = New Font("Arial", 36, FontStyle.Bold)
        lblWt.TextAlign = ContentAlignment.MiddleCenter : lblWt.SetBounds(10, 10, 340, 85)
        btnOk.Name = "btnOk" : btnOk.Text = "&Ok" : btnOk.SetBounds(137, 105, 85, 30)
        Me.Controls.AddRange(New Control() {lblWt, btnOk})
        Me.AcceptButton = btnOk
    End Sub

    Private Sub FrmCustome_Msg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblWt.Text = sWt
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Me.Close()
    End Sub
End Class

''' <summary>
''' Help list of one UDF field (tblUDF_HelpList_Data, UDF_ID = iUDF_ID): pick a value or add a
''' new one; the choice is returned in sReturnValue.
''' </summary>
Public Class FrmUDF_HelpEntry
    Inherits System.Windows.Forms.Form

    Public iUDF_ID As Integer = 0
    ''' <summary>
    ''' This is used only for the title, with underscores turned into spaces. For example,
    ''' "Party_Name" shows as "Party Name".
    ''' </summary>
    Public sCmbName As String = ""
    ''' <summary>
    ''' This stays "" when the form closes with nothing selected, so callers must handle an empty
    ''' result.
    ''' </summary>
    Public sReturnValue As String = ""
    Friend WithEvents lstValues As New ListBox
    Friend WithEvents txtNew_Value As New TextBox
    Friend WithEvents btnAdd As New Button
    Friend WithEvents btnOk As New Button

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MaximizeBox = False : Me.MinimizeBox = False
        Me.ClientSize = New Size(330, 300)
        lstValues.Name = "lstValues" : lstValues.SetBounds(10, 10, 310, 210)
        txtNew_Value.Name = "txtNew_Value" : txtNew_Value.SetBounds(10, 228, 215, 24)
        btnAdd.Name = "btnAdd" : btnAdd.Text = "&Add" : btnAdd.SetBounds(235, 226, 85, 28)
        btnOk.Name = "btnOk" : btnOk.Text = "&Ok" : btnOk.SetBounds(235, 262, 85, 28)
        Me.Controls.AddRange(New Control() {lstValues, txtNew_Value, btnAdd, btnOk})
    End Sub

    Private Sub FrmUDF_HelpEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = sCmbName.Replace("_", " ")
        Fill_List()
    End Sub

    Private Sub Fill_List()
        lstValues.Items.Clear()
        ' The list is cleared and reloaded from the table each time, so calling it again never
        ' duplicates entries. Rows with Is_Deactive set are left out, and the rest are sorted by
        ' name.
        Dim dt As DataTable = ModSlip_Sql.Get_Table("Select Cmb_Name From tblUDF_HelpList_Data Where UDF_ID = @UDF_ID And Is_Deactive = 0 Order By Cmb_Name", "@UDF_ID", iUDF_ID)
        For Each Row As DataRow In dt.Rows
            lstValues.Items.Add(Row("Cmb_Name").ToString)
        Next
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim sValue As String = txtNew_Value.Text.Trim
        If sValue = "" Then Exit Sub
        ' Contains does an exact, case-sensitive match against the loaded list. A value that
        ' differs only in case, or that matches a deactivated row, is inserted as a new row.
        If lstValues.Items.Contains(sValue) = False Then
            ' The new row is stamped with the current CoCode, YearID, UserID and the time. The
            ' list is then reloaded so the value appears in its sorted place.
            ModSlip_Sql.Execute_Sql("Insert Into tblUDF_HelpList_Data (Cmb_Code, UDF_ID, Cmb_Name, Is_Deactive, CoCode, YearID, UserID, EntryDate) Values (@Cmb_Code, @UDF_ID, @Cmb_Name, 0, @CoCode, @YearID, @UserID, @EntryDate)", _
                                    "@Cmb_Code", clsConnection.GetKey("GetKey", 3, True), "@UDF_ID", iUDF_ID, "@Cmb_Name", sValue, _
                                    "@CoCode", CoCode, "@YearID", YearID, "@UserID", UserID, "@EntryDate", Now)
            Fill_List()
        End If
        ' The value is selected whether it already existed or was just added, so pressing OK
        ' returns it straight away.
        lstValues.SelectedItem = sValue
        txtNew_Value.Clear()
    End Sub

    ''' <summary>
    ''' Double-clicking a list item uses this same handler, so it picks the value and closes in one
    ''' step.
    ''' </summary>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click, lstValues.DoubleClick
        If lstValues.SelectedItem IsNot Nothing Then sReturnValue = lstValues.SelectedItem.ToString
        Me.Close()
    End Sub
End Class

End Namespace
