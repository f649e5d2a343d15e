' Indicator — a stand-in for a weighbridge weight indicator (a device), for trying and testing the
' weighbridge program where no indicator is attached. It is not indicator firmware and holds no
' vendor code.
'
' What it does: it sends weight frames, in the layouts UsrRegister.clsComPort reads, on
'   - a serial line: the device end of a PTY pair made with socat, e.g.
'       socat -d -d pty,raw,echo=0,link=/tmp/wb_ind_app pty,raw,echo=0,link=/tmp/wb_ind_dev &
'     the program's port (tblComPort_Setup.Port_Name) is /tmp/wb_ind_app, this stand-in writes to
'     /tmp/wb_ind_dev;
'   - an Ethernet indicator: a TCP listener on 127.0.0.1:<port> (tblComPort_Setup.Indicator_Type 1,
'     Indicator_IP 127.0.0.1, Indicator_Port <port>).
' The weight is the --weight value, replaced by the number in the control file whenever that file
' holds one (a try or test writes it, e.g. "echo -1250 > /tmp/wb_ind_weight"). A minus weight is
' sent with "-".
'
' Frames (S = start character, default STX; W = weight, sign first):
'   fixed     S + sign + W zero-padded to --digits + unit + CR LF   e.g. STX "+012340kg" CR LF
'             (program setting: Start_Char STX, Total_String_Len 12, Char_Start_From 2, Char_Len 7)
'   variable  S + sign + W + CR LF                                  e.g. STX "-1250" CR LF
'             (Weighing_Type 1, Flexy End_Char New_Cr)
'   essay     S + sign + W zero-padded + CR LF                      (Active_Essay_Indicator)
' Commands received on either line (the query-indicator texts of FrmComport_Setup_Query) are
' printed; the --zero text zeroes the weight, --lock holds it, --unlock releases it, and with
' --query the frame is sent only when that text arrives.
'
' Start:   mono stubs/Indicator/bin/Debug/Indicator.exe --pty /tmp/wb_ind_dev --tcp 4001
'             [--format fixed|variable|essay] [--weight 12340] [--control /tmp/wb_ind_weight]
'             [--interval 200] [--start STX|ETX|NAK|EOT|<text>] [--digits 6] [--decimals 0]
'             [--unit kg] [--query W] [--zero Z] [--lock L] [--unlock U] [--log]
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading


