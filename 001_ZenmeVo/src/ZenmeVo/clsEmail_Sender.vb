Imports UsrRegister
Imports System.Net.Mail

Namespace ZenmeVo
''' <summary>
''' Sends e-mail through the SMTP server of the SMS/Email setting (module values of ModSMS_Email,
''' loaded by Get_SMS_Email_Setting) and lists the receivers kept in tblMail_Scheduler.
''' </summary>
Public Class clsEmail_Sender

    ''' <summary>
    ''' Joins with ";" the e-mail IDs of tblMail_Scheduler (Table_Type Send_Mail) of the given
    ''' Email_ID_Type. IDs of type Both receive every kind of mail.
    ''' </summary>
    Public Shared Function Get_EmailID(ByVal iEmail_ID_Type As Integer) As String
        Dim sEmailID As String = ""
        Try
            Dim Ds As New DataSet
            Ds = clsConnection.FillDataTable_SMS(" Select * From tblMail_Scheduler Order By SrNo ", "tbl", Ds, 3, False)
            For Each r As DataRow In Ds.Tables(0).Rows
                If Val(r("Table_Type").ToString) <> Table_Type.Send_Mail Then Continue For
                Dim iType As Integer = Val(r("Email_ID_Type").ToString)
                If iType = iEmail_ID_Type Or iType = Email_ID_Type.Both Then
                    If r("Email_ID").ToString.Trim <> "" Then
                        sEmailID = IIf(sEmailID = "", "", sEmailID & ";") & r("Email_ID").ToString.Trim
                    End If
                End If
            Next
            Ds = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, False)
        End Try
        Return sEmailID
    End Function

    ''' <summary>
    ''' Sends one HTML mail to the ";" or "," separated receivers. On failure returns False with the
    ''' reason in sError, which is also written to the Mail/SMS log.
    ''' </summary>
    Public Shared Function Send_Email(ByVal sTo As String, ByVal sSubject As String, ByVal sBody As String, Optional ByVal sAttachment As String = "", Optional ByRef sError As String = "") As Boolean
        sError = ""
        Try
            Using oMail As New MailMessage
                oMail.From = New MailAddress(sFrom_Email)
                For Each sID As String In sTo.Split(New Char() {";"c, ","c})
                    If sID.Trim <> "" Then oMail.To.Add(sID.Trim)
                Next
                oMail.Subject = sSubject
                oMail.Body = sBody
                oMail.IsBodyHtml = True
                If sAttachment <> "" AndAlso IO.File.Exists(sAttachment) Then oMail.Attachments.Add(New Attachment(sAttachment))

                Using oSmtp As New SmtpClient(sSMTP, CInt(Val(sPort)))
                    oSmtp.EnableSsl = sEnableSsl
                    If sEnableSsl Then Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf AcceptAllCertifications
                    oSmtp.Credentials = New Net.NetworkCredential(sUser_Name, sPass)
                    oSmtp.Send(oMail)
                End Using
            End Using
            Return True
        Catch ex As Exception
            sError = ex.Message
            Mail_SMS_Log_Write("Email To " & sTo & " : " & ex.Message)
        End Try
        Return False
    End Function

End Class
End Namespace
