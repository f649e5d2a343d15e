' Smtp — a stand-in for an SMTP mail server, for trying and testing the weighbridge program's test mail,
' ticket mail and daily summary mail where no mail server can be had. It sends nothing on.
'
' What it does: listens on 127.0.0.1:<port> and speaks SMTP (EHLO/HELO, AUTH PLAIN and LOGIN, MAIL FROM,
' RCPT TO, DATA, RSET, NOOP, QUIT; no STARTTLS, so the program's EnableSsl must be off). Each accepted
' message is stored as <folder>/<time>_<n>.eml: three X-Stand-In header lines (envelope sender,
' receivers, login user) followed by the message exactly as received (dot-stuffing undone).
'
' Start:   mono stubs/Smtp/bin/Debug/Smtp.exe --port 2525 --dir /tmp/wb_run/mail
'          (or SMTP_STUB_PORT / SMTP_STUB_DIR; default 2525 and ./mail). In the program's SMS/Email
'          setting: SMTP 127.0.0.1, Port 2525, EnableSsl off, any user name and password.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Module Program

    Private sFolder As String = "mail"
    Private iCount As Integer = 0

    Public Function Main(args As String()) As Integer
        Dim iPort As Integer = 2525
        If Environment.GetEnvironmentVariable("SMTP_STUB_PORT") <> "" Then iPort = CInt(Environment.GetEnvironmentVariable("SMTP_STUB_PORT"))
        If Environment.GetEnvironmentVariable("SMTP_STUB_DIR") <> "" Then sFolder = Environment.GetEnvironmentVariable("SMTP_STUB_DIR")
        For i = 0 To args.Length - 1
            Select Case args(i).ToLowerInvariant()
                Case "--port", "-p" : iPort = CInt(args(i + 1)) : i += 1
                Case "--dir", "-d" : sFolder = args(i + 1) : i += 1
                Case "--help", "-h"
                    Console.WriteLine("Smtp stand-in: Smtp.exe [--port 2525] [--dir <folder>]")
                    Return 0
            End Select
        Next
        Directory.CreateDirectory(sFolder)
        Dim oListener As New TcpListener(IPAddress.Loopback, iPort)
        oListener.Start()
        Console.WriteLine("SMTP stand-in listening on 127.0.0.1:" & iPort & ", storing mail in " & Path.GetFullPath(sFolder))
        Do
            Dim oClient As TcpClient = oListener.AcceptTcpClient()
            Dim t As New Thread(Sub() Serve(oClient))
            t.IsBackground = True
            t.Start()
        Loop
    End Function

    Private Sub Serve(oClient As TcpClient)
        Try
            Using oClient
                Dim oStream As NetworkStream = oClient.GetStream()
                Dim oReader As New StreamReader(oStream, New UTF8Encoding(False))
                Dim oWriter As New StreamWriter(oStream, New UTF8Encoding(False)) With {.NewLine = vbCrLf, .AutoFlush = True}
                Dim sFrom As String = Nothing
                Dim lTo As New List(Of String)
                Dim sUser As String = ""
                oWriter.WriteLine("220 127.0.0.1 SMTP stand-in ready")
                Do
                    Dim sLine As String = oReader.ReadLine()
                    If sLine Is Nothing Then Exit Do
                    Dim sVerb As String = sLine.Split(" "c)(0).ToUpperInvariant()
                    Dim sArg As String = If(sLine.Length > sVerb.Length, sLine.Substring(sVerb.Length).Trim(), "")
                    Select Case sVerb
                        Case "EHLO"
                            oWriter.WriteLine("250-127.0.0.1 greets " & sArg)
                            oWriter.WriteLine("250-AUTH PLAIN LOGIN")
                            oWriter.WriteLine("250-8BITMIME")
                            ' SIZE is advertised, but this stub never enforces it: the DATA loop
                            ' accepts a message of any length, whereas a server that keeps to its
                            ' SIZE limit refuses larger mail with a 552 reply.
                            oWriter.WriteLine("250 SIZE 52428800")
                        Case "HELO"
                            oWriter.WriteLine("250 127.0.0.1 greets " & sArg)
                        Case "AUTH"
                            sUser = Authenticate(sArg, oReader, oWriter)
                        Case "MAIL"
                            sFrom = Address_Of(sArg)
                            lTo.Clear()
                            oWriter.WriteLine("250 2.1.0 Ok")
                        Case "RCPT"
                            If sFrom Is Nothing Then
                                oWriter.WriteLine("503 5.5.1 MAIL first")
                            Else
                                ' Every recipient is accepted with 250 and no address or relay
                                ' check is made, unlike a server that restricts relaying.
                                lTo.Add(Address_Of(sArg))
                                oWriter.WriteLine("250 2.1.5 Ok")
                            End If
                        Case "DATA"
                            If lTo.Count = 0 Then
                                oWriter.WriteLine("503 5.5.1 RCPT first")
                            Else
                                oWriter.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                                Dim sb As New StringBuilder()
                                Do
                                    Dim sData As String = oReader.ReadLine()
                                    If sData Is Nothing OrElse sData = "." Then Exit Do
                                    If sData.StartsWith("..") Then sData = sData.Substring(1)
                                    sb.Append(sData).Append(vbCrLf)
                                Loop
                                oWriter.WriteLine("250 2.0.0 Ok: queued as " & Store(sFrom, lTo, sUser, sb.ToString()))
                                sFrom = Nothing
                                lTo.Clear()
                            End If
                        Case "RSET"
                            sFrom = Nothing
                            lTo.Clear()
                            oWriter.WriteLine("250 2.0.0 Ok")
                        Case "NOOP"
                            oWriter.WriteLine("250 2.0.0 Ok")
                        Case "VRFY"
                            oWriter.WriteLine("252 2.0.0 Cannot verify")
                        ' This stub refuses STARTTLS with 454 and EHLO never offers it, unlike a
                        ' TLS-capable SMTP server, so a client can only talk in plain text here.
                        Case "STARTTLS"
                            oWriter.WriteLine("454 4.7.0 TLS not available")
                        Case "QUIT"
                            oWriter.WriteLine("221 2.0.0 Bye")
                            Exit Do
                        Case Else
                            oWriter.WriteLine("500 5.5.2 Command not recognized")
                    End Select
                Loop
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("SMTP session: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' AUTH PLAIN [initial] or AUTH LOGIN [user]; any password is taken. Returns the user name.
    ''' </summary>
    Private Function Authenticate(sArg As String, oReader As StreamReader, oWriter As StreamWriter) As String
        Dim aPart() As String = sArg.Split(" "c)
        Dim sMech As String = aPart(0).ToUpperInvariant()
        Dim sUser As String = ""
        If sMech = "PLAIN" Then
            Dim sResp As String = If(aPart.Length > 1, aPart(1), Nothing)
            If sResp Is Nothing Then oWriter.WriteLine("334 ") : sResp = oReader.ReadLine()
            Dim aField() As String = Decode(sResp).Split(ChrW(0))
            If aField.Length >= 2 Then sUser = aField(1)
        ElseIf sMech = "LOGIN" Then
            If aPart.Length > 1 Then
                sUser = Decode(aPart(1))
            Else
                oWriter.WriteLine("334 " & Convert.ToBase64String(Encoding.ASCII.GetBytes("Username:")))
                sUser = Decode(oReader.ReadLine())
            End If
            ' The password line is read and discarded, and 235 follows for PLAIN and LOGIN
            ' whatever was sent, whereas an SMTP server that checks credentials answers 535 to a
            ' wrong password.
            oWriter.WriteLine("334 " & Convert.ToBase64String(Encoding.ASCII.GetBytes("Password:")))
            oReader.ReadLine()
        Else
            oWriter.WriteLine("504 5.5.4 Unrecognized authentication type")
            Return ""
        End If
        oWriter.WriteLine("235 2.7.0 Authentication successful")
        Return sUser
    End Function

    Private Function Decode(s As String) As String
        Try
            Return Encoding.UTF8.GetString(Convert.FromBase64String(If(s, "").Trim()))
        Catch
            Return ""
        End Try
    End Function

    Private Function Address_Of(sArg As String) As String
        Dim i As Integer = sArg.IndexOf("<"c)
        Dim j As Integer = sArg.IndexOf(">"c)
        If i >= 0 AndAlso j > i Then Return sArg.Substring(i + 1, j - i - 1)
        Return sArg.Substring(sArg.IndexOf(":"c) + 1).Trim()
    End Function

    ''' <summary>
    ''' Writes the message under a temporary name first, so a reader never sees half a file.
    ''' </summary>
    Private Function Store(sFrom As String, lTo As List(Of String), sUser As String, sData As String) As String
        Dim n As Integer = Interlocked.Increment(iCount)
        Dim sId As String = DateTime.Now.ToString("yyyyMMdd_HHmmss_fff") & "_" & n
        Dim sFile As String = Path.Combine(sFolder, sId & ".eml")
        File.WriteAllText(sFile & ".tmp", "X-Stand-In-Mail-From: " & sFrom & vbCrLf &
                                          "X-Stand-In-Rcpt-To: " & String.Join(", ", lTo) & vbCrLf &
                                          "X-Stand-In-Auth-User: " & sUser & vbCrLf & sData)
        File.Move(sFile & ".tmp", sFile)
        Console.WriteLine("Stored " & sFile & " from " & sFrom & " to " & String.Join(", ", lTo))
        Return sId
    End Function

End Module
