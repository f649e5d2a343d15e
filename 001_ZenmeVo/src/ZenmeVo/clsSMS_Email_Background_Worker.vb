Imports UsrRegister
Imports System.IO.Ports
Imports System.Net.Http
Imports System.Data.SqlClient

Namespace ZenmeVo
''' <summary>
''' Sends what the SMS/Email setting asks for: the SMS, WhatsApp and e-mail rows the weighment entry
''' queues in tblSlip_SMS, the daily summary mail and SMS, and the tests of the setting form. SMS go
''' through a GSM dongle (AT commands on COM iComp) or a web API; mail through clsEmail_Sender.
''' With pIs_Test False a timer sends the queue every pInterval milliseconds.
''' </summary>
Public Class clsSMS_Email_Background_Worker

    ' Used when the setting holds no query or format of its own. The SMS view lists the queued rows
    ' whose SMS is not sent yet, with the ticket's columns.
    Public Const Default_SMS_Query As String = " Select * From View_Slip_ALL_UDF_SMS "
    Public Const Default_SMS_Format As String = "Ticket No.: {#Ticket_No#} Vehicle No: {#Vehicle_No#} Gross Wt: {#GrossWt#} Tare Wt: {#TareWt#} Net Wt: {#NetWt#}"
    ' The caller adds " WHERE Net_Date = ... Group By Net_Date ".
    Public Const Default_SMS_Summary_Query As String = " Select Net_Date, Count(Ticket_No) As Total_Vehicle, Sum(NetWt) As Total_NetWt From View_Slip_ALL "
    Public Const Default_SMS_Summary_Format As String = "Date: {#Net_Date#} Total Vehicle: {#Total_Vehicle#} Total Net Wt: {#Total_NetWt#}"
    Public Const Default_Email_Format As String = "Ticket No.: {#Ticket_No#}<br>Vehicle No: {#Vehicle_No#}<br>Party: {#Party_Name#}<br>Item: {#Item_Name#}<br>Gross Wt: {#GrossWt#}<br>Tare Wt: {#TareWt#}<br>Net Wt: {#NetWt#}"

    Private oUpdate As FrmSMS_Email_Setting._cUpdate
    Private oTimer As System.Threading.Timer
    Private blnBusy As Boolean = False

    Public Sub New(ByVal pUpdate As FrmSMS_Email_Setting._cUpdate, ByVal pInterval As UInteger, ByVal pIs_Test As Boolean)
        oUpdate = pUpdate
        If pIs_Test = False Then
            oTimer = New System.Threading.Timer(AddressOf Timer_Tick, Nothing, 1000, CInt(pInterval))
        End If
    End Sub

    Public Sub Stop_Worker()
        If oTimer IsNot Nothing Then oTimer.Dispose() : oTimer = Nothing
    End Sub

    Private Sub Show_Msg(ByVal sMsg As String)
        Try
            If oUpdate IsNot Nothing Then oUpdate(sMsg, "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Timer_Tick(ByVal state As Object)
        Send_Pending_SMS_Email()
    End Sub

    ''' <summary>
    ''' One pass over the queue: mail first, then SMS, then the summary of the day before when it was
    ''' not sent yet. Skipped while the previous pass still runs.
    ''' </summary>
    Public Sub Send_Pending_SMS_Email()
        If blnBusy Then Exit Sub
        blnBusy = True
        Try
            If blnActive_Check_Internet_Availability_Via_Ping Then
                If New Net.NetworkInformation.Ping().Send("www.google.com", 3000).Status <> Net.NetworkInformation.IPStatus.Success Then
                    Show_Msg("Internet Not Available.")
                    Exit Try
                End If
            End If
            If blnActive_Email_Sending_Facility Then Send_Pending_Email()
            If blnActive_SMS_Sending_Facility Then Send_Pending_SMS()
            Delete_Sent_Rows()
            Send_Daily_Summary_If_Due()
        Catch ex As Exception
            Mail_SMS_Log_Write(ex.Message)
        Finally
            blnBusy = False
        End Try
    End Sub

    ''' <summary>
    ''' Sent rows leave the queue by the rule the settings load uses (Get_SMS_Email_Setting): with
    ''' both services active a row goes when both of its statuses are set.
    ''' </summary>
    Private Sub Delete_Sent_Rows()
        If blnSend_Email_In_This_PC = False Then Exit Sub
        Dim Sql As String = ""
        If blnActive_Email_Sending_Facility And blnActive_SMS_Sending_Facility Then
            Sql = " Delete From tblSlip_SMS Where Sending_Status = " & TrueValue & " And Sending_Status_SMS = " & TrueValue & " "
        ElseIf blnActive_Email_Sending_Facility Then
            Sql = " Delete From tblSlip_SMS Where Sending_Status = " & TrueValue & " "
        ElseIf blnActive_SMS_Sending_Facility Then
            Sql = " Delete From tblSlip_SMS Where Sending_Status_SMS = " & TrueValue & " "
        End If
        If Sql <> "" Then clsConnection.ExicuteNoneQuery_SMS(Sql, 3, False)
    End Sub

    ''' <summary>
    ''' Fills each {#Column#} of the format with that column's value in the row; other text stays.
    ''' </summary>
    Public Shared Function Fill_Format(ByVal sFormat As String, ByVal oRow As DataRow) As String
        Dim sRep As String = sFormat
        For Each oCol As DataColumn In oRow.Table.Columns
            sRep = sRep.Replace("{#" & oCol.ColumnName & "#}", oRow(oCol).ToString)
        Next
        Return sRep
    End Function

    Private Sub Set_Sending_Status(ByVal sStatus_Column As String, ByVal oSlipCode As Object)
        Dim Cmd As New SqlCommand(" Update tblSlip_SMS Set " & sStatus_Column & " = @Status Where SlipCode = @SlipCode ")
        Cmd.Parameters.AddWithValue("@Status", True)
        Cmd.Parameters.AddWithValue("@SlipCode", Val(oSlipCode.ToString))
        clsConnection.Excute_SP(Cmd, 3, False)
    End Sub

    Private Sub Send_Pending_Email()
        Dim Ds As New DataSet
        Ds = clsConnection.FillDataTable_SMS(IIf(sEmail_Query = "", Default_SMS_Query, sEmail_Query), "tbl", Ds, 3, False)
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Exit Sub
        Dim dt As DataTable = Ds.Tables(0)
        If Not dt.Columns.Contains("SMS_Slipcode") Then Mail_SMS_Log_Write("Email Query Must Return SMS_Slipcode.") : Exit Sub
        For Each r As DataRow In dt.Rows
            If dt.Columns.Contains("Sending_Status") AndAlso Not IsDBNull(r("Sending_Status")) AndAlso CBool(r("Sending_Status")) Then Continue For
            Dim sTo As String = sTo_Email_ID_List_Ticket
            If blnActive_Send_Email_On_Customer_EmailID AndAlso dt.Columns.Contains("Party_Name") Then sTo = sTo & ";" & Get_Customer_EmailID(r("Party_Name").ToString)
            If blnActive_Send_Email_On_Supplier_EmailID AndAlso dt.Columns.Contains("Supplier_Name") Then sTo = sTo & ";" & Get_Supplier_EmailID(r("Supplier_Name").ToString)
            If sTo.Replace(";", "").Trim = "" Then
                Set_Sending_Status("Sending_Status", r("SMS_Slipcode"))
                Continue For
            End If
            Dim DsRow As New DataSet
            DsRow.Tables.Add(dt.Clone)
            DsRow.Tables(0).ImportRow(r)
            Dim sError As String = ""
            Dim sSubject As String = sSMS_Ticket_No_Lbl & " " & IIf(dt.Columns.Contains("Ticket_No"), r("Ticket_No").ToString, r("SMS_Slipcode").ToString)
            If clsEmail_Sender.Send_Email(sTo, sSubject, GetEmail_HtmlData2(DsRow), "", sError) Then
                Set_Sending_Status("Sending_Status", r("SMS_Slipcode"))
                Show_Msg("Email Sent : " & sSubject)
            Else
                Show_Msg("Email Not Sent : " & sError)
            End If
        Next
    End Sub

    Private Sub Send_Pending_SMS()
        Dim Ds As New DataSet
        Ds = clsConnection.FillDataTable_SMS(IIf(sSMS_Query = "", Default_SMS_Query, sSMS_Query), "tbl", Ds, 3, False)
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Exit Sub
        Dim dt As DataTable = Ds.Tables(0)
        If Not dt.Columns.Contains("SMS_Slipcode") Then Mail_SMS_Log_Write("SMS Query Must Return SMS_Slipcode.") : Exit Sub
        For Each r As DataRow In dt.Rows
            If dt.Columns.Contains("Sending_Status_SMS") AndAlso Not IsDBNull(r("Sending_Status_SMS")) AndAlso CBool(r("Sending_Status_SMS")) Then Continue For
            Dim sMobile As String = Get_Ticket_Mobile_No(r)
            If sMobile = "" Then
                Set_Sending_Status("Sending_Status_SMS", r("SMS_Slipcode"))
                Continue For
            End If
            Dim sError As String = ""
            If Send_SMS(sMobile, Get_SMS_Text(IIf(sSMS_Format = "", Default_SMS_Format, sSMS_Format), r), sError) Then
                Set_Sending_Status("Sending_Status_SMS", r("SMS_Slipcode"))
                Show_Msg("SMS Sent : " & sMobile)
            Else
                Show_Msg("SMS Not Sent : " & sError)
            End If
        Next
    End Sub

    Private Function Get_SMS_Text(ByVal sFormat As String, ByVal oRow As DataRow) As String
        Dim sMsg As String = Fill_Format(sFormat, oRow)
        If bln_SMS_Sent_By_Visible Then sMsg = sMsg & vbCrLf & sSMS_Sent_By_lbl
        If blnActive_Truncate_SMS_Text AndAlso sMsg.Length > 160 Then sMsg = sMsg.Substring(0, 160)
        Return sMsg
    End Function

    ''' <summary>
    ''' Receivers of a ticket's SMS: the mobile list (unless kept for the summary), the party's and
    ''' supplier's mobile from the masters and the three numbers typed on the entry screen.
    ''' </summary>
    Private Function Get_Ticket_Mobile_No(ByVal r As DataRow) As String
        Dim sList As String = IIf(blnActive_Use_Mobile_No_List_Only_For_Summary_SMS, "", sMobile_No_Global)
        If blnActive_Send_SMS_On_Customer AndAlso r.Table.Columns.Contains("Party_Name") Then
            sCustomer_Name = r("Party_Name").ToString
            sList = sList & ";" & Get_Customer_MobileNo()
        End If
        If blnActive_Send_SMS_On_Supplier AndAlso r.Table.Columns.Contains("Supplier_Name") Then
            sSupplier_Name = r("Supplier_Name").ToString
            sList = sList & ";" & Get_Supplier_MobileNo()
        End If
        If blnActive_Send_SMS_On_Other_Three_No Then
            For Each sCol As String In New String() {"Customer_Mobile_No", "Customer_Mobile_No2", "Customer_Mobile_No3"}
                If r.Table.Columns.Contains(sCol) Then sList = sList & ";" & r(sCol).ToString
            Next
        End If
        Return String.Join(";", sList.Split(";"c).Select(Function(s) s.Trim).Where(Function(s) s <> "").Distinct())
    End Function

    ''' <summary>
    ''' Sends by the path of the setting: dongle (0) or web API / WhatsApp (1, 2).
    ''' </summary>
    Private Function Send_SMS(ByVal sMobile As String, ByVal sMsg As String, ByRef sError As String) As Boolean
        If iSend_SMS_By_Dongle_Or_Web = Send_SMS_With_Dongle_Or_Web.SMS_Dongle Then
            Return SMS_Sending_By_Dongle(sMobile, sMsg, sError)
        ElseIf iWEB_SMS_Provider_Inex = WEB_SMS_Provider.General Then
            Return SMS_Sending_By_Web_General(sMobile, sMsg, sAPI_URL_For_WEB_SMS, sError)
        End If
        sError = "Web SMS Provider Not Supported."
        Return False
    End Function

#Region "Dongle SMS"
    ''' <summary>
    ''' Sends the text to each ";" separated number through the GSM modem on COM iComp at iBuadRate,
    ''' in text mode (AT+CMGF=1, AT+CMGS).
    ''' </summary>
    Public Function SMS_Sending_By_Dongle(ByVal sMobile As String, ByVal sMsg As String, ByRef sMsgSend_Error As String) As Boolean
        Dim iPort As New SerialPort
        Try
            With iPort
                .PortName = "COM" & iComp
                .BaudRate = iBuadRate
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One
                .Handshake = Handshake.None
                .DtrEnable = True
                .RtsEnable = True
                .Open()
            End With
            If Modem_Command(iPort, "AT" & vbCrLf, "OK") = "" Then sMsgSend_Error = "Modem Not Respond." : Return False
            If Modem_Command(iPort, "AT+CMGF=1" & vbCrLf, "OK") = "" Then sMsgSend_Error = "Modem Text Mode Not Set." : Return False
            For Each sNo As String In sMobile.Split(";"c)
                If sNo.Trim = "" Then Continue For
                If Modem_Command(iPort, "AT+CMGS=" & Chr(34) & sNo.Trim & Chr(34) & vbCr, ">") = "" Then sMsgSend_Error = "SMS Not Sent To " & sNo : Return False
                If Modem_Command(iPort, sMsg & Chr(26), "+CMGS", 30) = "" Then sMsgSend_Error = "SMS Not Sent To " & sNo : Return False
                Show_Msg("SMS Sent To " & sNo)
            Next
            sMsgSend_Error = "SMS Sent Successfully."
            Return True
        Catch ex As Exception
            sMsgSend_Error = ex.Message
            Mail_SMS_Log_Write("Dongle SMS To " & sMobile & " : " & ex.Message)
        Finally
            If iPort.IsOpen Then iPort.Close()
            iPort.Dispose()
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Writes the command and collects the answer until pCheck_Value or ERROR is read, or the
    ''' seconds run out. Returns the answer, or "" when pCheck_Value never came.
    ''' </summary>
    Private Function Modem_Command(ByVal iPort As SerialPort, ByVal pCommand As String, ByVal pCheck_Value As String, Optional ByVal iSeconds As Integer = 10) As String
        iPort.DiscardInBuffer()
        iPort.Write(pCommand)
        Dim sAnswer As String = ""
        Dim dEnd As Date = Now.AddSeconds(iSeconds)
        Do While Now < dEnd
            System.Threading.Thread.Sleep(200)
            sAnswer = sAnswer & iPort.ReadExisting()
            If InStr(sAnswer, pCheck_Value, CompareMethod.Text) > 0 Then Return sAnswer
            If InStr(sAnswer, "ERROR", CompareMethod.Text) > 0 Then Exit Do
        Loop
        Return ""
    End Function
#End Region

#Region "Web SMS"
    ''' <summary>
    ''' Calls the API URL with Rec_Mob replaced by the numbers (joined with the mobile separator)
    ''' and Rec_Msg by the text. sMsgSend_Error gets the gateway's answer or the error.
    ''' </summary>
    Public Function SMS_Sending_By_Web_General(ByVal sMobile As String, ByVal sMsg As String, ByVal sAPI_URL As String, ByRef sMsgSend_Error As String) As Boolean
        Try
            If sAPI_URL = "" Then sMsgSend_Error = "API URL Not Found." : Return False
            Dim sNo As String = String.Join(CStr(IIf(sMobile_No_Seprator = "", ";", sMobile_No_Seprator)), sMobile.Split(";"c).Where(Function(s) s.Trim <> ""))
            Dim sUrl As String = sAPI_URL.Replace("Rec_Mob", Uri.EscapeDataString(sNo)).Replace("Rec_Msg", Uri.EscapeDataString(sMsg))
            Using oClient As New HttpClient
                Dim oResponse As HttpResponseMessage = oClient.GetAsync(sUrl).Result
                sMsgSend_Error = oResponse.Content.ReadAsStringAsync().Result
                If oResponse.IsSuccessStatusCode Then Return True
                sMsgSend_Error = CInt(oResponse.StatusCode) & " " & sMsgSend_Error
            End Using
        Catch ex As Exception
            sMsgSend_Error = IIf(ex.InnerException Is Nothing, ex.Message, ex.GetBaseException.Message)
        End Try
        Mail_SMS_Log_Write("Web SMS To " & sMobile & " : " & sMsgSend_Error)
        Return False
    End Function
#End Region

#Region "Email Html and Summary"
    ''' <summary>
    ''' The e-mail body: the e-mail format filled from the first row of the query result.
    ''' </summary>
    Public Function GetEmail_HtmlData2(ByVal Ds As DataSet) As String
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then Return ""
        Dim sBody As String = Fill_Format(IIf(sEmail_Format = "", Default_Email_Format, sEmail_Format), Ds.Tables(0).Rows(0))
        Return "<html><body>" & sBody.Replace(vbCrLf, "<br>").Replace(vbLf, "<br>") & "</body></html>"
    End Function

    ''' <summary>
    ''' Default summary query; the caller adds the WHERE of the day.
    ''' </summary>
    Public Function Get_Summary_Mail_Query() As String
        Return " Select Ticket_No, Vehicle_No, Party_Name, Item_Name, GrossWt, TareWt, NetWt, Net_Date, Net_Time From View_Slip_ALL "
    End Function

    Private Function Get_Html_Table(ByVal dt As DataTable) As String
        Dim sb As New System.Text.StringBuilder("<table border=""1"" cellpadding=""3""><tr>")
        For Each c As DataColumn In dt.Columns
            sb.Append("<th>").Append(Net.WebUtility.HtmlEncode(c.ColumnName)).Append("</th>")
        Next
        sb.Append("</tr>")
        For Each r As DataRow In dt.Rows
            sb.Append("<tr>")
            For Each c As DataColumn In dt.Columns
                sb.Append("<td>").Append(Net.WebUtility.HtmlEncode(r(c).ToString)).Append("</td>")
            Next
            sb.Append("</tr>")
        Next
        Return sb.Append("</table>").ToString
    End Function

    ''' <summary>
    ''' Mails the tickets of pDate (summary query) to the Summary receivers, with the Excel sheet of
    ''' them attached when that setting is on.
    ''' </summary>
    Public Function Send_Email_Daily_Summary(ByVal pDate As Date, Optional ByVal pIs_Test As Boolean = False) As Boolean
        Dim blnResult As Boolean = False
        Dim sMsg As String = ""
        Try
            Dim sQuery As String = IIf(sSummary_Email_Query = "", Get_Summary_Mail_Query(), sSummary_Email_Query) & " WHERE Is_Deleted = 0 And Net_Date= " + DFStart + Format(pDate.Date, DateFormatStore) + DFEnd + " "
            Dim Ds As New DataSet
            Ds = clsConnection.FillDataTable_SMS(sQuery, "tbl", Ds, 3, False)
            Dim dt As DataTable = Ds.Tables(0)

            Dim sAttachment As String = ""
            If blnActive_Send_Email_Daily_Summary_Excel_Sheet AndAlso dt.Rows.Count > 0 Then
                Dim sFolder As String = IO.Path.Combine(Application.StartupPath, "Summary_Mail")
                IO.Directory.CreateDirectory(sFolder)
                sAttachment = IO.Path.Combine(sFolder, "Daily_Summary_" & pDate.ToString("ddMMyyyy") & ".xlsx")
                Dim oExcel As New clsNPOI_Excel_Export
                If oExcel.NPOI_Excel_Export(sQuery, sAttachment, True, True, True, "Date :- " & Format(pDate, DateFormatShow)) = False Then sAttachment = ""
            End If

            Dim sBody As String = "<html><body><b>" & Net.WebUtility.HtmlEncode(clsComp.pCompNm) & "</b><br>Daily Summary : " & Format(pDate, DateFormatShow) &
                                  "<br>Total Vehicle : " & dt.Rows.Count & "<br><br>" & Get_Html_Table(dt) & "</body></html>"
            blnResult = clsEmail_Sender.Send_Email(sTo_Email_ID_List_Daily, "Daily Summary " & Format(pDate, DateFormatShow), sBody, sAttachment, sMsg)
            If blnResult Then sMsg = "Summary Mail Sent Successfully."
        Catch ex As Exception
            sMsg = ex.Message
            Mail_SMS_Log_Write("Summary Mail : " & ex.Message)
        End Try
        Show_Msg(sMsg)
        If pIs_Test Then MsgBox(sMsg)
        Return blnResult
    End Function

    ''' <summary>
    ''' Sends the summary SMS of pDate (summary SMS query and format) to the mobile list.
    ''' </summary>
    Public Function Send_SMS_Daily_Summary(ByVal pDate As Date) As Boolean
        Dim sError As String = ""
        Dim sQuery As String = IIf(sSMS_Summary_Query = "", Default_SMS_Summary_Query, sSMS_Summary_Query) & " WHERE Net_Date= " + DFStart + Format(pDate.Date, DateFormatStore) + DFEnd + " Group By Net_Date "
        Dim Ds As New DataSet
        Ds = clsConnection.FillDataTable_SMS(sQuery, "tbl", Ds, 3, False)
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 OrElse sMobile_No_Global = "" Then Return False
        If Send_SMS(sMobile_No_Global, Get_SMS_Text(IIf(sSMS_Summary_Format = "", Default_SMS_Summary_Format, sSMS_Summary_Format), Ds.Tables(0).Rows(0)), sError) Then Return True
        Show_Msg("Summary SMS Not Sent : " & sError)
        Return False
    End Function

    ''' <summary>
    ''' The summaries of a day go out once, on the first pass of the next day; the day last sent is
    ''' kept in the local INI.
    ''' </summary>
    Private Sub Send_Daily_Summary_If_Due()
        If Not (blnActive_Email_Sending_Facility Or blnActive_Send_Email_Daily_Summary_Excel_Sheet Or blnActive_Daily_Summary_SMS) Then Exit Sub
        Dim oApp As New clsApplicationSetting
        Dim sDone As String = oApp.INIRead("", sSection_Name, "Summary_Sent_Date", "")
        Dim dDay As Date = Today.AddDays(-1)
        If sDone = dDay.ToString("yyyyMMdd") Then Exit Sub
        If (blnActive_Email_Sending_Facility Or blnActive_Send_Email_Daily_Summary_Excel_Sheet) AndAlso sTo_Email_ID_List_Daily <> "" Then Send_Email_Daily_Summary(dDay)
        If blnActive_SMS_Sending_Facility AndAlso blnActive_Daily_Summary_SMS Then Send_SMS_Daily_Summary(dDay)
        oApp.INIWrite("", sSection_Name, "Summary_Sent_Date", dDay.ToString("yyyyMMdd"))
    End Sub
#End Region

End Class
End Namespace
