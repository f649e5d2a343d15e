' Loads the SMS and email settings into the form and handles its test, reset and helper buttons.
' Setting_Refresh fills every control from an INI flag, the CoCode rows of tblSMS_Setting read
' through GetSetting_Local, and the tblMail_Scheduler rows that feed the Lv_Mail and Lv_SMS lists.
' The test buttons read the current control values, or save them first, and pass them to a
' clsSMS_Email_Background_Worker whose progress text comes back through UpdateList. Each edited
' checkbox, textbox, rich textbox and combo box gets ToolTip2 text "1" from the shared handlers.
' The form-level fields sQry, DsTmp and DwTmp are reused across these routines rather than kept
' local.
Imports System.Threading
Imports UsrRegister

Namespace ZenmeVo
Partial Public Class FrmSMS_Email_Setting
    Inherits Form

    ''' <summary>
    ''' Returns True only when every control has been filled; any exception along the way falls into
    ''' the empty Catch, so the function keeps its initial False and the form may be left partly
    ''' filled.
    ''' </summary>
    Private Function Setting_Refresh() As Boolean
        Setting_Refresh = False
        Try
            ' The INI value is compared numerically with 0, so a missing key, which takes the
            ' default "0", leaves the box unchecked, and any other number checks it.
            chkSend_Email_In_This_PC.Checked = IIf(clsApp.INIRead("", sSection_Name, "Send_Email_In_This_PC", "0") = 0, False, True)

            ' The previous tables are cleared before refilling, so that "tbl" holds only the rows
            ' for the current CoCode.
            DsTmp.Tables.Clear()
            sQry = " Select * From tblSMS_Setting Where CoCode = " & CoCode & ""
            DsTmp = clsConnection.FillDataTable(sQry, "tbl", DsTmp, 3, True)
            DwTmp = New DataView(DsTmp.Tables("tbl"))


            chk_Enable_SMS_Email_On_Every_Weighment.Checked = GetSetting_Local("Enable_SMS_Email_On_Every_Weighment", CB_0)
            chk_Send_SMS_EMail_Only_Finle_Weighment.Checked = GetSetting_Local("Send_SMS_EMail_Only_Finle_Weighment", CB_0)
            chkActive_Send_Email_Daily_Summary_Excel_Sheet.Checked = GetSetting_Local("Active_Send_Email_Daily_Summary_Excel_Sheet", CB_0)
            chkActive_Check_Internet_Availability_Via_Ping.Checked = GetSetting_Local("Active_Check_Internet_Availability_Via_Ping", CB_0)

            ' Sending only on the final weighment implies per-weighment sending, so the stored
            ' flags can never show the first box on and the second off.
            If chk_Send_SMS_EMail_Only_Finle_Weighment.Checked = True Then chk_Enable_SMS_Email_On_Every_Weighment.Checked = True

            'Email Setting
            chkActive_Email_Sending_Facility.Checked = GetSetting_Local("Active_Email_Sending_Facility", CB_0)
            ChkActive_Send_Email_On_Customer_EmailID.Checked = GetSetting_Local("Active_Send_Email_On_Customer_EmailID", CB_0)
            ChkActive_Send_Email_On_Supplier_EmailID.Checked = GetSetting_Local("Active_Send_Email_On_Supplier_EmailID", CB_0)

            txtFrom_Email_ID.Text = GetSetting_Local("From_Email_ID", "")
            txtEmail_SMTP.Text = GetSetting_Local("Email_SMTP", "smtp.gmail.com")
            txtEmail_Port.Text = GetSetting_Local("Email_Port", "587")

            txtEmail_User_Name.Text = GetSetting_Local("Email_User_Name", "")
            txtEmail_Password.Text = GetSetting_Local("Email_Password", "")

            ' CheckState is set here, not Checked, so the stored value is used as a CheckState
            ' value rather than as a Boolean.
            chkEmail_EnableSsl.CheckState = GetSetting_Local("Email_EnableSsl", CB_0)


            'SMS Setting
            chkActive_SMS_Sending_Facility.Checked = GetSetting_Local("Active_SMS_Sending_Facility", CB_0)
            ' The stored value becomes a combo index; index 0 is the dongle (COM port) path and
            ' any other index is the web path, as the SelectedIndexChanged handler below shows.
            cmbSend_SMS_By_Dongle_Or_Web.SelectedIndex = GetSetting_Local("Send_SMS_By_Dongle_Or_Web", CB_0)
            chk_Active_Send_SMS_On_Customer.Checked = GetSetting_Local("Active_Send_SMS_On_Customer", CB_0)
            chk_Active_Send_SMS_On_Supplier.Checked = GetSetting_Local("Active_Send_SMS_On_Supplier", CB_0)
            chkActive_Send_SMS_On_Other_Three_No.Checked = GetSetting_Local("Active_Send_SMS_On_Other_Three_No", CB_0)
            ChkActive_Use_Mobile_No_List_Only_For_Summary_SMS.Checked = GetSetting_Local("Active_Use_Mobile_No_List_Only_For_Summary_SMS", CB_0)
            chkActive_Daily_Summary_SMS.Checked = GetSetting_Local("Active_Daily_Summary_SMS", CB_0)
            ChkActive_Truncate_SMS_Text.Checked = GetSetting_Local("Active_Truncate_SMS_Text", CB_0)

            ' The defaults 9600 baud and port "1" are shown when no row exists for these keys.
            cmbSMS_Buad_rate.Text = GetSetting_Local("SMS_Buad_rate", "9600")
            txtSMS_Comp_Port_No.Text = GetSetting_Local("SMS_Comp_Port_No", "1")

            'WebSMS Setting 
            cmbWeb_SMS_Provider.SelectedIndex = GetSetting_Local("Web_SMS_Provider", CB_0)

            txtAPI_URL_For_WEB_SMS.Text = GetSetting_Local("API_URL_For_WEB_SMS", "")
            txtSMS_Query.Text = GetSetting_Local("SMS_Query", "")

            txtSMS_Format.Text = GetSetting_Local("SMS_Format", "")

            txtSMS_Summary_Query.Text = GetSetting_Local("SMS_Summary_Query", "")
            txtSMS_Summary_Format.Text = GetSetting_Local("SMS_Summary_Format", "")


            'Email Setting 
            txtEmail_Query.Text = GetSetting_Local("Email_Query", "")
            txtEmail_Format.Text = GetSetting_Local("Email_Format", "")
            txtSummary_Email_Query.Text = GetSetting_Local("Summary_Email_Query", "")

            'Miscellaneous Setting 
            txtMobile_No_Seprator.Text = GetSetting_Local("Mobile_No_Seprator", ";")
            txt_SMS_Sent_By_lbl.Text = GetSetting_Local("SMS_Sent_By_lbl", "Demo Company")
            ' Unlike the checkboxes above, these two are checked only when the stored value equals
            ' CB_1; any other value, the default included, leaves them unchecked.
            chk_SMS_Sent_By.Checked = IIf(GetSetting_Local("SMS_Sent_By", CB_0) = CB_1, True, False)
            chk_Field_Seprator_Require.Checked = IIf(GetSetting_Local("Field_Seprator_Require", CB_0) = CB_1, True, False)

            ' One query on tblMail_Scheduler feeds both lists; Table_Type 0 rows go to the email
            ' list and Table_Type 1 rows go to the SMS list.
            Dim DsList As New DataSet : Dim lv As New ListViewItem : Dim ict As Integer = CC_0

            DsList.Tables.Clear()
            sQry = " Select * From tblMail_Scheduler  "
            DsList = clsConnection.FillDataTable(sQry, "tbl", DsList, 3, True)
            ' ict counts only the rows added to this list, so the item index stays packed even
            ' when rows of the other Table_Type come between them.
            ict = CC_0
            With Lv_Mail
                .Items.Clear()
                For ir = 0 To DsList.Tables(0).Rows.Count - 1
                    If Val(DsList.Tables(0).Rows(ir)("Table_Type").ToString) = 0 Then
                        ' The item is added with ict as placeholder text, which the next line
                        ' replaces.
                        .Items.Add(ict)
                        ' The email list shows SrNo plus one, so a stored SrNo of 0 is shown as 1,
                        ' while the SMS list below shows SrNo unchanged.
                        .Items(ict).Text = Val(DsList.Tables(0).Rows(ir)("SrNo").ToString) + 1
                        .Items(ict).SubItems.Add(DsList.Tables(0).Rows(ir)("Email_ID").ToString)
                        .Items(ict).SubItems.Add(DsList.Tables(0).Rows(ir)("Email_ID_Type").ToString)
                        ' The fourth column turns the numeric Email_ID_Type into its Email_ID_Type
                        ' enum name; a non-numeric value makes Convert.ToInt32 throw, which ends
                        ' the refresh with False.
                        .Items(ict).SubItems.Add([Enum].GetName(GetType(Email_ID_Type), Convert.ToInt32(DsList.Tables(0).Rows(ir)("Email_ID_Type").ToString)))
                        ict = ict + 1
                    End If
                Next
            End With

            ict = CC_0
            With Lv_SMS
                .Items.Clear()
                For ir = 0 To DsList.Tables(0).Rows.Count - 1
                    If Val(DsList.Tables(0).Rows(ir)("Table_Type").ToString) = 1 Then
                        .Items.Add(ict)
                        .Items(ict).Text = DsList.Tables(0).Rows(ir)("SrNo").ToString
                        .Items(ict).SubItems.Add(DsList.Tables(0).Rows(ir)("Persion_Name"))
                        .Items(ict).SubItems.Add(DsList.Tables(0).Rows(ir)("Mobile_No").ToString)
                        ict = ict + 1
                    End If
                Next
            End With
            DsList = Nothing

            Return CB_True
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Asks for the password from Today_Pass, then, after a Yes, deletes every row of
    ''' tblSMS_Setting, not only those of the current CoCode, and shuts down and restarts so that
    ''' the settings are entered again.
    ''' </summary>
    Private Sub btnClear_All_OLD_Setting_Click(sender As Object, e As EventArgs) Handles btnDelete_All_OLD_Setting.Click
        Dim ofrm As New FrmAskPassword_Only
        ofrm.sPassword = Today_Pass()
        ofrm.ShowDialog()
        If ofrm.blPassAuthorise = True Then
            If MsgBox("Are You Sure To Delete All OLD Setting ...", MsgBoxStyle.YesNo) = vbYes Then
                sQry = " Delete  From tblSMS_Setting "

                ' Database types 0 and 2 use the general execute call and type 1 uses the Access
                ' one; a failed delete leaves the sub before the restart.
                If clsComp.pDataBase_Type = 0 Or clsComp.pDataBase_Type = 2 Then
                    If clsConnection.ExicuteNoneQuery(sQry, 3, True) = False Then Exit Sub
                ElseIf clsComp.pDataBase_Type = 1 Then
                    If clsConnection.ExicuteNoneQuery_Access(sQry, 3, True) = False Then Exit Sub
                End If

                MsgBox(" Your All Setting Is Deleted. Restart Software and Set Again All Setting.")
                ' ServerStatus is cleared and RunApplicationEnd is called before the restart.
                ServerStatus = False
                RunApplicationEnd()

                ' Under a debugger the application only exits, since a restart would start a
                ' process outside the debugging session.
                If System.Diagnostics.Debugger.IsAttached Then
                    Application.Exit()
                Else
                    Application.Restart()
                End If
            End If
        End If
