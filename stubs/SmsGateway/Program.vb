' SmsGateway — a stand-in for a web SMS / WhatsApp gateway (the "API URL" of the weighbridge program's
' SMS/Email setting), for trying and testing web SMS where no gateway can be had. It sends nothing on.
'
' What it does: an HTTP listener on 127.0.0.1:<port> that takes any request (GET or POST, any path) and
' stores it as <folder>/<time>_<n>.txt: the request line, the headers, the decoded query parameters
' ("name = value" lines) and the body. It answers 200 with "OK <id> <parameter count>" in text.
'
' Start:   mono stubs/SmsGateway/bin/Debug/SmsGateway.exe --port 8089 --dir /tmp/wb_run/sms
'          (or SMS_STUB_PORT / SMS_STUB_DIR; default 8089 and ./sms). In the program's setting, for
'          example: API URL http://127.0.0.1:8089/send?mobile=Rec_Mob&msg=Rec_Msg
Imports System.IO
Imports System.Net
Imports System.Threading

Public Module Program

    Private sFolder As String = "sms"
    Private iCount As Integer = 0

    Public Function Main(args As String()) As Integer
        Dim iPort As Integer = 8089
        If Environment.GetEnvironmentVariable("SMS_STUB_PORT") <> "" Then iPort = CInt(Environment.GetEnvironmentVariable("SMS_STUB_PORT"))
        If Environment.GetEnvironmentVariable("SMS_STUB_DIR") <> "" Then sFolder = Environment.GetEnvironmentVariable("SMS_STUB_DIR")
        For i = 0 To args.Length - 1
            Select Case args(i).ToLowerInvariant()
                Case "--port", "-p" : iPort = CInt(args(i + 1)) : i += 1
                Case "--dir", "-d" : sFolder = args(i + 1) : i += 1
                Case "--help", "-h"
                    Console.WriteLine("SmsGateway stand-in: SmsGateway.exe [--port 8089] [--dir <folder>]")
                    Return 0
            End Select
        Next
        Directory.CreateDirectory(sFolder)
        Dim oListener As New HttpListener()
        oListener.Prefixes.Add("http://127.0.0.1:" & iPort & "/")
        oListener.Start()
        Console.WriteLine("SMS gateway stand-in listening on http://127.0.0.1:" & iPort & "/, storing requests in " & Path.GetFullPath(sFolder))
        Do
            Dim oContext As HttpListenerContext = oListener.GetContext()
            Dim t As New Thread(Sub() Serve(oContext))
            t.IsBackground = True
            t.Start()
        Loop
    End Function

    Private Sub Serve(oContext As HttpListenerContext)
        Try
            Dim oRequest As HttpListenerRequest = oContext.Request
            Dim sBody As String = ""
            If oRequest.HasEntityBody Then
                Using oReader As New StreamReader(oRequest.InputStream, If(oRequest.ContentEncoding, Encoding.UTF8))
                    sBody = oReader.ReadToEnd()
                End Using
            End If
            Dim n As Integer = Interlocked.Increment(iCount)
            Dim sId As String = DateTime.Now.ToString("yyyyMMdd_HHmmss_fff") & "_" & n
            Dim sb As New StringBuilder()
            sb.Append(oRequest.HttpMethod).Append(" ").Append(oRequest.RawUrl).Append(vbCrLf)
            For Each sKey As String In oRequest.Headers.AllKeys
                sb.Append(sKey).Append(": ").Append(oRequest.Headers(sKey)).Append(vbCrLf)
            Next
            sb.Append(vbCrLf)
            For Each sKey As String In oRequest.QueryString.AllKeys
                sb.Append(sKey).Append(" = ").Append(oRequest.QueryString(sKey)).Append(vbCrLf)
            Next
            sb.Append(vbCrLf).Append(sBody)
            Dim sFile As String = Path.Combine(sFolder, sId & ".txt")
            File.WriteAllText(sFile & ".tmp", sb.ToString())
            File.Move(sFile & ".tmp", sFile)
            Console.WriteLine("Stored " & sFile & ": " & oRequest.HttpMethod & " " & oRequest.RawUrl)

            Dim aAnswer() As Byte = Encoding.UTF8.GetBytes("OK " & sId & " " & oRequest.QueryString.Count)
            oContext.Response.StatusCode = 200
            oContext.Response.ContentType = "text/plain; charset=utf-8"
            oContext.Response.ContentLength64 = aAnswer.Length
            oContext.Response.OutputStream.Write(aAnswer, 0, aAnswer.Length)
            oContext.Response.Close()
        Catch ex As Exception
            Console.Error.WriteLine("HTTP request: " & ex.Message)
            Try
                oContext.Response.StatusCode = 500
                oContext.Response.Close()
            Catch
            End Try
        End Try
    End Sub

End Module
