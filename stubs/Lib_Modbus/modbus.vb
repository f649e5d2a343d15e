' Stand-in for Lib_Modbus.modbus: a Modbus RTU master on a serial port. It reads holding
' registers (function 3) and writes multiple registers (function 16), framing each request with
' the Modbus CRC and checking the reply's CRC. The controller at the other end is a device.
Imports System.IO.Ports

Namespace Lib_Modbus

    Public Class modbus
        Private ReadOnly mPort As New SerialPort()

        ''' <summary>Text of the last outcome.</summary>
        Public Property modbusStatus As String = ""

        Public ReadOnly Property Is_Open As Boolean
            Get
                Return mPort.IsOpen
            End Get
        End Property

        Public Function Open(portName As String, baudRate As Integer, databits As Integer, parity As Parity, stopBits As StopBits) As Boolean
            If mPort.IsOpen Then Return True
            mPort.PortName = portName
            mPort.BaudRate = baudRate
            mPort.DataBits = databits
            mPort.Parity = parity
            mPort.StopBits = stopBits
            mPort.ReadTimeout = 1000
            mPort.WriteTimeout = 1000
            Try
                mPort.Open()
            Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is ArgumentException
                modbusStatus = "Error opening " & portName & ": " & ex.Message
                Return False
            End Try
            modbusStatus = portName & " opened successfully"
            Return True
        End Function

        Public Function Close() As Boolean
            If mPort.IsOpen Then mPort.Close()
            modbusStatus = "Port closed successfully"
            Return True
        End Function

        Private Shared Function Crc(frame As Byte(), length As Integer) As UShort
            Dim value As UShort = &HFFFFUS
            For i As Integer = 0 To length - 1
                value = value Xor frame(i)
                For bit As Integer = 0 To 7
                    If (value And 1US) <> 0 Then value = CUShort((value >> 1) Xor &HA001US) Else value = CUShort(value >> 1)
                Next
            Next
            Return value
        End Function

        Private Shared Sub PutCrc(frame As Byte())
            Dim c As UShort = Crc(frame, frame.Length - 2)
            frame(frame.Length - 2) = CByte(c And &HFFUS)
            frame(frame.Length - 1) = CByte(c >> 8)
        End Sub

        Private Shared Function CrcOk(frame As Byte()) As Boolean
            Dim c As UShort = Crc(frame, frame.Length - 2)
            Return frame(frame.Length - 2) = CByte(c And &HFFUS) AndAlso frame(frame.Length - 1) = CByte(c >> 8)
        End Function

        ''' <summary>Sends the request and reads a reply of the given length.</summary>
        Private Function Exchange(request As Byte(), replyLength As Integer, ByRef reply As Byte()) As Boolean
            If Not mPort.IsOpen Then
                modbusStatus = "Serial port not open"
                Return False
            End If
            mPort.DiscardInBuffer()
            mPort.Write(request, 0, request.Length)
            reply = New Byte(replyLength - 1) {}
            Dim got As Integer = 0
            Try
                While got < replyLength
                    got += mPort.Read(reply, got, replyLength - got)
                    ' An exception reply is 5 bytes long: address, function Or &H80, code, CRC.
                    If got >= 5 AndAlso (reply(1) And &H80) <> 0 Then
                        modbusStatus = "Device returned exception code " & reply(2)
                        Return False
                    End If
                End While
            Catch ex As TimeoutException
                modbusStatus = "Read timed out"
                Return False
            End Try
            If Not CrcOk(reply) Then
                modbusStatus = "CRC error"
                Return False
            End If
            Return True
        End Function

        ''' <summary>Function 3: reads registers holding registers from start into values.</summary>
        Public Function SendFc3(address As Byte, start As UShort, registers As UShort, ByRef values As Short()) As Boolean
            Dim request As Byte() = {address, 3, CByte(start >> 8), CByte(start And &HFFUS), CByte(registers >> 8), CByte(registers And &HFFUS), 0, 0}
            PutCrc(request)
            Dim reply As Byte() = Nothing
            If Not Exchange(request, 5 + 2 * registers, reply) Then Return False
            If values Is Nothing OrElse values.Length < registers Then values = New Short(registers - 1) {}
            For i As Integer = 0 To registers - 1
                values(i) = CShort((CInt(reply(3 + 2 * i)) << 8 Or reply(4 + 2 * i)) - If(reply(3 + 2 * i) >= &H80, 65536, 0))
            Next
            modbusStatus = "Read successful"
            Return True
        End Function

        ''' <summary>Function 16: writes registers values from start.</summary>
        Public Function SendFc16(address As Byte, start As UShort, registers As UShort, values As Short()) As Boolean
            Dim request(8 + 2 * registers) As Byte
            request(0) = address : request(1) = 16
            request(2) = CByte(start >> 8) : request(3) = CByte(start And &HFFUS)
            request(4) = CByte(registers >> 8) : request(5) = CByte(registers And &HFFUS)
            request(6) = CByte(2 * registers)
            For i As Integer = 0 To registers - 1
                Dim v As UShort = CUShort(values(i) And &HFFFF)
                request(7 + 2 * i) = CByte(v >> 8)
                request(8 + 2 * i) = CByte(v And &HFFUS)
            Next
            PutCrc(request)
            Dim reply As Byte() = Nothing
            If Not Exchange(request, 8, reply) Then Return False
            modbusStatus = "Write successful"
            Return True
        End Function
    End Class

End Namespace