L1:
        ofrm.Dispose()
    End Sub

    ''' <summary>
    ''' Joins the mobile numbers of the SMS list with ";" and skips rows whose name column is blank;
    ''' for example, rows (A, 111), ("", 222) and (B, 333) give "111;333", and an empty list gives
    ''' "".
    ''' </summary>
    Private Function Get_SMS_Mobile_No_For_Testing() As String
        Get_SMS_Mobile_No_For_Testing = ""
        For i = 0 To Lv_SMS.Items.Count - 1
            If Lv_SMS.Items(i).SubItems(1).Text <> "" Then
                Get_SMS_Mobile_No_For_Testing = IIf(Get_SMS_Mobile_No_For_Testing = "", "", Get_SMS_Mobile_No_For_Testing & ";") & Lv_SMS.Items(i).SubItems(2).Text
            End If
        Next
    End Function

#Region "btnTestSMS"

    ''' <summary>
    ''' Hides every SMS-path panel first, then shows only the ones for the chosen path, so no panel
    ''' from the other path stays visible.
    ''' </summary>
    Private Sub cmbSend_SMS_By_Dongle_Or_Web_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbSend_SMS_By_Dongle_Or_Web.SelectedIndexChanged
        grp_sub_Comport_setup.Visible = False
        lblWeb_SMS_Provider.Visible = False
        cmbWeb_SMS_Provider.Visible = False
        btnTest_GSM_Modem.Visible = False
        grp_sub_Web_SMS_General.Visible = False
        If cmbSend_SMS_By_Dongle_Or_Web.SelectedIndex = 0 Then
            grp_sub_Comport_setup.Visible = True
            btnTest_GSM_Modem.Visible = True
        Else
            cmbWeb_SMS_Provider.Visible = True
            lblWeb_SMS_Provider.Visible = True
            grp_sub_Web_SMS_General.Visible = True
        End If
    End Sub
    Private Sub cmbWeb_SMS_Provider_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbWeb_SMS_Provider.SelectedIndexChanged
        grp_sub_Web_SMS_General.Visible = False
        ' The general web SMS panel applies only to provider 0 of the web path.
        If cmbWeb_SMS_Provider.SelectedIndex = 0 And cmbSend_SMS_By_Dongle_Or_Web.SelectedIndex <> 0 Then
            grp_sub_Web_SMS_General.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' The test message goes to a number typed at the prompt, not to the list; cancelling or
    ''' entering nothing stops here.
    ''' </summary>
    Private Sub btnTest_SMS_Click(sender As System.Object, e As System.EventArgs) Handles btnTest_SMS.Click

        sTest_Mob = InputBox("Enter Valid Mobile Number For Receive Test SMS")
        If sTest_Mob = "" Then
            MsgBox(" Try Again, Receiver SMS Mobile Not Found")
            Exit Sub
        End If

        Dim sMsgSend_Error As String = ""
        If cmbSend_SMS_By_Dongle_Or_Web.SelectedIndex = 0 Then

            ' Val reads the leading digits of the text, so "3" gives 3, and text with no leading
            ' digits gives 0.
            iComp = Val(txtSMS_Comp_Port_No.Text)
            iBuadRate = Val(cmbSMS_Buad_rate.Text)
            ' The worker gets UpdateList as its status callback, so its progress text ends up in
            ' lblInstruction.
            Dim oWorker As New clsSMS_Email_Background_Worker(AddressOf UpdateList, 9000000UI, True)
            oWorker.SMS_Sending_By_Dongle(sTest_Mob, "Test SMS From Gemeral SMS API. Soldetro Software", sMsgSend_Error)
            oWorker = Nothing

        ElseIf cmbSend_SMS_By_Dongle_Or_Web.SelectedIndex = 1 Or cmbSend_SMS_By_Dongle_Or_Web.SelectedIndex = 2 Then
            If cmbWeb_SMS_Provider.SelectedIndex = 0 Then
                Dim oWorker As New clsSMS_Email_Background_Worker(AddressOf UpdateList, 9000000UI, True)
                oWorker.SMS_Sending_By_Web_General(sTest_Mob, "Test SMS From Gemeral SMS API. Soldetro Software", txtAPI_URL_For_WEB_SMS.Text, sMsgSend_Error)
                ' Only the web path shows the returned error text in a box; on the dongle path the
                ' error text is left unshown.
                MsgBox(sMsgSend_Error)
                oWorker = Nothing
            End If
        End If

    End Sub
    ''' <summary>
    ''' Can be called from a worker thread; it calls itself again on the UI thread through Invoke
    ''' and returns, so lblInstruction is only ever written on the UI thread.
    ''' </summary>
    Private Sub UpdateList(ByVal sRec_Msg As String, ByVal pIP As String)
        Try
            If InvokeRequired Then
                Invoke(New _cUpdate(AddressOf UpdateList), sRec_Msg, pIP)
                Return
            End If
            ' The 10 ms pause runs on the UI thread before each label update; any exception is
            ' discarded.
            Threading.Thread.Sleep(10)
            lblInstruction.Text = sRec_Msg
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnTest_GSM_Modem_Click(sender As System.Object, e As System.EventArgs) Handles btnTest_GSM_Modem.Click
        FrmTest_GSM_Modem.Show()
    End Sub


#End Region

#Region "Miscellaneous"

    ''' <summary>
    ''' After a Yes, deletes all rows of tblSlip_SMS; on success the End statement ends the whole
    ''' application at once, with no further shutdown code.
    ''' </summary>
    Private Sub btnDelete_SMS_Email_Entry_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete_SMS_Email_Entry.Click
        If MsgBox("Are You Sure To Delete All SMS/Email Entry...", MsgBoxStyle.YesNo) = vbYes Then
            sQry = " Delete  From tblSlip_SMS "
            If clsComp.pDataBase_Type = 0 Or clsComp.pDataBase_Type = 2 Then
                If clsConnection.ExicuteNoneQuery(sQry, 3, True) = True Then
                    MsgBox(" Your All SMS/Email Entry Is Deleted.")
                    End
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If clsConnection.ExicuteNoneQuery_Access(sQry, 3, True) = True Then
                    MsgBox(" Your All SMS/Email Entry Is Deleted.")
                    End
                End If
            End If
        End If
    End Sub

    Private Sub All_CheckBox_Click(sender As System.Object, e As System.EventArgs) Handles chkActive_SMS_Sending_Facility.Click, chk_Field_Seprator_Require.Click,
                                                                chk_SMS_Sent_By.Click, chk_Enable_SMS_Email_On_Every_Weighment.Click, chk_Send_SMS_EMail_Only_Finle_Weighment.Click,
                                                                chkActive_Email_Sending_Facility.Click, ChkActive_Send_Email_On_Supplier_EmailID.Click,
                                                                ChkActive_Send_Email_On_Customer_EmailID.Click, chkActive_Daily_Summary_SMS.Click,
                                                                ChkActive_Truncate_SMS_Text.Click,
                                                                chk_Active_Send_SMS_On_Customer.Click, chk_Active_Send_SMS_On_Supplier.Click,
                                                                chkSend_Email_In_This_PC.Click, chkActive_Send_Email_Daily_Summary_Excel_Sheet.Click,
                                                                chkEmail_EnableSsl.Click, chkActive_Send_SMS_On_Other_Three_No.Click,
                                                                chkActive_Check_Internet_Availability_Via_Ping.Click, ChkActive_Use_Mobile_No_List_Only_For_Summary_SMS.Click


        ' Every checkbox named in the Handles list gets ToolTip2 text "1" when clicked.
        Dim ochk As CheckBox = sender : ToolTip2.SetToolTip(ochk, "1") : ochk = Nothing
    End Sub

    Private Sub AllTextbox_Validated(sender As System.Object, e As System.EventArgs) Handles txtPerson_Name.Validated, txtMobile_No.Validated, txtSMS_Comp_Port_No.Validated,
                                                  txt_SMS_Sent_By_lbl.Validated,
                                                  txtEmail_SMTP.Validated, txtEmail_Port.Validated, txtFrom_Email_ID.Validated,
                                                  txtEmail_User_Name.Validated, txtEmail_Password.Validated, txtEmailAdd.Validated,
                                                  txtEmail_Subject.Validated, txtEmail_Attachment_File.Validated,
                                                  txtAPI_URL_For_WEB_SMS.Validated, txtSMS_Query.Validated, txtSMS_Format.Validated,
                                                  txtMobile_No_Seprator.Validated, txtSMS_Summary_Query.Validated, txtSMS_Summary_Format.Validated


        ' TextBoxes get the same "1" mark after validation; the rich text boxes and combo boxes
        ' have their own handlers because of their different control types.
        Dim otxt As TextBox = sender : ToolTip2.SetToolTip(otxt, "1") : otxt = Nothing
    End Sub
    Private Sub AllRichTextbox_Validated(sender As System.Object, e As System.EventArgs) Handles txtEmail_Query.Validated, txtEmail_Format.Validated, txtSummary_Email_Query.Validated
        Dim otxt As RichTextBox = sender : ToolTip2.SetToolTip(otxt, "1") : otxt = Nothing
    End Sub
    Private Sub AllComboBox_SelectionChangeCommitted(sender As System.Object, e As System.EventArgs) Handles cmbWeb_SMS_Provider.SelectionChangeCommitted, cmbSMS_Buad_rate.SelectionChangeCommitted,
                                                                                        cmbSend_SMS_By_Dongle_Or_Web.SelectionChangeCommitted
        Dim ocmb As ComboBox = sender : ToolTip2.SetToolTip(ocmb, "1") : ocmb = Nothing
    End Sub

    ''' <summary>
    ''' Sets any control's ToolTip2 text, with "1" as the default value.
    ''' </summary>
    Private Sub Set_ToolTip2_Value(obj As Control, Optional iValue As String = "1")
        ToolTip2.SetToolTip(obj, iValue)
    End Sub

    Private Sub btnDisplayPendingEntryList_Click(sender As System.Object, e As System.EventArgs) Handles btnDisplayPendingEntryList.Click
        Try
            Dim ofrmDisplayPendingSmsEmailEntry As New FrmDisplayPendingSmsEmailEntry
            ' The dialog is disposed right after it closes; any error opening it is shown in a
            ' box.
            ofrmDisplayPendingSmsEmailEntry.ShowDialog() : ofrmDisplayPendingSmsEmailEntry.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Setting_Save runs before the checks, so the current values are saved even when a later check
    ''' stops the test.
    ''' </summary>
    Private Sub btnSend_Summary_Test_Mail_Click(sender As System.Object, e As System.EventArgs) Handles btnSend_Summary_Test_Mail.Click
        Try
            Setting_Save()

            If txtFrom_Email_ID.Text = "" Then MsgBox("Enter From Email ID.") : Exit Sub
            If txtEmail_User_Name.Text = "" Then MsgBox("Enter User Name.") : Exit Sub
            If txtEmail_Password.Text = "" Then MsgBox("Enter Password.") : Exit Sub
            If txtEmail_SMTP.Text = "" Then MsgBox("Enter SMTP.") : Exit Sub
            If txtEmail_Port.Text = "" Then MsgBox("Enter Port No.") : Exit Sub

            ' The recipients come from the stored Summary-type email IDs; with none, the test
            ' stops.
            sTo_Email_ID_List_Daily = clsEmail_Sender.Get_EmailID(Val(Email_ID_Type.Summary))
            If sTo_Email_ID_List_Daily = "" Then MsgBox("Enter To Email ID.") : Exit Sub
            Dim oWorker As New clsSMS_Email_Background_Worker(AddressOf UpdateList, 9000000UI, True)
            ' Sends the daily summary for the date picked in DtpSummary_Test_Mail_Date through the
            ' worker, with True as the second argument.
            oWorker.Send_Email_Daily_Summary(DtpSummary_Test_Mail_Date.Value, True) : oWorker = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub lblSMS_Query_Click(sender As System.Object, e As System.EventArgs) Handles lblSMS_Query.Click
        ' In a one-line If, both statements after Then run only when the box is empty, so clicking
        ' the label never overwrites a query that has already been typed.
        If txtSMS_Query.Text = "" Then txtSMS_Query.Text = sSMS_Query_Default : ToolTip2.SetToolTip(txtSMS_Query, "1")
    End Sub

    Private Sub lblSMS_Format_Click(sender As System.Object, e As System.EventArgs) Handles lblSMS_Format.Click
        If txtSMS_Format.Text = "" Then txtSMS_Format.Text = sSMS_Format_Default : ToolTip2.SetToolTip(txtSMS_Format, "1")
    End Sub

    ''' <summary>
    ''' Runs the SMS query and fills the format from the first result row, to show the message that
    ''' would be built and its length.
    ''' </summary>
    Private Sub btnGenerate_SMS_Sample_Click(sender As System.Object, e As System.EventArgs) Handles btnGenerate_SMS_Sample.Click
        Try
            If txtSMS_Query.Text = "" Then lblInstruction.Text = "SMS Query Blank Not Allow. Please Set SMS Query" : Exit Sub
            If txtSMS_Format.Text = "" Then lblInstruction.Text = "SMS Format Blank Not Allow." : Exit Sub


            grdSMS.DataSource = Nothing : grdSMS.Columns.Clear()
            ' Every "~" becomes an apostrophe, and the changed text is written back into both
            ' boxes before the query runs.
            txtSMS_Query.Text = txtSMS_Query.Text.Replace("~", "'"c)
            txtSMS_Format.Text = txtSMS_Format.Text.Replace("~", "'"c)

            Dim sMainDs As New DataSet
            sMainDs = clsConnection.FillDataTable_SMS(txtSMS_Query.Text, "tbl", sMainDs, 3, False)

            ' An empty result stops the preview, leaving the grid empty.
            If sMainDs.Tables(0).Rows.Count <= CC_0 Then
                lblInstruction.Text = "Ticket Not Found DataBase" : Exit Sub
            End If

            grdSMS.DataSource = sMainDs.Tables(0)
            txtSMS_Format_Result.Clear() : Dim sRep As String = txtSMS_Format.Text
            ' Each "{#Column#}" token is replaced by that column's value from row 0; for example,
            ' format "Net {#Net_Wt#} Kg" with Net_Wt 1250 gives "Net 1250 Kg" and a count of 11.
            ' Tokens that match no column stay as they are.
            For i As Short = 0 To sMainDs.Tables(0).Columns.Count - 1
                If sRep.ToString.IndexOf("{#" & sMainDs.Tables(0).Columns(i).ToString & "#}") >= CC_0 Then
                    sRep = sRep.Replace("{#" & sMainDs.Tables(0).Columns(i).ToString & "#}", sMainDs.Tables(0).Rows(0)(i).ToString)
                End If
            Next
            txtSMS_Format_Result.Text = sRep

            lblSMS_Formt_Result.Text = "SMS Formt Result : Char Count (" & sRep.Length & ")"

            sRep = ""

            sMainDs = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same one-line If as the SMS query label: the stored default summary query is filled in only
    ''' when the box is empty.
    ''' </summary>
    Private Sub lblSMS_Summary_Query_Click(sender As System.Object, e As System.EventArgs) Handles lblSMS_Summary_Query.Click
        If txtSMS_Summary_Query.Text = "" Then txtSMS_Summary_Query.Text = sSMS_Summary_Query_Default : ToolTip2.SetToolTip(txtSMS_Summary_Query, "1")
    End Sub

    Private Sub lblSMS_Summary_Format_Click(sender As System.Object, e As System.EventArgs) Handles lblSMS_Summary_Format.Click
        ' The default summary format is filled in only when the box is empty, and the box is
        ' marked with ToolTip2 text "1".
        If txtSMS_Summary_Format.Text = "" Then txtSMS_Summary_Format.Text = sSMS_Summary_Format_Default : ToolTip2.SetToolTip(txtSMS_Summary_Format, "1")
    End Sub

End Class
End Namespace
