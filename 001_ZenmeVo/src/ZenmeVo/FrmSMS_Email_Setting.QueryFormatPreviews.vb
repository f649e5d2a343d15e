' Event handlers on this form let the user load, edit and preview the SQL queries and message
' templates used for SMS and email. Check boxes switch the query and format text boxes between
' editable and read-only. Clicking a label fills an empty box with default text. The generate and
' preview buttons all follow the same path: check the boxes, turn every "~" into a single quote,
' run the query through clsConnection.FillDataTable_SMS, and bind the first result table to a
' grid. The summary SMS path then fills "{#column#}" placeholders from the first row. The email
' path builds HTML with clsSMS_Email_Background_Worker and copies the edited text into the
' form-level sEmail_Query, sEmail_Format and sSummary_Email_Query values.
Imports System.Windows.Forms
Imports System.Data
Imports UsrRegister
Namespace ZenmeVo
Partial Public Class FrmSMS_Email_Setting
    Inherits System.Windows.Forms.Form

    Private Enum SettingType
        GeneralSettin = 1
        OtherSetting = 2
    End Enum
    Public Delegate Sub _cUpdate(sRec_Msg As String, pIP As String)

    Private Sub btnGenerate_SMS_Summary_Sample_Click(sender As System.Object, e As System.EventArgs) Handles btnGenerate_SMS_Summary_Sample.Click
        Try
            ' Both blank checks exit before the grid is cleared, so the previous preview stays
            ' visible and only the instruction label changes.
            If txtSMS_Summary_Query.Text = "" Then
                lblInstruction.Text = "Summary SMS Query Blank Not Allow. Please Set Summary SMS Query"
                Exit Sub
            End If
            If txtSMS_Summary_Format.Text = "" Then
                lblInstruction.Text = "Summary SMS Format Blank Not Allow."
                Exit Sub
            End If
            grd_SMS_Summary.DataSource = Nothing
            grd_SMS_Summary.Columns.Clear()
            ' The quote conversion is written back into the text boxes, so the user sees the real
            ' SQL. A second click finds no "~" left to change.
            txtSMS_Summary_Query.Text = txtSMS_Summary_Query.Text.Replace("~", "'")
            txtSMS_Summary_Format.Text = txtSMS_Summary_Format.Text.Replace("~", "'")
            ' The stored query must stop before any WHERE or GROUP BY, because this line appends
            ' both. For example, "SELECT Net_Date, SUM(Amt) AS Total FROM t" becomes "... WHERE
            ' Net_Date= <today> Group By Net_Date". Today's date is wrapped in DFStart/DFEnd and
            ' formatted with DateFormatStore.
            Dim cmdtext1 As String = txtSMS_Summary_Query.Text & " WHERE Net_Date= " + DFStart + Format(System.DateTime.Now.Date, DateFormatStore) + DFEnd + " Group By Net_Date "

            Dim dst1 As New DataSet : dst1 = clsConnection.FillDataTable_SMS(cmdtext1, "tbl", dst1, 3, False)
            ' Only Tables(0) is read. Since the filter is one date grouped by that date, the
            ' result has at most one row.
            If dst1.Tables(0).Rows.Count > 0 Then
                grd_SMS_Summary.DataSource = dst1.Tables(0)

                txtSMS_Summary_Format_Result.Clear()
                Dim _Query_Rep As String = txtSMS_Summary_Format.Text
                ' Each result column replaces every "{#ColumnName#}" in the format with that
                ' column's value from row 0. For example, "Sales {#Total#}" with Total = 150 gives
                ' "Sales 150". Placeholders with no matching column stay in the text unchanged.
                For cnt As Int16 = 0 To dst1.Tables(0).Columns.Count - 1
                    If _Query_Rep.ToString.IndexOf("{#" & dst1.Tables(0).Columns(cnt).ToString & "#}") >= 0 Then
                        _Query_Rep = _Query_Rep.Replace("{#" & dst1.Tables(0).Columns(cnt).ToString & "#}", dst1.Tables(0).Rows(0)(cnt).ToString)
                    End If
                Next
                txtSMS_Summary_Format_Result.Text = _Query_Rep
                ' The count is the length of the filled-in message, not of the template.
                lblSMS_Summary_Formt_Result.Text = "Summary SMS Formt Result : Char Count (" & _Query_Rep.Length & ")"
                _Query_Rep = ""
            Else
                lblInstruction.Text = "Data Not Found For Summary For Today"
            End If
            dst1 = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only the check box decides whether the SMS query and format boxes can be edited.
    ''' </summary>
    Private Sub chkSMS_Textbox_Edit_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSMS_Textbox_Edit.CheckedChanged
        If chkSMS_Textbox_Edit.Checked = True Then
            txtSMS_Query.Enabled = True
            txtSMS_Format.Enabled = True
        Else
            txtSMS_Query.Enabled = False
            txtSMS_Format.Enabled = False
        End If
    End Sub

    Private Sub chkModify_Summary_SMS_Query_Format_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkModify_Summary_SMS_Query_Format.CheckedChanged
        If chkModify_Summary_SMS_Query_Format.Checked = True Then
            txtSMS_Summary_Query.Enabled = True
            txtSMS_Summary_Format.Enabled = True
        Else
            txtSMS_Summary_Query.Enabled = False
            txtSMS_Summary_Format.Enabled = False
        End If
    End Sub

    Private Sub lblEmail_Query_Click(sender As System.Object, e As System.EventArgs) Handles lblEmail_Query.Click
        ' The default is loaded only into an empty box, so text the user has already edited is
        ' never overwritten.
        If txtEmail_Query.Text = "" Then
            txtEmail_Query.Text = sEmail_Query_Default
            ToolTip2.SetToolTip(txtEmail_Query, "1")
        End If
    End Sub

    Private Sub lblEmail_Format_Click(sender As System.Object, e As System.EventArgs) Handles lblEmail_Format.Click
        If txtEmail_Format.Text = "" Then
            txtEmail_Format.Text = sEmail_Format_Default
            ToolTip2.SetToolTip(txtEmail_Format, "1")

        End If
    End Sub
    ''' <summary>
    ''' One handler serves two buttons. Both build the grid and the HTML, but only the preview
    ''' button opens the dialog.
    ''' </summary>
    Private Sub btnPreView_Email_Click(sender As System.Object, e As System.EventArgs) Handles btnPreView_Email.Click, btnGenerate_Email_Grid.Click
        Try
            If txtEmail_Query.Text = "" Then
                lblInstruction.Text = "Email Query Blank Not Allow. Please Set Email Query"
                Exit Sub
            End If
            If txtEmail_Format.Text = "" Then
                lblInstruction.Text = "Email Format Blank Not Allow."
                Exit Sub
            End If
            grdEmail.DataSource = Nothing
            grdEmail.Columns.Clear()
            txtEmail_Query.Text = txtEmail_Query.Text.Replace("~", "'")
            txtEmail_Format.Text = txtEmail_Format.Text.Replace("~", "'")
            ' The converted text is saved to the form-level fields before the query runs, so they
            ' hold the new text even if the query then fails.
            sEmail_Query = txtEmail_Query.Text
            sEmail_Format = txtEmail_Format.Text

            ' Unlike the summary paths, the email query runs exactly as typed, with no date filter
            ' appended.
            Dim dst1 As New DataSet : dst1 = clsConnection.FillDataTable_SMS(txtEmail_Query.Text, "tbl", dst1, 3, False)
            If dst1.Tables(0).Rows.Count > 0 Then
                grdEmail.DataSource = dst1.Tables(0)
                ' The worker is created only to turn the whole DataSet into HTML and is released
                ' straight after.
                Dim clsEmail_HTML_Data_Processing As New clsSMS_Email_Background_Worker(AddressOf UpdateList, 9000000, True)
                Dim sHtml_EMail As String = clsEmail_HTML_Data_Processing.GetEmail_HtmlData2(dst1)
                clsEmail_HTML_Data_Processing = Nothing
                ' An empty HTML string only sets the message; the preview dialog still opens with
                ' it.
                If sHtml_EMail = "" Then lblInstruction.Text = "Mail Html String Blank."
                Dim Send_Button As Button = CType(sender, Button)
                ' The button is identified by comparing its Name, not by reference.
                If Send_Button.Name = btnPreView_Email.Name Then
                    Dim Obj As New FrmEmail_Format_Setup
                    Obj.HtmlData = sHtml_EMail
                    Obj.ShowDialog()
                    ' ShowDialog does not dispose the form when it closes, so it is disposed here.
                    Obj.Dispose()
                End If
                Send_Button = Nothing

                sHtml_EMail = ""
            Else
                lblInstruction.Text = "Ticket Not Found DataBase"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub chkModify_Email_Query_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkModify_Email_Query.CheckedChanged
        If chkModify_Email_Query.Checked = True Then
            txtEmail_Query.Enabled = True
            txtEmail_Format.Enabled = True
        Else
            txtEmail_Query.Enabled = False
            txtEmail_Format.Enabled = False
        End If
    End Sub

    Private Sub lblSummary_Email_Query_Click(sender As System.Object, e As System.EventArgs) Handles lblSummary_Email_Query.Click
        If txtSummary_Email_Query.Text = "" Then
            ' The default summary query comes from the worker's Get_Summary_Mail_Query rather than
            ' from a stored string.
            Dim clsEmail_HTML_Data_Processing As New clsSMS_Email_Background_Worker(AddressOf UpdateList, 9000000, True)
            txtSummary_Email_Query.Text = clsEmail_HTML_Data_Processing.Get_Summary_Mail_Query()
            clsEmail_HTML_Data_Processing = Nothing
            ToolTip2.SetToolTip(txtSummary_Email_Query, "1")

        End If
    End Sub

    ''' <summary>
    ''' Summary email has only a query box, so this check box enables nothing else.
    ''' </summary>
    Private Sub chkModify_Summary_Email_Query_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkModify_Summary_Email_Query.CheckedChanged
        If chkModify_Summary_Email_Query.Checked = True Then
            txtSummary_Email_Query.Enabled = True
        Else
            txtSummary_Email_Query.Enabled = False
        End If
    End Sub

    Private Sub btnGenerate_Summary_Email_Grid_Click(sender As System.Object, e As System.EventArgs) Handles btnGenerate_Summary_Email_Grid.Click
        Try
            If txtSummary_Email_Query.Text = "" Then
                lblInstruction.Text = "Summary Email Query Blank Not Allow. Please Set Summary Email Query"
                Exit Sub
            End If
            grdSummary_Email.DataSource = Nothing
            grdSummary_Email.Columns.Clear()
            txtSummary_Email_Query.Text = txtSummary_Email_Query.Text.Replace("~", "'")

            sSummary_Email_Query = txtSummary_Email_Query.Text
            Dim dst As New DataSet
            ' The stored query must stop before WHERE, because this appends a filter on
            ' non-deleted rows for today's Net_Date. There is no grouping, so many rows may come
            ' back and all of them are shown.
            Dim query As String = sSummary_Email_Query & " WHERE Is_Deleted = 0 And Net_Date= " + DFStart + Format(System.DateTime.Now.Date, DateFormatStore) + DFEnd + " "
            dst = clsConnection.FillDataTable_SMS(query, "tbl", dst, 3, False)
            If dst.Tables(0).Rows.Count > 0 Then

                grdSummary_Email.DataSource = dst.Tables(0)
            Else
                lblInstruction.Text = "Ticket Not Found DataBase"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
End Namespace