Public Class Program

    Public Shared sFormat As String = "fixed"
    Public Shared dWeight As Double = 0
    Public Shared sControl_File As String = "/tmp/wb_ind_weight"
    Public Shared iInterval As Integer = 200
    Public Shared sStart As String = Chr(2)
    Public Shared iDigits As Integer = 6
    Public Shared iDecimals As Integer = 0
    Public Shared sUnit As String = "kg"
    Public Shared sQuery_Text As String = ""
    Public Shared sZero_Text As String = ""
    Public Shared sLock_Text As String = ""
    Public Shared sUnlock_Text As String = ""
    Public Shared blnLog As Boolean = False

    Private Shared dZero_Offset As Double = 0
    Private Shared blnLocked As Boolean = False
    Private Shared dLocked_Weight As Double = 0
    Private Shared ReadOnly objLock As New Object
    Private Shared ReadOnly lstOutputs As New List(Of Stream)

    Public Shared Function Main(ByVal args() As String) As Integer
        Dim sPty As String = "", iTcp_Port As Integer = 0
        Try
            For i As Integer = 0 To args.Length - 1
                Dim sVal As String = IIf(i + 1 < args.Length, args(Math.Min(i + 1, args.Length - 1)), "")
                Select Case args(i).ToLower
                    Case "--pty" : sPty = sVal : i += 1
                    Case "--tcp" : iTcp_Port = CInt(sVal) : i += 1
                    Case "--format" : sFormat = sVal.ToLower : i += 1
                    Case "--weight" : dWeight = Double.Parse(sVal, Globalization.CultureInfo.InvariantCulture) : i += 1
                    Case "--control" : sControl_File = sVal : i += 1
                    Case "--interval" : iInterval = CInt(sVal) : i += 1
                    Case "--start" : sStart = Start_Char(sVal) : i += 1
                    Case "--digits" : iDigits = CInt(sVal) : i += 1
                    Case "--decimals" : iDecimals = CInt(sVal) : i += 1
                    Case "--unit" : sUnit = sVal : i += 1
                    Case "--query" : sQuery_Text = sVal : i += 1
                    Case "--zero" : sZero_Text = sVal : i += 1
                    Case "--lock" : sLock_Text = sVal : i += 1
                    Case "--unlock" : sUnlock_Text = sVal : i += 1
                    Case "--log" : blnLog = True
                    Case Else
                        Console.Error.WriteLine("Unknown argument: " & args(i))
                        Return 2
                End Select
            Next
            If sPty = "" And iTcp_Port = 0 Then
                Console.Error.WriteLine("Give --pty <device end of the socat pair> and/or --tcp <port>.")
                Return 2
            End If
            If sPty <> "" Then
                Dim fs As New FileStream(sPty, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
                SyncLock objLock
                    lstOutputs.Add(fs)
                End SyncLock
                Start_Reader(fs, "pty")
                Console.WriteLine("Indicator: serial frames on " & sPty)
            End If
            If iTcp_Port <> 0 Then
                Dim lsn As New TcpListener(IPAddress.Loopback, iTcp_Port)
                lsn.Start()
                Dim th As New Thread(Sub() Accept_Clients(lsn))
                th.IsBackground = True
                th.Start()
                Console.WriteLine("Indicator: Ethernet indicator on 127.0.0.1:" & iTcp_Port)
            End If
            Do
                If sQuery_Text = "" Then Send_To_All(Build_Frame(Current_Weight()))
                Thread.Sleep(iInterval)
            Loop
        Catch ex As Exception
            Console.Error.WriteLine("Indicator: " & ex.Message)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' The setting names clsComPort knows (STX, ETX, NAK, EOT) become their control characters;
    ''' other text is the start marker as it is.
    ''' </summary>
    Public Shared Function Start_Char(ByVal sName As String) As String
        Select Case UCase(sName)
            Case "STX" : Return Chr(2)
            Case "ETX" : Return Chr(3)
            Case "NAK" : Return Chr(&H15)
            Case "EOT" : Return Chr(4)
            Case Else : Return sName
        End Select
    End Function

    ''' <summary>
    ''' The weight to send: the control file's number when it holds one, else --weight, less the
    ''' zero offset; a locked weight stays as it was locked.
    ''' </summary>
    Public Shared Function Current_Weight() As Double
        Dim dRaw As Double = Current_Raw()
        SyncLock objLock
            If blnLocked Then Return dLocked_Weight
            Return dRaw - dZero_Offset
        End SyncLock
    End Function

    ''' <summary>
    ''' One frame in the chosen layout, e.g. fixed 12340 gives STX "+012340kg" CR LF and variable
    ''' -1250 gives STX "-1250" CR LF.
    ''' </summary>
    Public Shared Function Build_Frame(ByVal dValue As Double) As String
        Dim sSign As String = IIf(dValue < 0, "-", "+")
        Dim sNumber As String = Math.Abs(dValue).ToString(IIf(iDecimals > 0, "0." & New String("0"c, iDecimals), "0"), Globalization.CultureInfo.InvariantCulture)
        Select Case sFormat
            Case "variable"
                Return sStart & sSign & sNumber & vbCr & vbLf
            Case "essay"
                Return sStart & sSign & sNumber.PadLeft(iDigits, "0"c) & vbCr & vbLf
            Case Else
                Return sStart & sSign & sNumber.PadLeft(iDigits, "0"c) & sUnit & vbCr & vbLf
        End Select
    End Function

    ''' <summary>
    ''' Applies one command line received from the program; returns True when it asks for a frame.
    ''' </summary>
    Public Shared Function Apply_Command(ByVal sCommand As String) As Boolean
        sCommand = sCommand.Trim
        If sCommand = "" Then Return False
        Console.WriteLine("Indicator: received [" & sCommand & "]")
        SyncLock objLock
            If sZero_Text <> "" And sCommand = sZero_Text Then
                dZero_Offset = Current_Raw()
            ElseIf sLock_Text <> "" And sCommand = sLock_Text Then
                dLocked_Weight = Current_Raw() - dZero_Offset
                blnLocked = True
            ElseIf sUnlock_Text <> "" And sCommand = sUnlock_Text Then
                blnLocked = False
            End If
        End SyncLock
        Return sQuery_Text <> "" And sCommand = sQuery_Text
    End Function

    Private Shared Function Current_Raw() As Double
        Dim dRaw As Double = dWeight
        Try
            If sControl_File <> "" AndAlso File.Exists(sControl_File) Then
                Dim dFile As Double
                If Double.TryParse(File.ReadAllText(sControl_File).Trim, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, dFile) Then dRaw = dFile
            End If
        Catch
        End Try
        Return dRaw
    End Function

    Private Shared Sub Send_To_All(ByVal sFrame As String)
        Dim b() As Byte = Text.Encoding.ASCII.GetBytes(sFrame)
        SyncLock objLock
            For Each st As Stream In lstOutputs.ToArray()
                Try
                    st.Write(b, 0, b.Length)
                    st.Flush()
                Catch
                    lstOutputs.Remove(st)
                End Try
            Next
        End SyncLock
        If blnLog Then Console.WriteLine("Indicator: sent " & sFrame.Replace(Chr(2), "<STX>").Replace(vbCr, "<CR>").Replace(vbLf, "<LF>"))
    End Sub

    Private Shared Sub Accept_Clients(ByVal lsn As TcpListener)
        Do
            Try
                Dim cl As TcpClient = lsn.AcceptTcpClient()
                Dim ns As NetworkStream = cl.GetStream()
                SyncLock objLock
                    lstOutputs.Add(ns)
                End SyncLock
                Console.WriteLine("Indicator: client connected")
                Start_Reader(ns, "tcp")
            Catch ex As Exception
                Console.Error.WriteLine("Indicator: " & ex.Message)
                Exit Do
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' Reads command lines (ending CR or LF) from one line and answers query texts.
    ''' </summary>
    Private Shared Sub Start_Reader(ByVal st As Stream, ByVal sName As String)
        Dim th As New Thread(Sub()
                                 Dim sb As New StringBuilder
                                 Dim buf(255) As Byte
                                 Try
                                     Do
                                         Dim n As Integer = st.Read(buf, 0, buf.Length)
                                         If n <= 0 Then Exit Do
                                         For k As Integer = 0 To n - 1
                                             Dim c As Char = Chr(buf(k))
                                             If c = vbCr Or c = vbLf Then
                                                 If Apply_Command(sb.ToString) Then Send_To_All(Build_Frame(Current_Weight()))
                                                 sb.Clear()
                                             Else
                                                 sb.Append(c)
                                             End If
                                         Next
                                     Loop
                                 Catch
                                 End Try
                                 SyncLock objLock
                                     lstOutputs.Remove(st)
                                 End SyncLock
                                 If sName = "tcp" Then Console.WriteLine("Indicator: client closed")
                             End Sub)
        th.IsBackground = True
        th.Start()
    End Sub

End Class
