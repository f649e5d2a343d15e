Imports System.IO.Ports

Namespace ZenmeVo
Public Class FrmTest_GSM_Modem

    Dim iPort As SerialPort

    Private Sub FrmTest_GSM_Modem_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Closing releases the COM port so another program or a later connect can open it.
            If iPort IsNot Nothing AndAlso iPort.IsOpen = True Then
                iPort.Close()
            End If
            iPort = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub FrmTest_GSM_Modem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Ports are listed once at load; a modem plugged in later needs the form reopened.
        Call GetSerialPort_Names()
        ' On a DropDownList combo, setting Text selects the matching item "9600" when it exists.
        cmbBuad_Rate.Text = 9600
    End Sub

    Private Sub GetSerialPort_Names()

        cmbPort.Items.Clear()

        ' Get a list of serial port names.
        For Each sp In My.Computer.Ports.SerialPortNames
            cmbPort.Items.Add(sp)
        Next

        ' Set the Selected Index as First
        If cmbPort.Items.Count > 0 Then
            cmbPort.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Connect / Disconnect Selected Comport.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click
        ' The button caption doubles as the connection state: "Connect" means the next click opens
        ' the port.
        If btnConnect.Text = "Connect" Then
            Connect_Port()
            If iPort IsNot Nothing AndAlso iPort.IsOpen = True Then
                btnConnect.Text = "Disconnect"
            End If
        Else
            btnConnect.Text = "Connect"
            Disconnect_Port()
        End If
    End Sub

    ''' <summary>
    ''' Connect Comport Here.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Connect_Port()
        Try
            If cmbPort.Text = "" Then
                MsgBox("Please Select Comport Number")
            ElseIf cmbBuad_Rate.Text = "" Then
                MsgBox("Please Select Buad rate")
            Else
                ' A new SerialPort is created on every connect; the one from an earlier connect is
                ' not closed here.
                iPort = New SerialPort
                With iPort
                    .PortName = cmbPort.Text
                    ' Val turns the selected text into the rate, for example "115200" gives
                    ' 115200.
                    .BaudRate = Val(cmbBuad_Rate.Text)
                    .Parity = Parity.None
                    .DataBits = 8
                    .StopBits = StopBits.One
                    .Handshake = Handshake.None
                    .DtrEnable = True
                    .RtsEnable = True
                    ' NewLine only affects WriteLine and ReadLine; every command here is sent with
                    ' Write and carries its own vbCrLf.
                    .NewLine = vbCrLf
                    .Open()
                End With
                txtMsg.Clear()
                Call Show_Msg(cmbPort.Text & " - Port Open Successfully.")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Disconnect Comport Here.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Disconnect_Port()
        Try
            ' With no earlier connect, iPort is Nothing and the Catch below shows the exception
            ' message.
            If iPort.IsOpen = True Then
                iPort.Close()
            End If
            Call Show_Msg(cmbPort.Text & " - Port Closed Successfully.")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Show_Msg(sMsg As String)
        ' The whole text is reassigned on each call, so every message lands at the end of the box.
        txtMsg.Text = txtMsg.Text & sMsg & vbCrLf
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        txtMsg.Clear()
    End Sub

    ''' <summary>
    ''' 1) Send Command to GSM Modem.
    ''' 2) Responce Back as text
    ''' </summary>
    ''' <param name="pCommand"></param>
    ''' <param name="pCheck_Value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Send_Command_To_GSM_Get_Reaponce(pCommand As String, pCheck_Value As String) As String
        'This Procedure is Responible to Send AT Command and Get Responce From GSM Modem

        Dim sResponce As String = ""

        ' Check to Port Is Open or Not
        If iPort Is Nothing OrElse Not iPort.IsOpen = True Then
            Return sResponce
        End If

        Try
            ' Send Command to GSM
            iPort.Write(pCommand)
            Dim i As Integer = 0

            Do

                ' Polls once a second for up to 11 reads (i runs from 0 until it passes 10), so a
                ' modem that never answers blocks the form for about 11 seconds. The sleeps run on
                ' the UI thread, so the form neither repaints nor takes clicks meanwhile.
                System.Threading.Thread.Sleep(1000)

                Dim sDataReceived As String = ""
                sDataReceived = iPort.ReadExisting()

                ' Matching is case-insensitive. Only the chunk read in the poll that contains
                ' pCheck_Value is returned, and the check value is tested before "ERROR".
                If InStr(sDataReceived, pCheck_Value, CompareMethod.Text) > 0 Then
                    sResponce = sDataReceived
                    Exit Do
                ElseIf InStr(sDataReceived, "ERROR", CompareMethod.Text) > 0 Then
                    Show_Msg(sDataReceived)
                    Exit Do
                End If
                i = i + 1
            Loop Until i > 10

            ' i is above 10 only when all 11 polls passed without a match or an error.
            If i > 10 Then
                Show_Msg("Modem Respond on " & pCommand)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' An empty string means the port was closed, the modem answered ERROR, the wait ran out or
        ' an exception was raised; callers treat "" as failure.
        Return sResponce
    End Function


    ''' <summary>
    ''' 1) Send Command to GSM Modem.
    ''' 2) Receive Responce From Modem.
    ''' 3) Analysis on Responce from Modem
    ''' </summary>
    ''' <param name="pCommand"></param>
    ''' <param name="pCheck_Value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Send_Command_To_GSM(pCommand As String, pCheck_Value As String) As Boolean
        Send_Command_To_GSM = False

        'This Procedure is Responible to Send AT Command and Get Responce From GSM Modem
        'Return Value As Bool
        'If OK matches Than Return Value is True & Else FALSE

        Dim sResponce As String = ""

        ' Check to Port Is Open or Not
        If iPort Is Nothing OrElse Not iPort.IsOpen = True Then
            Exit Function
        End If

        Try
            ' Send Command to GSM
            iPort.Write(pCommand)
            Dim i As Integer = 0

            Do

                ' Polls every 200 ms for up to 11 reads, about 2.2 seconds in all, again on the UI
                ' thread.
                System.Threading.Thread.Sleep(200)

                Dim sDataReceived As String = ""
                sDataReceived = iPort.ReadExisting()

                If InStr(sDataReceived, pCheck_Value, CompareMethod.Text) > 0 Then
                    sResponce = sDataReceived
                    Send_Command_To_GSM = True
                    ' The response is analysed and the result set to True only when pCheck_Value
                    ' was seen. An ERROR reply is shown raw and returns False.
                    Analysis_Msg(pCommand, sResponce)
                    Exit Do
                ElseIf InStr(sDataReceived, "ERROR", CompareMethod.Text) > 0 Then
                    Show_Msg(sDataReceived)
                    Exit Do
                End If
                i = i + 1
            Loop Until i > 10

            If i > 10 Then
                Show_Msg("Modem Respond on " & pCommand)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    Private Sub Analysis_Msg(pCommand As String, sResponce As String)

        ' pCommand is compared with the full command text including vbCrLf, so a button's command
        ' string must match its branch here exactly. An unmatched command still reaches the
        ' raw-response display below.
        If pCommand = "AT" & vbCrLf Then

            If InStr(sResponce, "OK", CompareMethod.Text) > 0 Then
                Show_Msg("Modem Is Communicated Successfully.")
            End If

        ElseIf pCommand = "AT+CREG?" & vbCrLf Then

            ' "+CREG: 0,0" is tested first. Otherwise any "1" anywhere in the response, echo
            ' included, counts as a SIM found.
            If InStr(sResponce, "+CREG: 0,0", CompareMethod.Text) > 0 Then
                Show_Msg("SIM Not In Modem, Please Insert SIM In Modem.")
            ElseIf InStr(sResponce, "1", CompareMethod.Text) > 0 Then
                Show_Msg("SIM Card Found In GSM Modem.")
            End If

        ElseIf pCommand = "AT+IPR?" & vbCrLf Then
            If InStr(sResponce, "OK", CompareMethod.Text) > 0 Then
                ' Replace strips the echoed command, leaving the modem's answer and the trailing
                ' OK.
                Show_Msg("Currently Buad Rate is : " & sResponce.Replace("AT+IPR?", ""))
            End If

        ElseIf pCommand = "AT+CGMI" & vbCrLf Then
            If InStr(sResponce, "OK", CompareMethod.Text) > 0 Then
                Show_Msg("Modem Brand Name is : " & sResponce.Replace("AT+CGMI", ""))
            End If

        ElseIf pCommand = "AT+CSQ" & vbCrLf Then
            If InStr(sResponce, "OK", CompareMethod.Text) > 0 Then
                Show_Msg("Currently Signal Strenth is : " & sResponce.Replace("AT+CSQ", ""))
            End If

        ElseIf pCommand = "AT+COPS?" & vbCrLf Then
            If InStr(sResponce, "OK", CompareMethod.Text) > 0 Then
                Show_Msg("Device Currently Network is : " & sResponce.Replace("AT+COPS?", ""))
            End If

        ElseIf pCommand = "AT+CSCS?" & vbCrLf Then
            If InStr(sResponce, "OK", CompareMethod.Text) > 0 Then
                Show_Msg("Device Currently Using Mode is : " & sResponce.Replace("AT+CSCS?", ""))
            End If

        ElseIf pCommand = "AT+CSCS=?" & vbCrLf Then
            If InStr(sResponce, "OK", CompareMethod.Text) > 0 Then
                Show_Msg("Device Supported Mode is : " & sResponce.Replace("AT+CSCS=?", ""))
            End If

        ElseIf pCommand = "AT+CSCS=" & Chr(34) & "GSM" & Chr(34) & vbCrLf Then
            If InStr(sResponce, "OK", CompareMethod.Text) > 0 Then
                Show_Msg("Set Sucessfully GSM Mode." & sResponce.Replace("AT+CSCS=" & Chr(34) & "GSM" & Chr(34), ""))
            End If

        ElseIf pCommand = "AT+CSCS=" & Chr(34) & "IRA" & Chr(34) & vbCrLf Then
            If InStr(sResponce, "OK", CompareMethod.Text) > 0 Then
                Show_Msg("Set Sucessfully IRA Mode." & sResponce.Replace("AT+CSCS=" & Chr(34) & "IRA" & Chr(34), ""))
            End If

        ElseIf pCommand = "AT+CMEE=1" & vbCrLf Then
            If InStr(sResponce, "OK", CompareMethod.Text) > 0 Then
                Show_Msg("Error Return with Fill Description, : " & sResponce.Replace("AT+CMEE=1", ""))
            End If

        ElseIf pCommand = "AT+GMM" & vbCrLf Then
            If InStr(sResponce, "OK", CompareMethod.Text) > 0 Then
                Show_Msg("GMS Model No is : " & sResponce.Replace("AT+GMM", ""))
            End If

        End If

        ' The raw response is shown for every command when the box is ticked, after any decoded
        ' line.
        If chkDisplay_Modem_Response.Checked Then
            Show_Msg(sResponce)
        End If

    End Sub

    Private Sub Read_SMS(sResponce As String)
        Try
            Dim i As Integer = 1
            Do
                Dim sResults As String = Send_Command_To_GSM_Get_Reaponce("AT+CMGR=" & i & vbCrLf, "OK")

                'If some message is recived then


                If sResults.Length > 22 Then
                    Show_Msg("---Massage---" & i)
                    Dim sDisplay_Text As String = sResults
                    Dim Line() As String = sResults.Split(CChar(","))
                    If Line.Length >= 4 Then
                        '+CMGR’ response (header row + message body, two lines) must be parsed into status (e.g 'stat' value), PhoneNo (e.g 'oa/da' value), Type (optional, e.g 'alpha' value), Date (e.g 'scts' value), and Message extracted from ‘body’ line in message body) information.
                        sDisplay_Text = " Sender Mobile No :- " & Line(1).Replace(Chr(34), "").Replace(Chr(34), "")
                        sDisplay_Text = sDisplay_Text & vbCrLf & " Date :- " & Line(3).Replace(Chr(34), "").Replace(Chr(34), "")
                        sDisplay_Text = sDisplay_Text & vbCrLf & " Massage :-" & Mid(Line(Line.Length - 1), InStr(Line(Line.Length - 1), vbCrLf)).Replace(vbCrLf, "").Replace("OK", "") & vbCrLf
                    End If
                    Show_Msg(sDisplay_Text)
                    System.Threading.Thread.Sleep(100)


                Else    'No New Message Found
                    If i = 1 Then
                        Show_Msg("No Massage Found.")
                    End If
                    Exit Do
                End If
                i = i + 1
            Loop Until i > 100

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Read_SMS_ALL(sResponce As String)


        Try
            If iPort.IsOpen = False Then
                Exit Sub
            End If

            Dim sResults As String = ""
            Try
                iPort.Write("AT+CMGL=" & Chr(34) & "ALL" & Chr(34) & vbCrLf)
                Dim i1 As Integer = 0

                Do

                    ' Polls every 1.2 seconds for up to 11 reads, about 13 seconds. Each poll
                    ' appends to sResults, so the text from every read is parsed below.
                    System.Threading.Thread.Sleep(1200)


                    sResults = sResults & iPort.ReadExisting()


                    If InStr(sResults, "OK", CompareMethod.Text) > 0 Then
                        Exit Do
                    ElseIf InStr(sResults, "ERROR", CompareMethod.Text) > 0 Then
                        ' Exit Sub here skips the parsing below.
                        MsgBox("Message Reading Error")
                        Exit Sub
                    End If
                    i1 = i1 + 1
                Loop Until i1 > 10
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            'If some message is recived then
            If sResults.Length > 22 Then
                Dim Line1() As String = {"+CMGL:"}
                Dim msgline As String
                msgline = sResults
                ' Each "+CMGL:" header starts a new entry. Any text before the first header, such
                ' as the echoed command, becomes entry 0, which is shown only if it has at least
                ' four commas.
                Dim Msg() As String = sResults.Split(Line1, StringSplitOptions.RemoveEmptyEntries)
                For c = 0 To Msg.Length - 1
                    ' Line(2) is taken as the sender number and Line(4) as the date part of the
                    ' quoted timestamp, whose time part follows the next comma.
                    Dim Line() As String = Msg(c).Split(CChar(","))
                    If Line.Length >= 4 Then

                        Show_Msg("---Massage---" & c)
                        'rec unread/read "phone no" "alpha" "scts"

                        '+CMGR’ response (header row + message body, two lines) must be parsed into status (e.g 'stat' value), PhoneNo (e.g 'oa/da' value), Type (optional, e.g 'alpha' value), Date (e.g 'scts' value), and Message extracted from ‘body’ line in message body) information.

                        Dim sDisplay_Text As String = " Sender Mobile No :- " & Line(2).Replace(Chr(34), "").Replace(Chr(34), "")
                        sDisplay_Text = sDisplay_Text & vbCrLf & " Date :- " & Line(4).Replace(Chr(34), "").Replace(Chr(34), "")
                        Dim sTime As String = ""
                        ' Fields from index 5 on are rejoined with a leading space each, so the
                        ' time and the body stay in one string even when the body contains commas.
                        For k = 5 To Line.Length - 1
                            sTime = sTime & " " & Line(k)
                        Next
                        ' Characters 1 to 9 are the added space plus an eight-character hh:mm:ss
                        ' time.
                        sDisplay_Text = sDisplay_Text & vbCrLf & " Time :-" & Mid(sTime, 1, 9).Replace(vbCrLf, "").Replace(Chr(34), "").Replace(Chr(34), "")
                        ' Position 13 lies past that space, the eight time characters and a
                        ' three-character zone such as "+22". The remainder is the body with line
                        ' breaks and "OK" removed.
                        sDisplay_Text = sDisplay_Text & vbCrLf & " Massage :-" & Mid(sTime, 13, sTime.Length).Replace(vbCrLf, "").Replace("OK", "") & vbCrLf

                        Show_Msg(sDisplay_Text)
                        System.Threading.Thread.Sleep(10)
                    End If
                Next

            Else    'No New Message Found
                Show_Msg("No Massage Found.")

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Delete_SMS(sResponce As String)
        Try

            ' Deletes indexes 1 to 100 in turn and stops at the first index that does not answer
            ' "OK". Each command may wait up to about 11 seconds.
            Dim i As Integer = 1
            Do
                Dim sResults As String = Send_Command_To_GSM_Get_Reaponce("AT+CMGD=" & i & vbCrLf, "OK")
                'If Massage Deleted Successfully than Output will be "OK"

                If Not sResults = "" Then
                    Show_Msg("Deleted Massage - " & i)
                End If

                If sResults = "" Then

                    Exit Do

                End If
                i = i + 1
            Loop Until i > 100

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' 1) Check Modem Communication.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCheck_Communication_Click(sender As Object, e As EventArgs) Handles btnCheck_Communication.Click
        Send_Command_To_GSM("AT" & vbCrLf, "OK")
    End Sub

    ''' <summary>
    ''' 1) Get Current BuadRate
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnGet_Buad_Rate_Click(sender As Object, e As EventArgs) Handles btnGet_Buad_Rate.Click
        Send_Command_To_GSM("AT+IPR?" & vbCrLf, "OK")
    End Sub

    ''' <summary>
    ''' Setup New Buad Rate
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_Set_Buad_Rate_Click(sender As Object, e As EventArgs) Handles btn_Set_Buad_Rate.Click
        ' Only a positive numeric entry is sent. Cancel or text gives Val = 0 and nothing is sent.
        Dim sValue As String = InputBox("Insert Buad Rate", "Insert Buad Rate", 9600)
        If Val(sValue) > 0 Then
            ' Only the modem's rate is changed; iPort.BaudRate keeps the rate the port was opened
            ' with.
            If Send_Command_To_GSM("AT+IPR=" & Val(sValue) & vbCrLf, "OK") = True Then
                Show_Msg("Buad Rate Set Successfully. - " & Val(sValue))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Is SIM Card Set Properly.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCheck_SIM_Exist_Click(sender As Object, e As EventArgs) Handles btnCheck_SIM_Exist.Click
        Send_Command_To_GSM("AT+CREG?" & vbCrLf, "OK")
    End Sub

    ''' <summary>
    ''' Get Modem Brand Name
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnGet_Modem_Brand_Click(sender As Object, e As EventArgs) Handles btnGet_Modem_Brand.Click
        Send_Command_To_GSM("AT+CGMI" & vbCrLf, "OK")
    End Sub

    ''' <summary>
    ''' Check Signal Strength.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCheck_Signal_Strength_Click(sender As Object, e As EventArgs) Handles btnCheck_Signal_Strength.Click
        Send_Command_To_GSM("AT+CSQ" & vbCrLf, "OK")
    End Sub

    ''' <summary>
    ''' Get Current Network Type
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCurrent_Network_Click(sender As Object, e As EventArgs) Handles btnCurrent_Network.Click
        Send_Command_To_GSM("AT+COPS?" & vbCrLf, "OK")
    End Sub

    ''' <summary>
    ''' Get Currently Using Mode
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnGet_Using_Mode_Click(sender As Object, e As EventArgs) Handles btnGet_Using_Mode.Click
        Send_Command_To_GSM("AT+CSCS?" & vbCrLf, "OK")
    End Sub

    ''' <summary>
    ''' Get Supported Mode
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnGet_Supported_Mode_Click(sender As Object, e As EventArgs) Handles btnGet_Supported_Mode.Click
        Send_Command_To_GSM("AT+CSCS=?" & vbCrLf, "OK")
    End Sub

    ''' <summary>
    ''' Set Modem As GSM Mode.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSet_GSM_Mode_Click(sender As Object, e As EventArgs) Handles btnSet_GSM_Mode.Click
        Send_Command_To_GSM("AT+CSCS=" & Chr(34) & "GSM" & Chr(34) & vbCrLf, "OK")
    End Sub

    ''' <summary>
    ''' Change IRA Mode
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSet_IRA_Mode_Click(sender As Object, e As EventArgs) Handles btnSet_IRA_Mode.Click
        Send_Command_To_GSM("AT+CSCS=" & Chr(34) & "IRA" & Chr(34) & vbCrLf, "OK")
    End Sub

    ''' <summary>
    ''' Error Return with Description
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    '   AT+CMIC =? To Check Status
    '  AT+CMEE=0 Error Return No Description
    '  AT+CMEE=1 Error Return with Fill Description
    Private Sub btnSet_Error_Description_Mode_Click(sender As Object, e As EventArgs) Handles btnSet_Error_Description_Mode.Click
        Send_Command_To_GSM("AT+CMEE=1" & vbCrLf, "OK")
    End Sub

    ''' <summary>
    ''' Read All SMS
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnRead_ALL_SMS_Click(sender As Object, e As EventArgs) Handles btnRead_ALL_SMS.Click
        ' An "AT" check runs first so its result line appears before the message list.
        btnCheck_Communication_Click(sender, EventArgs.Empty)
        System.Threading.Thread.Sleep(100)
        Call Read_SMS_ALL("")
    End Sub

    ''' <summary>
    ''' Delete ALL Message
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDelete_ALL_SMS_Click(sender As Object, e As EventArgs) Handles btnDelete_ALL_SMS.Click
        Delete_SMS("")
    End Sub

    ''' <summary>
    ''' Get Model No
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnGet_Model_No_Click(sender As Object, e As EventArgs) Handles btnGet_Model_No.Click
        Send_Command_To_GSM("AT+GMM" & vbCrLf, "OK")
    End Sub

    ''' <summary>
    '''   Code For Balance and SMS 
    ''' Airtel *123#,
    ''' Uninor  *222*2# , 
    ''' Idea *123#,
    ''' Vodafone *141#,
    ''' Vodacom *135#,
    ''' BSNL *123#,
    ''' Docomo *111#
    ''' Videocon *123#,
    ''' UninorSMS *4444# 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnGet_Balance_SMS_Click(sender As Object, e As EventArgs) Handles btnGet_Balance_SMS.Click
        Dim sValue As String = InputBox("Insert Your Service Provider Balance SMS Code, " & vbCrLf &
                                        " For Example : " & vbCrLf &
                                        " Uninor Code is : *222*2# " & vbCrLf &
                                        " Vodaphone Code is   : *141#," & vbCrLf &
                                        " Idea Code is   : *123#," & vbCrLf &
                                        " Docomo Code is   : *111#," & vbCrLf &
                                        " Airtel and BSNL and Videocon Code is   : *123#," & vbCrLf &
                                        " Get Balance Amount And SMS", "", "")

        'AT+CUSD = 1, "*222*2#",15
        'Check Balance
        If Not sValue = "" Then
            ' Waits for "+CUSD:" rather than "OK", because the network reply comes as a separate
            ' result after the command is accepted. The operator's text is placed between quotes
            ' as typed.
            Dim sResults As String = Send_Command_To_GSM_Get_Reaponce("AT+CUSD=1," & Chr(34) & sValue & Chr(34) & ",15" & vbCrLf, "+CUSD:")
            If Not sResults = "" Then
                Show_Msg("Balance is : " & sResults)
            End If
        End If
    End Sub

End Class
End Namespace
