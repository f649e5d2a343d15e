' GsmModem — a stand-in for a GSM modem (SMS dongle), a device, for trying and testing the weighbridge
' program's dongle SMS and its GSM modem test form where no modem can be had. It sends no SMS.
'
' What it does: opens one end of a PTY pair made by socat and answers the AT commands that arrive there,
' from its own state: echo (ATE), text/PDU mode (AT+CMGF), character set (AT+CSCS), error mode
' (AT+CMEE), baud rate (AT+IPR), registration (AT+CREG), signal (AT+CSQ), operator (AT+COPS), identity
' (AT+CGMI, AT+CGMM/AT+GMM, AT+CGMR, AT+CGSN), SIM (AT+CPIN), balance (AT+CUSD: the balance goes down
' by one per SMS sent). AT+CMGS="<number>" answers "> ", takes the text up to Ctrl-Z and stores it as
' <store>/sent/<time>_<n>.txt; ESC cancels. Received messages are the files of <store>/inbox (first
' line the sender's number, the rest the text), listed by AT+CMGL, read by AT+CMGR=<i>, deleted by
' AT+CMGD=<i>. Anything else answers ERROR.
'
' Start (the program opens /dev/ttyUSB7, or COM<n> in its working folder, as the modem's port):
'   socat pty,raw,echo=0,link=/dev/ttyUSB7 pty,raw,echo=0,link=/tmp/wb_run/gsm_modem &
'   ln -sf /dev/ttyUSB7 <program folder>/COM7
'   mono stubs/GsmModem/bin/Debug/GsmModem.exe --device /tmp/wb_run/gsm_modem --store /tmp/wb_run/gsm
' Options: --no-sim (not registered), --signal <0-31>, --operator <name>, --balance <amount>.
' Mono's SerialPort needs stubs/PtySerial (LD_PRELOAD) to open a PTY.
Imports System.IO
Imports System.Threading

