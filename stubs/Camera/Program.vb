' Camera — a stand-in for a DVR or IP camera (a device), for trying and testing the weighbridge
' program's CCTV snapshots where no camera is attached. It holds no vendor code.
'
' What it does: it listens on 127.0.0.1 at each --port and answers, with HTTP Basic user and
' password (--user, --password; anything else gets 401):
'   GET /ISAPI/System/deviceInfo                  device XML (serialNumber, videoInputNum)
'   GET /ISAPI/Streaming/channels/<n>01/picture   a JPEG of channel n: the file ch<n>.jpg of
'                                                 --pictures when there is one, else a plain frame
'                                                 naming the address, the channel and the time
' The program's IP cameras are fetched this way (clsCCTV), and the DVR SDK stand-in
' (stubs/HCNetSDK) logs in and captures the same way, so one camera stand-in serves both.
' In the program's CCTV setting the DVR IP / IP camera IPs are 127.0.0.1 and the ports these.
'
' Start:   mono stubs/Camera/bin/Debug/Camera.exe --port 8000 [--port 8001 ...]
'             [--user admin] [--password 12345] [--channels 4] [--pictures DIR] [--log]
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Net
Imports System.Threading

Public Class Program

    Private Shared sUser As String = "admin"
    Private Shared sPassword As String = "12345"
    Private Shared iChannels As Integer = 4
    Private Shared sPictures As String = ""
    Private Shared blnLog As Boolean = False

    Public Shared Function Main(args() As String) As Integer
        Dim lstPort As New List(Of Integer)
        Dim i As Integer = 0
        While i < args.Length
            Select Case args(i)
                Case "--port" : i += 1 : lstPort.Add(CInt(args(i)))
                Case "--user" : i += 1 : sUser = args(i)
                Case "--password" : i += 1 : sPassword = args(i)
                Case "--channels" : i += 1 : iChannels = CInt(args(i))
                Case "--pictures" : i += 1 : sPictures = args(i)
                Case "--log" : blnLog = True
                Case Else
                    Console.Error.WriteLine("unknown option " & args(i))
                    Return 2
            End Select
            i += 1
        End While
        If lstPort.Count = 0 Then lstPort.Add(8000)

        Dim oListener As New HttpListener()
        For Each iPort As Integer In lstPort
            oListener.Prefixes.Add("http://127.0.0.1:" & iPort & "/")
        Next
        oListener.Start()
        Console.WriteLine("Camera stand-in on 127.0.0.1 port " & String.Join(", ", lstPort))
        While True
            Dim oContext As HttpListenerContext = oListener.GetContext()
            ThreadPool.QueueUserWorkItem(Sub() Answer(oContext))
        End While
        Return 0
    End Function

    Private Shared Sub Answer(ByVal oContext As HttpListenerContext)
        Dim oResponse As HttpListenerResponse = oContext.Response
        Try
            Dim sPath As String = oContext.Request.Url.AbsolutePath
            If blnLog Then Console.WriteLine(oContext.Request.HttpMethod & " " & oContext.Request.Url.ToString)
            If Not Authorised(oContext.Request) Then
                oResponse.StatusCode = 401
                oResponse.AddHeader("WWW-Authenticate", "Basic realm=""camera""")
                Send(oResponse, Encoding.ASCII.GetBytes("Unauthorized"), "text/plain")
                Return
            End If
            If sPath = "/ISAPI/System/deviceInfo" Then
                Dim sXml As String = "<?xml version=""1.0"" encoding=""UTF-8""?><DeviceInfo><deviceName>Camera stand-in</deviceName>" &
                    "<serialNumber>STANDIN" & oContext.Request.Url.Port & "</serialNumber><videoInputNum>" & iChannels & "</videoInputNum></DeviceInfo>"
                Send(oResponse, Encoding.UTF8.GetBytes(sXml), "application/xml")
                Return
            End If
            Dim m As RegularExpressions.Match = RegularExpressions.Regex.Match(sPath, "^/ISAPI/Streaming/channels/(\d+)01/picture$")
            If m.Success AndAlso CInt(m.Groups(1).Value) >= 1 AndAlso CInt(m.Groups(1).Value) <= iChannels Then
                Send(oResponse, Picture(CInt(m.Groups(1).Value), oContext.Request.Url.Port), "image/jpeg")
                Return
            End If
            oResponse.StatusCode = 404
            Send(oResponse, Encoding.ASCII.GetBytes("Not Found"), "text/plain")
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Try
                oResponse.Abort()
            Catch
            End Try
        End Try
    End Sub

    Private Shared Function Authorised(ByVal oRequest As HttpListenerRequest) As Boolean
        Dim sAuth As String = oRequest.Headers("Authorization")
        If sAuth Is Nothing OrElse Not sAuth.StartsWith("Basic ") Then Return False
        Try
            Return Encoding.UTF8.GetString(Convert.FromBase64String(sAuth.Substring(6).Trim())) = sUser & ":" & sPassword
        Catch ex As FormatException
            Return False
        End Try
    End Function

    Private Shared Sub Send(ByVal oResponse As HttpListenerResponse, ByVal arrBody() As Byte, ByVal sType As String)
        oResponse.ContentType = sType
        oResponse.ContentLength64 = arrBody.Length
        oResponse.OutputStream.Write(arrBody, 0, arrBody.Length)
        oResponse.OutputStream.Close()
    End Sub

    ''' <summary>
    ''' The channel's picture file when --pictures holds one, else a plain frame.
    ''' </summary>
    Private Shared Function Picture(ByVal iChannel As Integer, ByVal iPort As Integer) As Byte()
        If sPictures <> "" Then
            Dim sFile As String = Path.Combine(sPictures, "ch" & iChannel & ".jpg")
            If File.Exists(sFile) Then Return File.ReadAllBytes(sFile)
        End If
        Using bmp As New Bitmap(640, 360)
            Using g As Graphics = Graphics.FromImage(bmp), oFont As New Font(FontFamily.GenericSansSerif, 20), oBrush As New SolidBrush(Color.White)
                g.Clear(Color.FromArgb(30, 40, 30 + iChannel * 40))
                g.DrawString("Camera 127.0.0.1:" & iPort & vbCrLf & "Channel " & iChannel & vbCrLf & DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss"), oFont, oBrush, 20, 20)
            End Using
            Using ms As New MemoryStream()
                bmp.Save(ms, ImageFormat.Jpeg)
                Return ms.ToArray()
            End Using
        End Using
    End Function

End Class
