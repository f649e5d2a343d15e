' Sends framed text lines to a display device over a serial port. A caller first opens the port
' with OpenComPort, then fills the public fields sL1 to sL3 with line text, then calls a Send_Line
' method with a device identifier. Write_Data sends raw text instead. All methods share the one
' port held in com1, and ClosePort ends the session. Errors are caught and show up only as a False
' result.
Namespace ZenmeVo
Public Class clsLED_Dislay
    Private com1 As System.IO.Ports.SerialPort
    Private sQry As String
    Public sL1, sL2, sL3, sL4 As String
    Private sLast_Display_String As String = ""
    ''' <summary>
    ''' Opens the named port at 9600 baud with 8 data bits, no parity, one stop bit and handshaking
    ''' off; any failure, such as a missing or busy port, is swallowed and returns False.
    ''' </summary>
    Public Function OpenComPort(ByVal sComPort As String, Optional ByVal blnMsg As Boolean = True) As Boolean
        OpenComPort = False
        Try
            com1 = My.Computer.Ports.OpenSerialPort(sComPort, 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            If blnMsg = True Then MsgBox("Display Port Connection Open Successfully.")
            com1.Handshake = System.IO.Ports.Handshake.None
            OpenComPort = True
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns False only when no port was ever opened; a port that is already closed still yields
    ''' True. Pending input is dropped before closing.
    ''' </summary>
    Public Function ClosePort(Optional ByVal blnMsg As Boolean = True) As Boolean
        ClosePort = False
        Try
            If com1 Is Nothing Then
                If blnMsg = True Then MsgBox("Display Port Connection Not Opned.")
                Exit Function
            End If
            If com1.IsOpen = True Then
                com1.DiscardInBuffer()
                com1.Close()
                If blnMsg = True Then MsgBox("Close Display Port Connection.")
            End If
            ClosePort = True
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns False for an empty sHID, a missing port or an exception, and True when the port is
    ''' open even if sL1 is empty and nothing is sent.
    ''' </summary>
    Public Function Send_Line_1(ByVal sHID As String) As Boolean
        Try
            Send_Line_1 = False
            If sHID = "" Then Exit Function
            If com1 Is Nothing Then
                MsgBox("Display Port Connection Not Opned.")
                Exit Function
            End If
            If com1.IsOpen = True Then
                sQry = ""
                If sL1 <> "" Then
                    ' The frame is "%{", the identifier, "-LN1", the text padded or cut to exactly
                    ' 25 characters, then "}!"; for sHID "A1" and sL1 "HELLO" this gives
                    ' %{A1-LN1HELLO, 20 spaces and }!.
                    sQry = "%{" & sHID & "-LN1" & sL1.PadRight(25).Substring(0, 25) & "}!"
                    com1.Write(sQry)
                    ' Each frame is followed by a 100 ms pause, which blocks the calling thread.
                    System.Threading.Thread.Sleep(100)
                End If
                Send_Line_1 = True
            End If
        Catch ex As Exception
        End Try
    End Function
    Public Function Send_Line_2(ByVal sHID As String) As Boolean
        Try
            Send_Line_2 = False
            If sHID = "" Then Exit Function
            If com1 Is Nothing Then
                MsgBox("Display Port Connection Not Opned.")
                Exit Function
            End If
            If com1.IsOpen = True Then
                sQry = ""
                If sL2 <> "" Then
                    sQry = "%{" & sHID & "-LN2" & sL2.PadRight(25).Substring(0, 25) & "}!"
                    com1.Write(sQry)
                    System.Threading.Thread.Sleep(100)
                End If
                Send_Line_2 = True
            End If
        Catch ex As Exception
        End Try
    End Function
    Public Function Send_Line_3(ByVal sHID As String) As Boolean
        Try
            Send_Line_3 = False
            If sHID = "" Then Exit Function
            If com1 Is Nothing Then
                MsgBox("Display Port Connection Not Opned.")
                Exit Function
            End If
            If com1.IsOpen = True Then
                sQry = ""
                If sL3 <> "" Then
                    sQry = "%{" & sHID & "-LN3" & sL3.PadRight(25).Substring(0, 25) & "}!"
                    com1.Write(sQry)
                    System.Threading.Thread.Sleep(100)
                End If
                Send_Line_3 = True
            End If
        Catch ex As Exception
        End Try
    End Function
    Public Function Send_Line_ALL_3(ByVal sHID As String) As Boolean
        Try
            Send_Line_ALL_3 = False
            If sHID = "" Then Exit Function
            If com1 Is Nothing Then
                MsgBox("Display Port Connection Not Opned.")
                Exit Function
            End If
            If com1.IsOpen = True Then
                sQry = ""
                If sL1 <> "" Then
                    sQry = "%{" & sHID & "-LN1" & sL1.PadRight(25).Substring(0, 25) & "}!"
                    com1.Write(sQry)
                    System.Threading.Thread.Sleep(100)
                End If
                If sL2 <> "" Then
                    sQry = "%{" & sHID & "-LN2" & sL2.PadRight(25).Substring(0, 25) & "}!"
                    com1.Write(sQry)
                    System.Threading.Thread.Sleep(100)
                End If
                System.Threading.Thread.Sleep(2)
                If sL3 <> "" Then
                    sQry = "%{" & sHID & "-LN3" & sL3.PadRight(25).Substring(0, 25) & "}!"
                    com1.Write(sQry)
                    System.Threading.Thread.Sleep(100)
                End If
                Send_Line_ALL_3 = True
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Writes sData as given, with no framing or padding, after discarding pending input. Returns
    ''' True only after a successful write; a closed port makes Write throw, which is caught and
    ''' leaves the default False.
    ''' </summary>
    Public Function Write_Data(ByVal sData As String, ByVal blnLF As Boolean) As Boolean
        If com1 Is Nothing Then
            MsgBox("Display Port Connection Not Opned.")
            Exit Function
        End If
        Try
            com1.DiscardInBuffer()
            com1.Write(sData)
            Write_Data = True
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns False before OpenComPort has created a port.
    ''' </summary>
    Public Function IsOpen() As Boolean
        If com1 Is Nothing Then Return False
        Return com1.IsOpen
    End Function
End Class
End Namespace