Public Module Program

    Private sStore As String = "gsm"
    Private oPort As Stream
    Private blnEcho As Boolean = True
    Private iCmgf As Integer = 0
    Private sCharset As String = "IRA"
    Private iCmee As Integer = 0
    Private iRate As Integer = 9600
    Private blnSim As Boolean = True
    Private iSignal As Integer = 20
    Private sOperator As String = "STAND-IN NET"
    Private dBalance As Decimal = 100D
    Private iSent As Integer = 0

    Public Function Main(args As String()) As Integer
        Dim sDevice As String = ""
        For i = 0 To args.Length - 1
            Select Case args(i).ToLowerInvariant()
                Case "--device" : sDevice = args(i + 1) : i += 1
                Case "--store" : sStore = args(i + 1) : i += 1
                Case "--no-sim" : blnSim = False
                Case "--signal" : iSignal = CInt(args(i + 1)) : i += 1
                Case "--operator" : sOperator = args(i + 1) : i += 1
                Case "--balance" : dBalance = CDec(Val(args(i + 1))) : i += 1
                Case "--help", "-h"
                    Console.WriteLine("GsmModem stand-in: GsmModem.exe --device <pty> [--store <folder>] [--no-sim] [--signal n] [--operator name] [--balance n]")
                    Return 0
            End Select
        Next
        If sDevice = "" Then Console.Error.WriteLine("--device <pty> is needed.") : Return 1
        Directory.CreateDirectory(Path.Combine(sStore, "inbox"))
        Directory.CreateDirectory(Path.Combine(sStore, "sent"))
        oPort = New FileStream(sDevice, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        Console.WriteLine("GSM modem stand-in on " & sDevice & ", store " & Path.GetFullPath(sStore))

        Dim sLine As New StringBuilder()
        Dim sText As StringBuilder = Nothing
        Dim sNumber As String = ""
        Dim aBuf(255) As Byte
        Do
            Dim n As Integer = oPort.Read(aBuf, 0, aBuf.Length)
            If n <= 0 Then Thread.Sleep(50) : Continue Do
            For k = 0 To n - 1
                Dim c As Char = ChrW(aBuf(k))
                If sText IsNot Nothing Then
                    ' Text of an SMS after the "> " prompt.
                    If c = ChrW(26) Then
                        Send_Message(sNumber, sText.ToString())
                        sText = Nothing
                    ElseIf c = ChrW(27) Then
                        sText = Nothing
                        Reply("OK")
                    Else
                        If blnEcho Then Write(c.ToString())
                        sText.Append(c)
                    End If
                ElseIf c = vbCr Then
                    Dim sCmd As String = sLine.ToString().Trim()
                    sLine.Clear()
                    If sCmd = "" Then Continue For
                    If blnEcho Then Write(sCmd & vbCr)
                    If sCmd.ToUpperInvariant().StartsWith("AT+CMGS=") Then
                        If iCmgf <> 1 Then
                            Fail(304)
                        Else
                            sNumber = sCmd.Substring(8).Trim().Trim(""""c)
                            sText = New StringBuilder()
                            Write(vbCrLf & "> ")
                        End If
                    Else
                        Answer(sCmd)
                    End If
                ElseIf c <> vbLf Then
                    sLine.Append(c)
                End If
            Next
        Loop
    End Function

    Private Sub Write(s As String)
        Dim a() As Byte = Encoding.ASCII.GetBytes(s)
        oPort.Write(a, 0, a.Length)
        oPort.Flush()
    End Sub

    Private Sub Reply(ParamArray aLine() As String)
        Dim sb As New StringBuilder()
        For Each s As String In aLine
            sb.Append(vbCrLf).Append(s).Append(vbCrLf)
        Next
        Write(sb.ToString())
    End Sub

    Private Sub Fail(iCms As Integer)
        If iCmee = 0 Then Reply("ERROR") Else Reply("+CMS ERROR: " & iCms)
    End Sub

    Private Sub Answer(sCmd As String)
        Dim u As String = sCmd.ToUpperInvariant()
        Dim sValue As String = If(u.Contains("="), sCmd.Substring(sCmd.IndexOf("="c) + 1).Trim(), "")
        Select Case True
            Case u = "AT", u = "ATZ", u = "AT&F"
                If u <> "AT" Then blnEcho = True : iCmgf = 0 : sCharset = "IRA" : iCmee = 0
                Reply("OK")
            Case u = "ATE0", u = "ATE1"
                blnEcho = (u = "ATE1") : Reply("OK")
            Case u = "AT+CMGF?" : Reply("+CMGF: " & iCmgf, "OK")
            Case u = "AT+CMGF=0", u = "AT+CMGF=1"
                iCmgf = CInt(sValue) : Reply("OK")
            Case u = "AT+CSCS?" : Reply("+CSCS: """ & sCharset & """", "OK")
            Case u = "AT+CSCS=?" : Reply("+CSCS: (""GSM"",""IRA"",""UCS2"")", "OK")
            Case u.StartsWith("AT+CSCS=")
                Dim s As String = sValue.Trim(""""c).ToUpperInvariant()
                If s = "GSM" Or s = "IRA" Or s = "UCS2" Then sCharset = s : Reply("OK") Else Reply("ERROR")
            Case u = "AT+CMEE?" : Reply("+CMEE: " & iCmee, "OK")
            Case u.StartsWith("AT+CMEE=")
                iCmee = CInt(Val(sValue)) : Reply("OK")
            Case u = "AT+IPR?" : Reply("+IPR: " & iRate, "OK")
            Case u.StartsWith("AT+IPR=")
                If Val(sValue) >= 0 Then iRate = CInt(Val(sValue)) : Reply("OK") Else Reply("ERROR")
            Case u = "AT+CREG?" : Reply("+CREG: 0," & If(blnSim, 1, 0), "OK")
            Case u = "AT+CPIN?"
                If blnSim Then Reply("+CPIN: READY", "OK") Else Fail(310)
            Case u = "AT+CSQ" : Reply("+CSQ: " & iSignal & ",0", "OK")
            Case u = "AT+COPS?"
                If blnSim Then Reply("+COPS: 0,0,""" & sOperator & """", "OK") Else Reply("+COPS: 0", "OK")
            Case u = "AT+CGMI", u = "AT+GMI" : Reply("STAND-IN", "OK")
            Case u = "AT+CGMM", u = "AT+GMM" : Reply("GSM MODEM STAND-IN", "OK")
            Case u = "AT+CGMR", u = "AT+GMR" : Reply("1.0", "OK")
            Case u = "AT+CGSN", u = "AT+GSN" : Reply("000000000000000", "OK")
            Case u.StartsWith("AT+CMGL")
                Dim sb As New List(Of String)
                Dim aMsg = Inbox()
                For i = 0 To aMsg.Count - 1
                    sb.Add("+CMGL: " & (i + 1) & ",""REC READ"",""" & aMsg(i).Item1 & """,,""" & aMsg(i).Item3 & """" & vbCrLf & aMsg(i).Item2)
                Next
                sb.Add("OK")
                Reply(sb.ToArray())
            Case u.StartsWith("AT+CMGR=")
                Dim aMsg = Inbox()
                Dim i As Integer = CInt(Val(sValue))
                If i >= 1 AndAlso i <= aMsg.Count Then
                    Reply("+CMGR: ""REC READ"",""" & aMsg(i - 1).Item1 & """,,""" & aMsg(i - 1).Item3 & """" & vbCrLf & aMsg(i - 1).Item2, "OK")
                Else
                    Reply("OK")
                End If
            Case u.StartsWith("AT+CMGD=")
                Dim aFile = Inbox_Files()
                Dim i As Integer = CInt(Val(sValue.Split(","c)(0)))
                If i >= 1 AndAlso i <= aFile.Count Then File.Delete(aFile(i - 1)) : Reply("OK") Else Fail(321)
            Case u.StartsWith("AT+CUSD=")
                If Not blnSim Then Fail(310) : Exit Select
                Dim aPart() As String = sValue.Split(","c)
                Dim sCode As String = If(aPart.Length > 1, aPart(1).Trim(""""c), "")
                Reply("OK")
                Thread.Sleep(300)
                Reply("+CUSD: 0,""" & sCode & " Main Bal: " & dBalance.ToString("0.00") & ", SMS Sent: " & iSent & """,15")
            Case Else
                Reply("ERROR")
        End Select
    End Sub

    Private Sub Send_Message(sNumber As String, sText As String)
        iSent += 1
        dBalance -= 1D
        Dim sFile As String = Path.Combine(sStore, "sent", DateTime.Now.ToString("yyyyMMdd_HHmmss_fff") & "_" & iSent & ".txt")
        File.WriteAllText(sFile & ".tmp", "To: " & sNumber & vbCrLf & "Date: " & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & vbCrLf & vbCrLf & sText)
        File.Move(sFile & ".tmp", sFile)
        Console.WriteLine("SMS to " & sNumber & " stored in " & sFile)
        Reply("+CMGS: " & iSent, "OK")
    End Sub

    Private Function Inbox_Files() As List(Of String)
        Dim l As New List(Of String)(Directory.GetFiles(Path.Combine(sStore, "inbox")))
        l.Sort(StringComparer.Ordinal)
        Return l
    End Function

    ''' <summary>
    ''' (sender, text, "yy/MM/dd,HH:mm:ss+22" from the file time) of each inbox file, in name order.
    ''' </summary>
    Private Function Inbox() As List(Of Tuple(Of String, String, String))
        Dim l As New List(Of Tuple(Of String, String, String))
        For Each sFile As String In Inbox_Files()
            Dim aLine() As String = File.ReadAllText(sFile).Replace(vbCrLf, vbLf).Split(New Char() {ChrW(10)}, 2)
            l.Add(Tuple.Create(aLine(0).Trim(), If(aLine.Length > 1, aLine(1).TrimEnd().Replace(vbLf, vbCrLf), ""),
                               File.GetLastWriteTime(sFile).ToString("yy/MM/dd,HH:mm:ss") & "+22"))
        Next
        Return l
    End Function

End Module
