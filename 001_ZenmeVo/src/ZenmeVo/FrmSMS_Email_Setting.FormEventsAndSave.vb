Imports UsrRegister
Imports System.Data.SqlClient

Namespace ZenmeVo
Partial Public Class FrmSMS_Email_Setting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time the form becomes active: it sets the global FormKey and user rights and calls
    ''' Tool_True_False(False), which btnClose_Click reverses with True before closing.
    ''' </summary>
    Private Sub FrmSMS_Email_Setting_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        FormKey = iFormKey
        clsMn.GetUserRight(iFormKey)
        clsMn.Tool_True_False(False)
    End Sub

    Private Sub FrmSMS_Email_Setting_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Errors are swallowed so that clean-up can never stop the form from closing; after this,
        ' Ds_Setting_Data and DwTmp are Nothing until they are set again.
        Try
            bln_Is_System_Setting_Open = False
            DsTmp = Nothing
            DwTmp = Nothing
            Ds_Setting_Data = Nothing
            DW_Setting_Data = Nothing
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmSMS_Email_Setting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Key codes 111 to 123 are Keys.Divide and F1 through F12; they go to getFunctionKey along
        ' with Escape.
        If (e.KeyCode >= 111 And e.KeyCode <= 123) Or e.KeyCode = Keys.Escape Then
            getFunctionKey(e)
        End If
        ' Enter moves on like Tab, except in the multi-line query and format boxes.
        If e.KeyCode = Keys.Enter AndAlso Not (TypeOf ActiveControl Is TextBoxBase AndAlso CType(ActiveControl, TextBoxBase).Multiline) Then
            ' The Tab key press moves focus to the next control in tab order.
            SendKeys.Send(vbTab)
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape, after getFunctionKey, also runs the Close button's code, which restores the
            ' toolbar state before closing.
            btnClose_Click(0, System.EventArgs.Empty)
        End If
    End Sub

    Private Sub FrmSMS_Email_Setting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Set on load and cleared in FormClosing, so it is true only while this form is open.
            bln_Is_System_Setting_Open = True

            ' The default texts are taken from the background worker's shared values on each load.
            sSMS_Query_Default = clsSMS_Email_Background_Worker.Default_SMS_Query
            sSMS_Format_Default = clsSMS_Email_Background_Worker.Default_SMS_Format
            sSMS_Summary_Query_Default = clsSMS_Email_Background_Worker.Default_SMS_Summary_Query
            sSMS_Summary_Format_Default = clsSMS_Email_Background_Worker.Default_SMS_Summary_Format
            sEmail_Query_Default = clsSMS_Email_Background_Worker.Default_SMS_Query
            sEmail_Format_Default = clsSMS_Email_Background_Worker.Default_Email_Format

            ' Columns are cleared first so a second load does not double them; Save_Receiver_List
            ' reads sub-items by position (1 = address, 2 = type number), so this order must stay.
            Lv_Mail.Columns.Clear()
            Lv_Mail.Columns.Add("Sr No", 60)
            Lv_Mail.Columns.Add("Email ID", 330)
            Lv_Mail.Columns.Add("Type", 60)
            Lv_Mail.Columns.Add("Type Name", 120)
            Lv_SMS.Columns.Clear()
            Lv_SMS.Columns.Add("Sr No", 60)
            Lv_SMS.Columns.Add("Person Name", 300)
            Lv_SMS.Columns.Add("Mobile No", 200)

            ' Items are the enum names in declaration order, so SelectedIndex equals the enum
            ' value only while those values run 0, 1, 2 and so on; both the line below and
            ' btnAdd_Click rely on that.
            cmbEmail_ID_Type.Items.Clear()
            cmbEmail_ID_Type.Items.AddRange([Enum].GetNames(GetType(Email_ID_Type)))
            cmbEmail_ID_Type.SelectedIndex = Email_ID_Type.Both

            ' The tree is built before Visible_Filter, which then shows the general group by
            ' default.
            Create_TreeView()
            Setting_Refresh()
            Show_SMS_License_Status()
            Visible_Filter(Sett_General_Setting)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub Show_SMS_License_Status()
        ' Label15 and the activate button are shown only while the licence is not active.
        lblLicense_Status.Text = IIf(Is_SMS_License_Enable, "License Status : Active", "License Status : Not Active")
        Label15.Visible = Not Is_SMS_License_Enable
        btn_Active_SMS_License.Visible = Not Is_SMS_License_Enable
    End Sub

    Private Sub btn_Active_SMS_License_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Active_SMS_License.Click
        Try
            ' The key is asked for and checked by the licence module; with no valid key it stays off.
            ModLicense.SMS_License_Checking_5_12("Active")
            ' Read again after the licence call so the label follows whatever that call left in
            ' Is_SMS_License_Enable.
            Show_SMS_License_Status()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' DoEvents paints the progress bar before the save runs; the buttons stay disabled to
            ' block a second click, and Finally turns them on again even after an error.
            Pr.Visible = True : Application.DoEvents()
            btnSave.Enabled = False
            btnClose.Enabled = False
            ' Audit counters start fresh for each save.
            iAudit_Pk_Main = 0
            iAudit_Sr_No = 1
            iAudit_Old_Value = ""

            ' Setting_Save returns False only when its own Catch ran, and in that case the
            ' settings are not reloaded.
            If Setting_Save() Then
                ' The senders read the module settings, so they are loaded again at once.
                Get_SMS_Email_Setting()
                If blnActive_Event_Log_Facility_For_This_PC Then
                    Event_Log_Write("Changed SMS/Email Setting and Load Again.")
                End If
                MsgBox("Setting Saved Successfully.")
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        Finally
            Pr.Visible = False
            btnSave.Enabled = True
            btnClose.Enabled = True
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Undoes the Tool_True_False(False) call made in the Activated handler.
            clsMn.Tool_True_False(True)
            Me.Close()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Writes every setting whose control was changed (ToolTip2 "1"), or all of them when the table
    ''' holds none yet, then rewrites the receiver lists of tblMail_Scheduler.
    ''' </summary>
    Private Function Setting_Save() As Boolean
        Dim functionReturnValue As Boolean = False
        Try
            ' SettingName alone is the key of tblSMS_Setting, so the rows of every company are read.
            Ds_Setting_Data.Tables.Clear()
            Ds_Setting_Data = clsConnection.FillDataTable(" Select * From tblSMS_Setting ", "tbl", Ds_Setting_Data, 3, True)
            DW_Setting_Data = New DataView(Ds_Setting_Data.Tables("tbl"))
            ' An empty table turns on save-all, so every value is written whatever its change
            ' marker; it is turned off again only at the end of a successful pass.
            If DW_Setting_Data.Count = 0 Then blnSave_All_Setting = True

            ' Check boxes and combo indexes are stored as the general type and text boxes as the
            ' other type; the type is written only when a row is inserted.
            Dim iGen As Integer = SettingType.GeneralSettin
            Dim iOth As Integer = SettingType.OtherSetting
            ' CheckState reaches the String parameter as its number: Unchecked "0", Checked "1",
            ' Indeterminate "2".
            SaveSetting_Local("Enable_SMS_Email_On_Every_Weighment", chk_Enable_SMS_Email_On_Every_Weighment.CheckState, iGen, ToolTip2.GetToolTip(chk_Enable_SMS_Email_On_Every_Weighment))
            SaveSetting_Local("Send_SMS_EMail_Only_Finle_Weighment", chk_Send_SMS_EMail_Only_Finle_Weighment.CheckState, iGen, ToolTip2.GetToolTip(chk_Send_SMS_EMail_Only_Finle_Weighment))
            SaveSetting_Local("Active_Send_Email_Daily_Summary_Excel_Sheet", chkActive_Send_Email_Daily_Summary_Excel_Sheet.CheckState, iGen, ToolTip2.GetToolTip(chkActive_Send_Email_Daily_Summary_Excel_Sheet))
            SaveSetting_Local("Active_Check_Internet_Availability_Via_Ping", chkActive_Check_Internet_Availability_Via_Ping.CheckState, iGen, ToolTip2.GetToolTip(chkActive_Check_Internet_Availability_Via_Ping))

            'Email Setting
            SaveSetting_Local("Active_Email_Sending_Facility", chkActive_Email_Sending_Facility.CheckState, iGen, ToolTip2.GetToolTip(chkActive_Email_Sending_Facility))
            SaveSetting_Local("Active_Send_Email_On_Customer_EmailID", ChkActive_Send_Email_On_Customer_EmailID.CheckState, iGen, ToolTip2.GetToolTip(ChkActive_Send_Email_On_Customer_EmailID))
            SaveSetting_Local("Active_Send_Email_On_Supplier_EmailID", ChkActive_Send_Email_On_Supplier_EmailID.CheckState, iGen, ToolTip2.GetToolTip(ChkActive_Send_Email_On_Supplier_EmailID))
            SaveSetting_Local("From_Email_ID", txtFrom_Email_ID.Text, iOth, ToolTip2.GetToolTip(txtFrom_Email_ID))
            SaveSetting_Local("Email_SMTP", txtEmail_SMTP.Text, iOth, ToolTip2.GetToolTip(txtEmail_SMTP))
            SaveSetting_Local("Email_Port", txtEmail_Port.Text, iOth, ToolTip2.GetToolTip(txtEmail_Port))
            SaveSetting_Local("Email_User_Name", txtEmail_User_Name.Text, iOth, ToolTip2.GetToolTip(txtEmail_User_Name))
            SaveSetting_Local("Email_Password", txtEmail_Password.Text, iOth, ToolTip2.GetToolTip(txtEmail_Password))
            SaveSetting_Local("Email_EnableSsl", chkEmail_EnableSsl.CheckState, iGen, ToolTip2.GetToolTip(chkEmail_EnableSsl))

            'SMS Setting
            SaveSetting_Local("Active_SMS_Sending_Facility", chkActive_SMS_Sending_Facility.CheckState, iGen, ToolTip2.GetToolTip(chkActive_SMS_Sending_Facility))
            ' The combo's index is stored, which is "-1" when nothing is selected.
            SaveSetting_Local("Send_SMS_By_Dongle_Or_Web", cmbSend_SMS_By_Dongle_Or_Web.SelectedIndex, iGen, ToolTip2.GetToolTip(cmbSend_SMS_By_Dongle_Or_Web))
            SaveSetting_Local("Active_Send_SMS_On_Customer", chk_Active_Send_SMS_On_Customer.CheckState, iGen, ToolTip2.GetToolTip(chk_Active_Send_SMS_On_Customer))
            SaveSetting_Local("Active_Send_SMS_On_Supplier", chk_Active_Send_SMS_On_Supplier.CheckState, iGen, ToolTip2.GetToolTip(chk_Active_Send_SMS_On_Supplier))
            SaveSetting_Local("Active_Send_SMS_On_Other_Three_No", chkActive_Send_SMS_On_Other_Three_No.CheckState, iGen, ToolTip2.GetToolTip(chkActive_Send_SMS_On_Other_Three_No))
            SaveSetting_Local("Active_Use_Mobile_No_List_Only_For_Summary_SMS", ChkActive_Use_Mobile_No_List_Only_For_Summary_SMS.CheckState, iGen, ToolTip2.GetToolTip(ChkActive_Use_Mobile_No_List_Only_For_Summary_SMS))
            SaveSetting_Local("Active_Daily_Summary_SMS", chkActive_Daily_Summary_SMS.CheckState, iGen, ToolTip2.GetToolTip(chkActive_Daily_Summary_SMS))
            SaveSetting_Local("Active_Truncate_SMS_Text", ChkActive_Truncate_SMS_Text.CheckState, iGen, ToolTip2.GetToolTip(ChkActive_Truncate_SMS_Text))
            SaveSetting_Local("SMS_Buad_rate", cmbSMS_Buad_rate.Text, iOth, ToolTip2.GetToolTip(cmbSMS_Buad_rate))
            SaveSetting_Local("SMS_Comp_Port_No", txtSMS_Comp_Port_No.Text, iOth, ToolTip2.GetToolTip(txtSMS_Comp_Port_No))

            'WebSMS / WhatsApp Setting
            SaveSetting_Local("Web_SMS_Provider", cmbWeb_SMS_Provider.SelectedIndex, iGen, ToolTip2.GetToolTip(cmbWeb_SMS_Provider))
            SaveSetting_Local("API_URL_For_WEB_SMS", txtAPI_URL_For_WEB_SMS.Text, iOth, ToolTip2.GetToolTip(txtAPI_URL_For_WEB_SMS))
            SaveSetting_Local("SMS_Query", txtSMS_Query.Text, iOth, ToolTip2.GetToolTip(txtSMS_Query))
            SaveSetting_Local("SMS_Format", txtSMS_Format.Text, iOth, ToolTip2.GetToolTip(txtSMS_Format))
            SaveSetting_Local("SMS_Summary_Query", txtSMS_Summary_Query.Text, iOth, ToolTip2.GetToolTip(txtSMS_Summary_Query))
            SaveSetting_Local("SMS_Summary_Format", txtSMS_Summary_Format.Text, iOth, ToolTip2.GetToolTip(txtSMS_Summary_Format))

            'Email Query and Format
            SaveSetting_Local("Email_Query", txtEmail_Query.Text, iOth, ToolTip2.GetToolTip(txtEmail_Query))
            SaveSetting_Local("Email_Format", txtEmail_Format.Text, iOth, ToolTip2.GetToolTip(txtEmail_Format))
            SaveSetting_Local("Summary_Email_Query", txtSummary_Email_Query.Text, iOth, ToolTip2.GetToolTip(txtSummary_Email_Query))

            'Miscellaneous Setting
            SaveSetting_Local("Mobile_No_Seprator", txtMobile_No_Seprator.Text, iOth, ToolTip2.GetToolTip(txtMobile_No_Seprator))
            SaveSetting_Local("SMS_Sent_By_lbl", txt_SMS_Sent_By_lbl.Text, iOth, ToolTip2.GetToolTip(txt_SMS_Sent_By_lbl))
            SaveSetting_Local("SMS_Sent_By", chk_SMS_Sent_By.CheckState, iGen, ToolTip2.GetToolTip(chk_SMS_Sent_By))
            SaveSetting_Local("Field_Seprator_Require", chk_Field_Seprator_Require.CheckState, iGen, ToolTip2.GetToolTip(chk_Field_Seprator_Require))

            ' Kept in the local INI, so only the PC that sends has it set.
            If ToolTip2.GetToolTip(chkSend_Email_In_This_PC) = "1" Or blnSave_All_Setting = True Then
                clsApp.INIWrite("", sSection_Name, "Send_Email_In_This_PC", chkSend_Email_In_This_PC.CheckState)
            End If

            ' Receiver lists are rewritten on every save, whatever the markers; an error here
            ' sends control to the Catch and makes the function return False.
            Save_Receiver_List()
            blnSave_All_Setting = False
            functionReturnValue = True
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
        Return functionReturnValue
    End Function

    ''' <summary>
    ''' The ToolTip2 parameter hides the form's ToolTip2 control inside this method; it holds the
    ''' control's change marker, and the default "1" means write.
    ''' </summary>
    Private Sub SaveSetting_Local(ByVal SettingName As String, ByVal SettingValue As String, ByVal iSettingType As Integer, Optional ByVal ToolTip2 As String = "1")
        Try
            ' A marker of "0" or empty means the control was not changed, so nothing is written
            ' unless save-all is on.
            If (ToolTip2 = "0" Or ToolTip2 = "") And Not blnSave_All_Setting Then
                Exit Sub
            End If
            ' Quotes are stored as "~", which the readers turn back into quotes.
            SettingValue = SettingValue.Replace("'", "~")
            iAudit_Old_Value = ""

            Dim Cmd As New SqlCommand
            ' The filter runs over the rows of every company, as they were loaded in Setting_Save.
            DW_Setting_Data.RowFilter = " SettingName = '" & Trim(SettingName) & "' "
            ' With no row of this name a full row is inserted with type, company, user and date;
            ' otherwise only the value is updated, matching by name alone.
            If DW_Setting_Data.Count = 0 Then
                Cmd.CommandText = " Insert Into tblSMS_Setting ( SettingName, SettingValue, SettingType, CoCode, UserID, EntryDate) " &
                                  " Values (@SettingName, @SettingValue, @SettingType, @CoCode, @UserID, @EntryDate) "
                Cmd.Parameters.AddWithValue("@SettingType", iSettingType)
                Cmd.Parameters.AddWithValue("@CoCode", CoCode)
                Cmd.Parameters.AddWithValue("@UserID", UserID)
                Cmd.Parameters.AddWithValue("@EntryDate", Now.Date)
            Else
                ' The old value is taken for the audit before the filter is cleared, because the
                ' row can no longer be found once it is.
                iAudit_Old_Value = IIf(IsDBNull(DW_Setting_Data(0)("SettingValue")), "", DW_Setting_Data(0)("SettingValue"))
                Cmd.CommandText = " Update tblSMS_Setting Set SettingValue = @SettingValue Where SettingName = @SettingName "
            End If
            ' Clearing the filter leaves the view whole for the next setting.
            DW_Setting_Data.RowFilter = ""
            Cmd.Parameters.AddWithValue("@SettingName", SettingName)
            Cmd.Parameters.AddWithValue("@SettingValue", Trim(SettingValue))
            Cmd.CommandType = CommandType.Text
            clsConnection.Excute_SP(Cmd, 3, True)

            ' An error in the write skips the audit and is logged here, not passed back, so
            ' Setting_Save goes on with the next setting and can still return True.
            Audit_Trail_Save_Setting("SMS Email Setting", SettingName, iAudit_Old_Value, SettingValue)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Returns DefaultVal when DwTmp has no row of this name, and "" for a Null value.
    ''' </summary>
    Private Function GetSetting_Local(ByVal SettingName As String, Optional ByVal DefaultVal As String = "0") As String
        Dim GetSetting As String = ""
        Try
            ' With an empty DwTmp, or no row of the name, DefaultVal is returned; if DwTmp is
            ' Nothing, the error is logged and "" is returned instead.
            If DwTmp.Count > 0 Then
                DwTmp.RowFilter = " SettingName='" & SettingName & "' "
                If DwTmp.Count > 0 Then
                    GetSetting = IIf(IsDBNull(DwTmp(0)("SettingValue")), "", DwTmp(0)("SettingValue"))
                Else
                    GetSetting = DefaultVal
                End If
                ' The filter is reset so other readers of DwTmp see all rows.
                DwTmp.RowFilter = ""
            Else
                GetSetting = DefaultVal
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
        Return GetSetting
    End Function

    ''' <summary>
    ''' Rewrites tblMail_Scheduler from the two lists: e-mail IDs as Table_Type 0 (SrNo from 0, shown
    ''' plus one) and mobile numbers as Table_Type 1 (SrNo as shown).
    ''' </summary>
    Private Sub Save_Receiver_List()
        ' The whole table is emptied, so after this it holds just the two lists as shown on the
        ' form.
        clsConnection.ExicuteNoneQuery(" Delete From tblMail_Scheduler ", 3, True)
        ' iCode runs across both lists: two addresses and three numbers give codes 1 to 5, with
        ' address SrNo 0 and 1 and mobile SrNo 1, 2 and 3.
        Dim iCode As Integer = 0
        For i As Integer = 0 To Lv_Mail.Items.Count - 1
            iCode += 1
            ' Val turns the stored type index text back into a number, for example "2" gives 2.
            Insert_Receiver(iCode, i, Table_Type.Send_Mail, Lv_Mail.Items(i).SubItems(1).Text, Val(Lv_Mail.Items(i).SubItems(2).Text), "", "")
        Next
        For i As Integer = 0 To Lv_SMS.Items.Count - 1
            iCode += 1
            Insert_Receiver(iCode, i + 1, Table_Type.Send_SMS, "", 0, Lv_SMS.Items(i).SubItems(1).Text, Lv_SMS.Items(i).SubItems(2).Text)
        Next
    End Sub

    Private Sub Insert_Receiver(ByVal iCode As Integer, ByVal iSrNo As Integer, ByVal iTable_Type As Integer, ByVal sEmail_ID As String, ByVal iEmail_ID_Type As Integer, ByVal sPerson_Name As String, ByVal sMobile_No As String)
        ' Column names are the table's own, Persion_Name included; company, year and user come
        ' from the module values.
        Dim Cmd As New SqlCommand(" Insert Into tblMail_Scheduler (Mail_Scheduler_Code, SrNo, Email_Id, Table_Type, Persion_Name, Mobile_No, Email_ID_Type, CoCode, YearID, EntryDate, UserID) " &
                                  " Values (@Code, @SrNo, @Email_Id, @Table_Type, @Persion_Name, @Mobile_No, @Email_ID_Type, @CoCode, @YearID, @EntryDate, @UserID) ")
        Cmd.Parameters.AddWithValue("@Code", iCode)
        Cmd.Parameters.AddWithValue("@SrNo", iSrNo)
        Cmd.Parameters.AddWithValue("@Email_Id", sEmail_ID)
        Cmd.Parameters.AddWithValue("@Table_Type", iTable_Type)
        Cmd.Parameters.AddWithValue("@Persion_Name", sPerson_Name)
        Cmd.Parameters.AddWithValue("@Mobile_No", sMobile_No)
        Cmd.Parameters.AddWithValue("@Email_ID_Type", iEmail_ID_Type)
        Cmd.Parameters.AddWithValue("@CoCode", CoCode)
        Cmd.Parameters.AddWithValue("@YearID", YearID)
        Cmd.Parameters.AddWithValue("@EntryDate", Now.Date)
        Cmd.Parameters.AddWithValue("@UserID", UserID)
        clsConnection.Excute_SP(Cmd, 3, True)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If txtEmailAdd.Text.Trim = "" Then MsgBox("Enter Email ID.") : txtEmailAdd.Focus() : Exit Sub
        ' The new row's number is the count plus one; no check is made for a repeated address.
        Dim lv As ListViewItem = Lv_Mail.Items.Add((Lv_Mail.Items.Count + 1).ToString)
        lv.SubItems.Add(txtEmailAdd.Text.Trim)
        ' The type is stored as the combo index, which Save_Receiver_List reads back with Val.
        lv.SubItems.Add(cmbEmail_ID_Type.SelectedIndex.ToString)
        lv.SubItems.Add(cmbEmail_ID_Type.Text)
        txtEmailAdd.Clear() : txtEmailAdd.Focus()
    End Sub

    Private Sub btnMobile_No_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMobile_No.Click
        If txtMobile_No.Text.Trim = "" Then MsgBox("Enter Mobile No.") : txtMobile_No.Focus() : Exit Sub
        Dim lv As ListViewItem = Lv_SMS.Items.Add((Lv_SMS.Items.Count + 1).ToString)
        lv.SubItems.Add(txtPerson_Name.Text.Trim)
        lv.SubItems.Add(txtMobile_No.Text.Trim)
        txtPerson_Name.Clear() : txtMobile_No.Clear() : txtPerson_Name.Focus()
    End Sub

    ''' <summary>
    ''' Delete removes the selected rows; the rest are numbered again from 1.
    ''' </summary>
    Private Sub Lv_List_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Lv_Mail.KeyDown, Lv_SMS.KeyDown
        ' Used by both lists; any key other than Delete is ignored.
        If e.KeyCode <> Keys.Delete Then Exit Sub
        Dim oLv As ListView = sender
        For Each lv As ListViewItem In oLv.SelectedItems
            lv.Remove()
        Next
        ' Numbering again keeps the first column in step with the positions after rows are
        ' removed, for example 1, 3 becomes 1, 2.
        For i As Integer = 0 To oLv.Items.Count - 1
            oLv.Items(i).Text = (i + 1).ToString
        Next
    End Sub

    Private Sub btnEmail_Attachment_File_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail_Attachment_File.Click
        Using oDialog As New OpenFileDialog
            If oDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The chosen path is the attachment of the test mail sent below.
                txtEmail_Attachment_File.Text = oDialog.FileName
                Set_ToolTip2_Value(txtEmail_Attachment_File)
            End If
        End Using
    End Sub

    Private Sub btnSend_Test_Mail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend_Test_Mail.Click
        Try
            ' The form is saved first, whatever the result, so the field checks below run after
            ' even empty values have been written.
            Setting_Save()

            If txtFrom_Email_ID.Text = "" Then MsgBox("Enter From Email ID.") : Exit Sub
            If txtEmail_User_Name.Text = "" Then MsgBox("Enter User Name.") : Exit Sub
            If txtEmail_Password.Text = "" Then MsgBox("Enter Password.") : Exit Sub
            If txtEmail_SMTP.Text = "" Then MsgBox("Enter SMTP.") : Exit Sub
            If txtEmail_Port.Text = "" Then MsgBox("Enter Port No.") : Exit Sub
            ' The test takes the server typed on the form, as the test SMS takes its port.
            sFrom_Email = txtFrom_Email_ID.Text : sUser_Name = txtEmail_User_Name.Text : sPass = txtEmail_Password.Text
            sSMTP = txtEmail_SMTP.Text : sPort = txtEmail_Port.Text : sEnableSsl = chkEmail_EnableSsl.Checked

            ' Setting_Save above has just rewritten tblMail_Scheduler from the address list.
            Dim sTo As String = clsEmail_Sender.Get_EmailID(Email_ID_Type.Ticket)
            If sTo = "" Then MsgBox("Enter To Email ID.") : Exit Sub

            Dim sError As String = ""
            ' When Send_Email returns False, sError holds the text that is shown.
            If clsEmail_Sender.Send_Email(sTo, txtEmail_Subject.Text, "Test Mail From " & clsComp.pCompNm, txtEmail_Attachment_File.Text, sError) Then
                MsgBox("Test Mail Sent Successfully.")
            Else
                MsgBox(sError)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Node keys and texts are the Sett_ names, which Visible_Filter compares with; image 8 marks
    ''' the root, and 5 and 6 are the unselected and selected images.
    ''' </summary>
    Private Sub Create_TreeView()
        Try
            With TrvReports
                .Nodes.Clear()
                .ImageList = ImgList
                .Nodes.Add("Setting", "Setting", 8, 8)
                .Nodes(0).Nodes.Add(Sett_General_Setting, Sett_General_Setting, 5, 6)
                .Nodes(0).Nodes.Add(Sett_SMS_Setting, Sett_SMS_Setting, 5, 6)
                .Nodes(0).Nodes.Add(Sett_Email_Setting, Sett_Email_Setting, 5, 6)
                .ExpandAll()
            End With
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub TrvReports_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TrvReports.AfterSelect
        Try
            ' Selecting the root "Setting" matches no group name, so the general group is shown.
            Visible_Filter(TrvReports.SelectedNode.Text.ToString)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub Visible_Filter(ByVal sSelecetdSetting As String)
        ' Every group is hidden first, so exactly one is visible afterwards; any name that is not
        ' matched falls back to the general group.
        GrpGeneral_Setting.Visible = False
        GrpSMS_Setting.Visible = False
        GrpEmail_Setting.Visible = False

        Dim grpSelectedSetting As GroupBox = GrpGeneral_Setting
        If Sett_SMS_Setting = sSelecetdSetting Then
            grpSelectedSetting = GrpSMS_Setting
        ElseIf Sett_Email_Setting = sSelecetdSetting Then
            grpSelectedSetting = GrpEmail_Setting
        End If
        grpSelectedSetting.Visible = True
        grpSelectedSetting.BringToFront()
        ' The group caption is cleared and lblSetting shows the name instead.
        grpSelectedSetting.Text = ""

        lblSetting.Text = IIf(grpSelectedSetting Is GrpGeneral_Setting, Sett_General_Setting, sSelecetdSetting)
        lblSetting.BringToFront()
    End Sub

End Class
End Namespace
