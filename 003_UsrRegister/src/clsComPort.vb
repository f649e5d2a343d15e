' Reads weight readings from a weighing indicator, either over a serial port or a TCP connection,
' and turns each frame into a signed, formatted string in iNewWeigh. OpenComPort first calls
' GetComPortValue to load every setting from row 0 of table "tbl" plus optional sub-tables, then
' opens the link and starts the timer. Each Tm tick picks one receive method from the indicator
' type, weighing type and a global flag. The receive methods share the ReturnStr buffer and the
' iTmp/iTmp1/iTmp2 scratch fields, so only one may run at a time. ClosePort clears the query
' globals and stops the timer. Option Compare Text makes plain = and InStr tests without a compare
' argument case-insensitive; the start-marker searches pass CompareMethod.Binary to stay exact.
Option Compare Text

Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' One instance owns one connection. Create it, assign txtDisplay_String before turning
''' bln_View_Data on, call OpenComPort, poll iNewWeigh, and call ClosePort when done.
''' </summary>
Public Class clsComPort
    '***************** Create a new SerialPort object.**********************
    Private com1 As System.IO.Ports.SerialPort
    '***************** End ************************************************


    ' This is use for a TCP/IP Connection for getting data from ethernet based indicator
#Region "Indicator Type"
    ''' <summary>
    ''' Matches the integer values tested against iIndicator_Type: 0 reads through com1 and 1 reads
    ''' through obj_tcp. The code compares plain integers rather than these members.
    ''' </summary>
    Public Enum Indicator_Type
        Rs232 = 0
        Ethernet = 1
    End Enum
#End Region

    ''' <summary>
    ''' Set only by OpenComPort when the indicator type is 1. IsOpen and ClosePort treat Nothing as
    ''' not open.
    ''' </summary>
    Private obj_tcp As TcpClient

    '*************************Variable Section**************************************
    Private sQry As String
    ''' <summary>
    ''' Holds raw received text between steps. The Ethernet path appends to it across ticks, while
    ''' the serial paths overwrite it on each read.
    ''' </summary>
    Private ReturnStr As String = ""
    ''' <summary>
    ''' iTmp holds the extracted weight field, iTmp1 one character of it, and iTmp2 the digits and
    ''' points collected from it. All receive methods share them, so they are reset at the start of
    ''' each call.
    ''' </summary>
    Private iTmp As String
    Private iTmp1 As String
    Private iTmp2 As String

    ''' <summary>
    ''' Serial settings filled by GetComPortValue and used only when OpenComPort opens com1.
    ''' </summary>
    Private iPComName As String
    Private iPRate As Long
    Private iPData_Bit As Long
    ''' <summary>
    ''' Cast straight to the Parity enum, so 0 is None, 1 Odd, 2 Even, 3 Mark and 4 Space.
    ''' </summary>
    Private iParity As Integer
    Private iStopBits As Integer
    ''' <summary>
    ''' Assigned to SerialPort.Handshake, so 0 is None, 1 XOnXOff, 2 RequestToSend and 3
    ''' RequestToSendXOnXOff.
    ''' </summary>
    Private iFlow_Control As Integer
    Private blnDtr_Enable As Boolean = False
    '*************************End***************************************************

    Private IsChar_Replace As Boolean = False
    ''' <summary>
    ''' When IsChar_Replace is true, every receive method replaces each sOldReplace_Char with
    ''' sNewReplace_char in the raw text before any parsing.
    ''' </summary>
    Private sOldReplace_Char As String = String.Empty
    Private sNewReplace_char As String = String.Empty

    ''' <summary>
    ''' Timer period in milliseconds. A stored 0 is turned back into 100 by GetComPortValue.
    ''' </summary>
    Private iTM_Interval As Integer = 100
    ''' <summary>
    ''' Character code 10 (line feed). Receive_From_WeighBridge_Essay drops everything up to the
    ''' first such character in each piece.
    ''' </summary>
    Private TChar As Integer = 10

    ''' <summary>
    ''' 1-based Mid position and length of the weight field inside a frame. Each receive method
    ''' replaces a 0 with 1 before slicing.
    ''' </summary>
    Private iWtChar_Start_From As Integer = 1
    Private iWtChar_Length As Integer = 1
    ''' <summary>
    ''' Number format for the result. When it contains a point, the value is parsed as a Double and
    ''' formatted; otherwise it is converted with CLng.
    ''' </summary>
    Private iCharFormat As String
    ''' <summary>
    ''' Frame start marker after token mapping in GetComPortValue. It may be a control character, a
    ''' line break or literal text.
    ''' </summary>
    Private iString_Start_Char As String
    Private iIndicator_Type As Integer
    Private sIndicator_IP As String
    Private iIndicator_Port As Integer

    ''' <summary>
    ''' Length of one fixed-length frame. The fixed-length parsers step through the text in chunks
    ''' of this size.
    ''' </summary>
    Private iTotal_String_Len As Integer = 10
    ''' <summary>
    ''' 0 selects the fixed-length parsers and 1 selects Receive_From_Variable_String_Length.
    ''' </summary>
    Private iWeighing_Type As Integer = 0
    ''' <summary>
    ''' When on, an integer reading without a point gets a point placed iDecimalePoint digits from
    ''' its right end.
    ''' </summary>
    Private iIsDecimalePoint As Boolean = False
    Private iDecimalePoint As Integer = 0

    Private sIndicator_Name As String = ""

    ''' <summary>
    ''' When on, each frame or field is reversed before the weight field is sliced, so positions
    ''' count from the original end.
    ''' </summary>
    Private bln_Is_reverse_String As Boolean = False
    ''' <summary>
    ''' Result read by callers. It is a String, so numeric assignments such as 0 become their text
    ''' form.
    ''' </summary>
    Public iNewWeigh As String
    Private D As Double
    Private txtTox As TextBox
    ''' <summary>
    ''' Must be set by the caller before bln_View_Data is turned on. The variable-length parser also
    ''' writes to it whenever the start or end marker is blank.
    ''' </summary>
    Public txtDisplay_String As RichTextBox
    ''' <summary>
    ''' When on, each raw read is prepended to txtDisplay_String. The box is cleared once it reaches
    ''' 5000 characters.
    ''' </summary>
    Public bln_View_Data As Boolean = False
    ''' <summary>
    ''' End marker for variable-length frames, loaded from tblComPort_Setup_Flexy with the same
    ''' token mapping as the start marker.
    ''' </summary>
    Private sEnd_Char As String = ""
    ''' <summary>
    ''' Tm_Tick calls the variable-length parser only when this is 0; any other value makes weighing
    ''' type 1 read nothing.
    ''' </summary>
    Private iIndicator_Type_Flexy As Integer
    '*************************End***************************************************
    Private WithEvents Tm As New Timer()
    ''' <summary>
    ''' Counts consecutive ticks with no data. It resets on any data and drives the fall back to
    ''' zero weight in the two serial parsers that use it.
    ''' </summary>
    Private iWeightReadCount As Integer = 0

    Public Sub New()
        ' Every entry point checks blnLic_Function_Called_From_Software, so reading works only
        ' when the flag is true.
        Call Check_Developer_License()
    End Sub

    '******************** Timer For Get the data from indicator ******************
    Private Sub Tm_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Tm.Tick
        ' Refusing here leaves Tm enabled, so the message appears again on every tick until the
        ' flag changes.
        If Not blnLic_Function_Called_From_Software Then
            MsgBox("Please Contact To Software Vendor, Weight Data Reading Issue.")
            Exit Sub
        End If

        ' Tm raises Tick on the UI thread, so the parsers can write to txtDisplay_String directly.
        ' Pending UI messages are pumped before the read.
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.DoEvents()
        ' The timer is disabled during the read so that DoEvents inside the parsers cannot start a
        ' nested Tick that reuses the shared buffers.
        Tm.Enabled = False


        '***********************Find Weight for RS-232***********************
        If iIndicator_Type = 0 Then
            ' Serial fixed-length frames go to the Essay parser when the global
            ' blnActive_Essay_Indicator is set, and to the standard parser otherwise.
            If iWeighing_Type = 0 Then
                If blnActive_Essay_Indicator Then
                    Receive_From_WeighBridge_Essay()
                Else
                    Receive_From_WeighBridge()
                End If
            ElseIf iWeighing_Type = 1 Then
                If iIndicator_Type_Flexy = 0 Then
                    Receive_From_Variable_String_Length()
                End If
            End If
        Else
            '***********************Find Weight for Ethernet***********************
            Receive_From_Ethernet()
            '***********************
        End If
        '***********************
        Tm.Enabled = True
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Loads the settings, opens the serial port or TCP connection, then starts polling. Any
    ''' failure is logged, and because the timer is enabled last, polling then never starts.
    ''' </summary>
    Public Sub OpenComPort(ByVal Ds As DataSet, Optional ByVal blnMsg As Boolean = True)
        Try
            If Not blnLic_Function_Called_From_Software Then
                MsgBox("Please Contact To Software Vendor, Weight Data Reading Issue.", MsgBoxStyle.Information, sMSG_Title)
                Exit Sub
            End If
            ' Must run before the connection is opened, because the port name, rates and indicator
            ' type all come from it.
            GetComPortValue(Ds)
            If iIndicator_Type = 0 Then
                ' OpenSerialPort opens the port at once with the given name, baud rate, parity,
                ' data bits and stop bits; it throws if the port cannot be opened.
                com1 = My.Computer.Ports.OpenSerialPort(iPComName, iPRate, CType(iParity, IO.Ports.Parity), iPData_Bit, CType(iStopBits, IO.Ports.StopBits))
                If blnMsg = True Then MsgBox("Port Open", MsgBoxStyle.OkOnly, sMSG_Title)
                ' Handshake and DTR are applied after the port is already open.
                com1.Handshake = iFlow_Control
                ' DtrEnable -
                ' -> If True Enabled System.IO.Ports.SerialPort.DtrEnable
                ' -> If False Disabled System.IO.Ports.SerialPort.DtrEnable
                com1.DtrEnable = blnDtr_Enable

                '****************************************************************************************
            ElseIf iIndicator_Type = 1 Then
                '***************************** Ethernet TCP/IP ***************
                obj_tcp = New System.Net.Sockets.TcpClient(sIndicator_IP, iIndicator_Port)
                ' The TcpClient constructor connects synchronously and throws on failure, so the
                ' message shows only after a connection is made.
                If obj_tcp.Connected = True Then
                    If blnMsg = True Then MsgBox("Port Open", MsgBoxStyle.OkOnly, sMSG_Title)
                End If
                '****************************************************************************************
            End If
            '*********************************Timer Enable*****************************************************************
            Tm.Interval = iTM_Interval
            ' Enabled for both link types; Tm_Tick then routes on iIndicator_Type.
            Tm.Enabled = True
            '*********************************End*****************************************************************

        Catch ex As Exception
            ' Logs the method and type names taken by reflection, together with the exception
            ' text.
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    '*************************Byte to Hex***************************************
    Private Function ByteToHex(ByVal comByte() As Byte) As String
        'create a new StringBuilder object
        Dim builder As New StringBuilder(comByte.Length * 3)
        'loop through each byte in the array
        For Each data As Byte In comByte
            ' Each byte becomes two hex digits padded to three characters with a space. For
            ' example {10, 255} gives "0A FF " after upper-casing.
            builder.Append(Convert.ToString(data, 16).PadLeft(2, "0"c).PadRight(3, " "c)) 'convert the byte to a string and add to the stringbuilder
        Next
        Return builder.ToString().ToUpper() 'return the converted value
    End Function
    '*************************End***************************************

    '************************Ethernet********************************************************
    Public Sub Receive_From_Ethernet()
        Try
            ' Bytes are appended to ReturnStr, which keeps whatever the previous tick left behind.
            ' A frame split across two reads is therefore joined before it is parsed.
            If obj_tcp.Connected = False Then Exit Sub
            Dim Val As String = ""
            Dim mSign As String = ""
            iTmp2 = ""
            iTmp = ""
            iTmp1 = ""
            '****************************************************************************************************
            If obj_tcp.Available > 0 Then
                Dim stream As NetworkStream = obj_tcp.GetStream
                ' A VB array bound is the last index, so the buffer holds Available + 1 bytes.
                ' Read returns the count actually copied, and only that many are appended.
                Dim ReadBuffer(obj_tcp.Available) As Byte
                Dim intNumberBytes As Integer = stream.Read(ReadBuffer, 0, ReadBuffer.Length)
                For intCounter As Integer = 0 To intNumberBytes - 1
                    ' Chr maps each byte to one character, so the text stays byte-for-byte aligned
                    ' with the frame positions.
                    ReturnStr = ReturnStr & Chr(ReadBuffer(intCounter))
                Next
                stream = Nothing
                ReadBuffer = Nothing
                intNumberBytes = 0
            Else
                Exit Sub
            End If

            ' Over 5000 characters, the buffered text is dropped and the next tick starts from an
            ' empty buffer.
            If Len(ReturnStr) > 5000 Then
                ReturnStr = ""
                Exit Sub
            End If
            '***********************************************************************************

            If IsChar_Replace = True Then
                ReturnStr = ReturnStr.Replace(sOldReplace_Char, sNewReplace_char)
            End If

            If bln_View_Data = True Then
                If txtDisplay_String.Text.Length >= 5000 Then txtDisplay_String.Clear()
                ' The newest read goes at the top of the display, separated by a line reading
                ' "/-".
                txtDisplay_String.Text = ReturnStr & vbNewLine & "/-" & txtDisplay_String.Text
            End If

            If Not iString_Start_Char = "" Then
                ' Drops everything before the first start marker. With no marker found, InStr
                ' gives 0 and the IIf falls back to position 1, keeping the whole text.
                ReturnStr = Mid(ReturnStr, IIf(InStr(ReturnStr, iString_Start_Char, CompareMethod.Binary) = 0, 1, InStr(ReturnStr, iString_Start_Char, CompareMethod.Binary)))
            End If

            Val = ReturnStr
            If Len(Val) > 1 Then
                ' Walks the text in frames of iTotal_String_Len. For example, with length 10 and
                ' 25 characters, the slices start at 1, 11 and 21; the last slice is only 5 long
                ' and is not parsed.
                For i As Integer = 1 To Len(Val) Step iTotal_String_Len
                    ReturnStr = Mid(Val, i, iTotal_String_Len)
                    If Len(ReturnStr) = iTotal_String_Len Then
                        If Not iString_Start_Char = "" Then
                            ' When a slice does not begin with the marker, the text is cut from
                            ' this slice and moved to the next marker, and the first frame of that
                            ' cut text is parsed instead.
                            If Not Mid(ReturnStr, 1, 1) = iString_Start_Char Then
                                Val = Mid(Val, i)
                                Val = Mid(Val, IIf(InStr(Val, iString_Start_Char, CompareMethod.Binary) = 0, 1, InStr(Val, iString_Start_Char, CompareMethod.Binary)))
                                ReturnStr = Mid(Val, 1, iTotal_String_Len)
                                If Not Len(ReturnStr) = iTotal_String_Len Then Continue For
                                ' After Next adds the step, i becomes 1 + iTotal_String_Len, so
                                ' the walk continues with the frame that follows the one just
                                ' taken from the cut text. The loop's upper bound was fixed when
                                ' the loop started.
                                i = 1
                            End If
                        End If

                        ' Mid needs a start of at least 1; a zero length would yield an empty
                        ' field.
                        If iWtChar_Start_From = 0 Then iWtChar_Start_From = 1
                        If iWtChar_Length = 0 Then iWtChar_Length = 1

                        ' The frame is reversed before slicing, so iWtChar_Start_From counts from
                        ' the frame's last character.
                        If bln_Is_reverse_String = True Then ReturnStr = StrReverse(ReturnStr)


                        ' Only a non-blank field replaces iTmp and clears ReturnStr. A blank field
                        ' leaves iTmp from an earlier frame in this call and keeps the slice in
                        ' ReturnStr.
                        If Not Len(Trim(Mid(ReturnStr, iWtChar_Start_From, iWtChar_Length))) <= 0 Then
                            iTmp = Mid(ReturnStr, iWtChar_Start_From, iWtChar_Length)
                            ReturnStr = ""
                        End If
                        '*************************End***************************************************

                        '*******************Find Sign*******************************
                        mSign = ""
                        ' Any '-' anywhere in the field makes the result negative. Digits and
                        ' points are collected, and everything else is dropped. For example, "
                        ' -012.3kg" gives sign "-" and digits "012.3". The loop runs one past the
                        ' end, where Mid returns "".
                        For iCntrmSign As Integer = 0 To iTmp.Length
                            iTmp1 = Mid(iTmp, iCntrmSign + 1, 1)
                            mSign = IIf(InStr(iTmp1, "-") > 0, "-", mSign)

                            If IsNumeric(iTmp1) Or iTmp1 = "." Then
                                iTmp2 = iTmp2 & iTmp1
                            End If
                        Next
                        '********************End Sign*************************************

                        If Not iTmp2 = "" Then

                            If Not iTmp2 = "" Then iTmp2 = Trim(iTmp2)
                            ' Implied decimals apply only when the digits contain no point and are
                            ' not numerically zero; the string is compared to 0 by numeric
                            ' conversion.
                            If InStr(iTmp2, ".") = 0 Then
                                If iIsDecimalePoint And Not iTmp2 = 0 Then
                                    If Len(iTmp2) < iDecimalePoint Then
                                        If iDecimalePoint - Len(iTmp2) = 1 Then iTmp2 = "0.0" & Mid(iTmp2, 1, iDecimalePoint)
                                        If iDecimalePoint - Len(iTmp2) = 2 Then iTmp2 = "0.00" & Mid(iTmp2, 1, iDecimalePoint)
                                        If iDecimalePoint - Len(iTmp2) = 3 Then iTmp2 = "0.000" & Mid(iTmp2, 1, iDecimalePoint)
                                        If iDecimalePoint - Len(iTmp2) = 4 Then iTmp2 = "0.0000" & Mid(iTmp2, 1, iDecimalePoint)
                                    Else
                                        ' The point goes iDecimalePoint digits from the right. For
                                        ' example, "12345" with 2 becomes "123.45", and "45" with
                                        ' 2 becomes ".45". When the digits are shorter, "5" with 2
                                        ' takes the first branch and becomes "0.05".
                                        iTmp2 = Mid(iTmp2, 1, Len(iTmp2) - iDecimalePoint) & "." & Mid(iTmp2, Len(iTmp2) - iDecimalePoint + 1, iDecimalePoint)
                                    End If

                                End If
                            End If

                            ' The digits are parsed with the invariant culture, so '.' is always
                            ' the decimal point on input; ToString formats with the current
                            ' culture.
                            If InStr(iCharFormat, ".") Then
                                'Declare a double D And initialize it with a value
                                D = Double.Parse(iTmp2, Globalization.CultureInfo.InvariantCulture)

                                iNewWeigh = mSign & D.ToString(iCharFormat)

                            Else
                                ' CLng rounds a fractional value to the nearest integer with ties
                                ' to even, so "12.5" becomes 12.
                                iNewWeigh = mSign & CLng(iTmp2)
                            End If

                            iTmp2 = ""
                        End If


                    End If
                Next

            End If

            System.Windows.Forms.Application.DoEvents()

        Catch ex As Exception

        End Try


    End Sub
    '*********************************************************************************************

    Public Function Send_Data_To_Comport() As Boolean
        ' Returns True only when com1 is open. Any exception leaves the False set on the first
        ' line.
        Try
            Send_Data_To_Comport = False
            '***************************************************************Open Port******************************************************************************
            If com1.IsOpen Then

                If blnActie_Query_Sending_Text_For_Lock_Unlock_Weight Then
                    If Not sQuery_Sending_Text_For_Lock_Unloack_Zero_Weight = "" Then
                        ' The lock, unlock or zero command is sent once and then cleared, so later
                        ' calls send it again only after other code sets the global again.
                        com1.Write(sQuery_Sending_Text_For_Lock_Unloack_Zero_Weight & vbNewLine)
                        sQuery_Sending_Text_For_Lock_Unloack_Zero_Weight = ""
                        If iQuery_Wait_After_Sending_Text > 0 Then
                            System.Threading.Thread.Sleep(iQuery_Wait_After_Sending_Text)
                        End If
                    End If
                End If

                ' The weight request is sent on every call while it is active. The sleep blocks
                ' the calling thread, which is the timer's thread when called from a tick.
                If blnActie_Query_Sending_Text_For_Weight_Receive And Not sQuery_Sending_Text_For_Weight_Receive = "" Then
                    com1.Write(sQuery_Sending_Text_For_Weight_Receive & vbNewLine)
                    If iQuery_Wait_After_Sending_Text > 0 Then
                        System.Threading.Thread.Sleep(iQuery_Wait_After_Sending_Text)
                    End If
                End If

                Send_Data_To_Comport = True
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Standard fixed-length serial parser. Each tick reads whatever is buffered, then slices
    ''' frames and converts the weight field exactly as the Ethernet path does.
    ''' </summary>
    Public Sub Receive_From_WeighBridge()
        Dim Val As String = ""
        Dim mSign As String = ""
        Try
            ' A com1 that was never created throws here and is handled by the outer Catch.
            If Not com1.IsOpen Then Exit Sub
            iTmp2 = ""
            iTmp = ""
            iTmp1 = ""
            ' Cleared on every tick, so unlike the Ethernet path, no partial frame carries over
            ' between reads.
            ReturnStr = ""
            Val = ""
            Try
                ' For indicators that answer only on request, the query is written before reading.
                ' Its reply may arrive on a later tick.
                If blnActie_Query_Indicator = True Then
                    Send_Data_To_Comport()
                End If

                If com1.BytesToRead > 0 Then
                    ' ReadExisting and then DiscardInBuffer drops bytes that arrive between the
                    ' two calls, so each tick parses only what was buffered at the read.
                    ' The read runs only when bytes are waiting: under Mono, ReadExisting on an
                    ' empty port waits for data, and ReceivedBytesThreshold is not implemented.
                    ReturnStr = com1.ReadExisting()
                    com1.DiscardInBuffer()
                End If
            Catch ex As Exception
            End Try

            ' Reads over 2000 characters are dropped without parsing, and iWeightReadCount is left
            ' unchanged.
            If Len(ReturnStr) > 2000 Then
                ReturnStr = ""
                Exit Sub
            Else

                If IsChar_Replace = True Then
                    ReturnStr = ReturnStr.Replace(sOldReplace_Char, sNewReplace_char)
                End If

                ' NUL characters are removed before display and slicing, so they shift no frame
                ' positions.
                ReturnStr = ReturnStr.Replace(Chr(0), "")

                If bln_View_Data = True Then
                    If txtDisplay_String.Text.Length >= 5000 Then txtDisplay_String.Clear()
                    txtDisplay_String.Text = ReturnStr & vbNewLine & "/-" & txtDisplay_String.Text
                End If


                ' After 30 consecutive empty ticks, the weight drops to zero; at the default 100
                ' ms interval, this is about three seconds plus read time.
                If ReturnStr = "" Then
                    iWeightReadCount = iWeightReadCount + 1
                    If iWeightReadCount >= 30 Then
                        iWeightReadCount = 0
                        ' iNewWeigh is a String, so the assignment stores "0".
                        iNewWeigh = 0

                    End If

                Else
                    iWeightReadCount = 0

                    ' For the "CrLf-To-`" setting, each CR LF pair becomes a backtick, so
                    ' line-ended frames are then split on that marker.
                    If iString_Start_Char.Length > 0 And iString_Start_Char = "`" Then
                        ReturnStr = ReturnStr.Replace(vbNewLine, "`")
                    End If


                    If Not iString_Start_Char = "" Then
                        ReturnStr = Mid(ReturnStr, IIf(InStr(ReturnStr, iString_Start_Char, CompareMethod.Binary) = 0, 1, InStr(ReturnStr, iString_Start_Char, CompareMethod.Binary)))
                    End If

                    Val = ReturnStr
                    If Len(Val) > 1 Then
                        For i As Integer = 1 To Len(Val) Step iTotal_String_Len
                            ReturnStr = Mid(Val, i, iTotal_String_Len)
                            If Len(ReturnStr) = iTotal_String_Len Then
                                If Not iString_Start_Char = "" Then
                                    ' Compares as many characters as the marker holds, so a
                                    ' two-character marker such as CR LF also matches.
                                    If Not Mid(ReturnStr, 1, Len(iString_Start_Char)) = iString_Start_Char Then
                                        Val = Mid(Val, i)
                                        Val = Mid(Val, IIf(InStr(Val, iString_Start_Char, CompareMethod.Binary) = 0, 1, InStr(Val, iString_Start_Char, CompareMethod.Binary)))
                                        ReturnStr = Mid(Val, 1, iTotal_String_Len)
                                        If Not Len(ReturnStr) = iTotal_String_Len Then Continue For
                                        i = 1

                                    End If
                                End If

                                If iWtChar_Start_From = 0 Then iWtChar_Start_From = 1
                                If iWtChar_Length = 0 Then iWtChar_Length = 1

                                If bln_Is_reverse_String = True Then ReturnStr = StrReverse(ReturnStr)

                                If Not Len(Trim(Mid(ReturnStr, iWtChar_Start_From, iWtChar_Length))) <= 0 Then
                                    iTmp = Mid(ReturnStr, iWtChar_Start_From, iWtChar_Length)
                                    ReturnStr = ""
                                End If

                                '*******************Find Sign****************************
                                mSign = ""
                                For iCntrmSign As Integer = 0 To iTmp.Length
                                    iTmp1 = Mid(iTmp, iCntrmSign + 1, 1)
                                    mSign = IIf(InStr(iTmp1, "-") > 0, "-", mSign)

                                    If IsNumeric(iTmp1) Or iTmp1 = "." Then
                                        iTmp2 = iTmp2 & iTmp1
                                    End If
                                Next
                                '********************End Sign*************************************

                                If Not iTmp2 = "" Then

                                    If Not iTmp2 = "" Then iTmp2 = Trim(iTmp2)
                                    If InStr(iTmp2, ".") = 0 Then
                                        ' A reading of all zeros skips the point insertion and
                                        ' later parses as 0.
                                        If iIsDecimalePoint And Not iTmp2 = 0 Then
                                            If Len(iTmp2) < iDecimalePoint Then
                                                If iDecimalePoint - Len(iTmp2) = 1 Then iTmp2 = "0.0" & Mid(iTmp2, 1, iDecimalePoint)
                                                If iDecimalePoint - Len(iTmp2) = 2 Then iTmp2 = "0.00" & Mid(iTmp2, 1, iDecimalePoint)
                                                If iDecimalePoint - Len(iTmp2) = 3 Then iTmp2 = "0.000" & Mid(iTmp2, 1, iDecimalePoint)
                                                If iDecimalePoint - Len(iTmp2) = 4 Then iTmp2 = "0.0000" & Mid(iTmp2, 1, iDecimalePoint)
                                            Else
                                                iTmp2 = Mid(iTmp2, 1, Len(iTmp2) - iDecimalePoint) & "." & Mid(iTmp2, Len(iTmp2) - iDecimalePoint + 1, iDecimalePoint)
                                            End If
                                        End If
                                    End If

                                    If InStr(iCharFormat, ".") Then
                                        'Declare a double D And initialize it with a value
                                        D = Double.Parse(iTmp2, Globalization.CultureInfo.InvariantCulture)

                                        iNewWeigh = mSign & D.ToString(iCharFormat)

                                    Else
                                        iNewWeigh = mSign & CLng(iTmp2)
                                    End If

                                    iTmp2 = ""
                                End If

                                '*************************End***************************************************
                            End If
                        Next

                    End If

                    System.Windows.Forms.Application.DoEvents()

                End If

            End If

        Catch ex1 As Exception
            ' Shows the raw text being parsed when the failure happened, then logs the error.
            MsgBox(ReturnStr, MsgBoxStyle.OkOnly, sMSG_Title)
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex1.Message, ex1.Source, BtMsgType.BtError, True)
        End Try

    End Sub
    ''' <summary>
    ''' Variable-length serial parser. The text is split on the start marker, and each piece that
    ''' contains the end marker yields one reading; the last valid piece wins.
    ''' </summary>
    Public Sub Receive_From_Variable_String_Length()

        Dim Val As String = ""
        Dim mSign As String = ""
        Try
            If Not com1.IsOpen Then Exit Sub
            iTmp2 = ""
            iTmp = ""
            iTmp1 = ""
            ReturnStr = ""
            Val = ""
            Try
                If com1.BytesToRead > 0 Then
                    ReturnStr = com1.ReadExisting()
                    com1.DiscardInBuffer()
                End If
            Catch ex As Exception
            End Try

            If Len(ReturnStr) > 2000 Then
                ReturnStr = ""
                Exit Sub
            Else

                If IsChar_Replace = True Then
                    ReturnStr = ReturnStr.Replace(sOldReplace_Char, sNewReplace_char)
                End If

                ReturnStr = ReturnStr.Replace(Chr(0), "")

                If bln_View_Data = True Then
                    If txtDisplay_String.Text.Length >= 5000 Then txtDisplay_String.Clear()
                    txtDisplay_String.Text = ReturnStr & vbNewLine & "/-" & txtDisplay_String.Text
                End If

                If ReturnStr = "" Then
                    iWeightReadCount = iWeightReadCount + 1
                    ' This parser waits for 20 empty ticks, not 30, before showing zero.
                    If iWeightReadCount >= 20 Then
                        iWeightReadCount = 0
                        iNewWeigh = 0
                    End If
                Else
                    iWeightReadCount = 0

                    ' These warnings replace the whole display whether or not bln_View_Data is on,
                    ' so txtDisplay_String must exist.
                    If iString_Start_Char = "" Then
                        txtDisplay_String.Text = ReturnStr & vbNewLine & "/-" & "String Char Is Blank Not Allow "
                    End If

                    If sEnd_Char = "" Then
                        txtDisplay_String.Text = ReturnStr & vbNewLine & "/-" & "String Ending Char Is Blank Not Allow "
                    End If

                    If iWtChar_Start_From = 0 Then iWtChar_Start_From = 1
                    If iWtChar_Length = 0 Then iWtChar_Length = 1

                    If Not iString_Start_Char = "" Then
                        ReturnStr = Mid(ReturnStr, IIf(InStr(ReturnStr, iString_Start_Char, CompareMethod.Binary) = 0, 1, InStr(ReturnStr, iString_Start_Char, CompareMethod.Binary)))
                    End If

                    Val = ReturnStr
                    If Len(Val) > 1 Then
                        ' CChar keeps only the first character of the start marker, so a CR LF
                        ' marker splits on CR alone.
                        Dim myArray() As Object = Val.Split(CChar(iString_Start_Char))
                        If myArray.Length > 0 Then
                            ' Int16 is enough for the loop index, because text over 2000
                            ' characters was already dropped.
                            For i As Int16 = 0 To myArray.Length - 1
                                If myArray(i) = "" Then Continue For

                                ' Pieces without the end marker, such as a frame cut off by the
                                ' read, are skipped.
                                If InStr(CStr(myArray(i)), sEnd_Char, CompareMethod.Binary) = 0 Then Continue For

                                iTmp = ""
                                iTmp1 = ""
                                iTmp2 = ""
                                iTmp = CStr(myArray(i))

                                ' The length passed to Mid is the count of characters before the
                                ' end marker, taken from iWtChar_Start_From. For example, "+01234"
                                ' followed by CR gives 6; with start 1 the field is "+01234". With
                                ' start 2, the field runs past the CR, and the CR is then dropped
                                ' as a non-digit.
                                Dim EndCharPostion As Integer = InStr(iTmp, sEnd_Char, CompareMethod.Binary) - 1
                                iTmp = Mid(iTmp, iWtChar_Start_From, EndCharPostion)

                                ' Here the reversal applies to the extracted field, after slicing,
                                ' not to the whole frame.
                                If bln_Is_reverse_String = True Then iTmp = StrReverse(iTmp)

                                mSign = ""
                                For iCntrmSign As Integer = 0 To iTmp.Length
                                    iTmp1 = Mid(iTmp, iCntrmSign + 1, 1)
                                    mSign = IIf(InStr(iTmp1, "-") > 0, "-", mSign)

                                    If IsNumeric(iTmp1) Or iTmp1 = "." Then
                                        iTmp2 = iTmp2 & iTmp1
                                    End If
                                Next
                                If Not iTmp2 = "" Then
                                    If Not iTmp2 = "" Then iTmp2 = Trim(iTmp2)
                                    If InStr(iTmp2, ".") = 0 Then
                                        If iIsDecimalePoint And Not iTmp2 = 0 Then
                                            If Len(iTmp2) < iDecimalePoint Then
                                                If iDecimalePoint - Len(iTmp2) = 1 Then iTmp2 = "0.0" & Mid(iTmp2, 1, iDecimalePoint)
                                                If iDecimalePoint - Len(iTmp2) = 2 Then iTmp2 = "0.00" & Mid(iTmp2, 1, iDecimalePoint)
                                                If iDecimalePoint - Len(iTmp2) = 3 Then iTmp2 = "0.000" & Mid(iTmp2, 1, iDecimalePoint)
                                                If iDecimalePoint - Len(iTmp2) = 4 Then iTmp2 = "0.0000" & Mid(iTmp2, 1, iDecimalePoint)
                                            Else
                                                iTmp2 = Mid(iTmp2, 1, Len(iTmp2) - iDecimalePoint) & "." & Mid(iTmp2, Len(iTmp2) - iDecimalePoint + 1, iDecimalePoint)
                                            End If
                                        End If
                                    End If
                                    If InStr(iCharFormat, ".") Then
                                        D = Double.Parse(iTmp2, Globalization.CultureInfo.InvariantCulture)
                                        iNewWeigh = mSign & D.ToString(iCharFormat)
                                    Else
                                        iNewWeigh = mSign & CLng(iTmp2)
                                    End If
                                    iTmp2 = ""
                                End If
                            Next
                        End If
                        myArray = Nothing
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End If

            End If

        Catch ex1 As Exception
            MsgBox(ReturnStr, MsgBoxStyle.OkOnly, sMSG_Title)
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex1.Message, ex1.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    ''' <summary>
    ''' Serial parser for frames ended by CR and optionally preceded by LF. It runs when
    ''' blnActive_Essay_Indicator is set, and each CR-ended line that holds the start marker gives
    ''' one reading.
    ''' </summary>
    Public Sub Receive_From_WeighBridge_Essay()

        Dim Val As String = ""
        Dim mSign As String = ""
        Try
            If Not com1.IsOpen Then Exit Sub
            iTmp2 = ""
            iTmp = ""
            iTmp1 = ""

            ' ReturnStr is not cleared first here. A read replaces it, and what the last read
            ' left in it holds no frame that would still parse.
            Try
                If com1.BytesToRead > 0 Then
                    ReturnStr = com1.ReadExisting()
                    com1.DiscardInBuffer()
                End If
            Catch ex As Exception
            End Try

            ' Oversized text is not cleared here, so it stays in ReturnStr until a later read
            ' replaces it.
            If Len(ReturnStr) > 2000 Then
                Exit Sub
            End If


            If IsChar_Replace = True Then
                ReturnStr = ReturnStr.Replace(sOldReplace_Char, sNewReplace_char)
            End If


            If bln_View_Data = True Then
                If txtDisplay_String.Text.Length >= 5000 Then txtDisplay_String.Clear()
                txtDisplay_String.Text = ReturnStr & vbNewLine & "/-" & txtDisplay_String.Text
            End If


            If Not iString_Start_Char = "" Then
                ReturnStr = Mid(ReturnStr, IIf(InStr(ReturnStr, iString_Start_Char, CompareMethod.Binary) = 0, 1, InStr(ReturnStr, iString_Start_Char, CompareMethod.Binary)))
            End If

            Val = ReturnStr
            If Len(Val) > 1 Then
                ' Each CR becomes "!~" and the text is split on "~", so every complete line ends
                ' in "!". For example, STX "123" CR LF STX "124" CR gives STX "123!", LF STX
                ' "124!" and "".
                ReturnStr = ReturnStr.Replace(Chr(13), "!~")
                Dim arr() As String = ReturnStr.Split("~")
                For k As Integer = 0 To arr.Length - 1
                    ReturnStr = arr(k)
                    ' Everything up to and including the first line feed is removed. With no line
                    ' feed, InStr gives 0, so the piece is kept from position 1.
                    ReturnStr = Mid(ReturnStr, InStr(1, ReturnStr, Chr(TChar), CompareMethod.Text) + 1, Len(ReturnStr))
                    If ReturnStr = "" Then Continue For

                    ' With And, this skips a piece only when it both lacks the leading marker and
                    ' ends in "!".
                    If Not Mid(ReturnStr, 1, 1) = iString_Start_Char And Mid(ReturnStr, ReturnStr.Length, 1) = "!" Then Continue For

                    ' Pieces without "!" had no CR, meaning an incomplete line, and are skipped.
                    ' So are pieces that lack the start marker anywhere.
                    If InStr(ReturnStr, "!") = 0 Then Continue For

                    If InStr(ReturnStr, iString_Start_Char) = 0 Then Continue For

                    If iWtChar_Start_From = 0 Then iWtChar_Start_From = 1
                    If iWtChar_Length = 0 Then iWtChar_Length = 1

                    If bln_Is_reverse_String = True Then ReturnStr = StrReverse(ReturnStr)

                    ' Unlike the other parsers, the field is taken without a blank check, so a
                    ' blank field leaves iTmp2 empty and the reading unchanged.
                    iTmp = Mid(ReturnStr, iWtChar_Start_From, iWtChar_Length)
                    ReturnStr = ""
                    mSign = ""
                    For iCntrmSign As Integer = 0 To iTmp.Length
                        iTmp1 = Mid(iTmp, iCntrmSign + 1, 1)
                        mSign = IIf(InStr(iTmp1, "-") > 0, "-", mSign)

                        If IsNumeric(iTmp1) Or iTmp1 = "." Then
                            iTmp2 = iTmp2 & iTmp1
                        End If
                    Next

                    If Not iTmp2 = "" Then

                        If Not iTmp2 = "" Then iTmp2 = Trim(iTmp2)
                        If InStr(iTmp2, ".") = 0 Then
                            If iIsDecimalePoint And Not iTmp2 = 0 Then
                                If Len(iTmp2) < iDecimalePoint Then
                                    If iDecimalePoint - Len(iTmp2) = 1 Then iTmp2 = "0.0" & Mid(iTmp2, 1, iDecimalePoint)
                                    If iDecimalePoint - Len(iTmp2) = 2 Then iTmp2 = "0.00" & Mid(iTmp2, 1, iDecimalePoint)
                                    If iDecimalePoint - Len(iTmp2) = 3 Then iTmp2 = "0.000" & Mid(iTmp2, 1, iDecimalePoint)
                                    If iDecimalePoint - Len(iTmp2) = 4 Then iTmp2 = "0.0000" & Mid(iTmp2, 1, iDecimalePoint)
                                Else
                                    iTmp2 = Mid(iTmp2, 1, Len(iTmp2) - iDecimalePoint) & "." & Mid(iTmp2, Len(iTmp2) - iDecimalePoint + 1, iDecimalePoint)
                                End If

                            End If
                        End If

                        If InStr(iCharFormat, ".") Then
                            'Declare a double D And initialize it with a value
                            D = Double.Parse(iTmp2, Globalization.CultureInfo.InvariantCulture)

                            iNewWeigh = mSign & D.ToString(iCharFormat)

                        Else
                            iNewWeigh = mSign & CLng(iTmp2)
                        End If

                        iTmp2 = ""
                    End If

                Next
                arr = Nothing
            End If

            '************************End weigh bridge*********************
            System.Windows.Forms.Application.DoEvents()

        Catch ex1 As Exception
            ' Shows the raw text that failed, then logs it.
            MsgBox(ReturnStr)
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex1.Message, ex1.Source, BtMsgType.BtError, True)
        End Try

    End Sub
    ''' <summary>
    ''' Copies one configuration row into the fields, adds missing optional columns to
    ''' tblComPort_Setup, maps marker tokens to characters, then loads the flexy and query
    ''' sub-tables. Any exception outside the inner Try blocks aborts the rest, and later settings
    ''' keep their previous values.
    ''' </summary>
    Private Sub GetComPortValue(ByVal Ds As DataSet)
        Try
            '***************************com port*******************************************************************************
            If Ds.Tables("tbl").Rows.Count > 0 Then
                ' CLng and CInt on raw text throw on non-numeric values, which stops the load at
                ' the outer Catch.
                iPRate = CLng(Ds.Tables("tbl").Rows(0).Item("Buad_Rate").ToString)
                iPData_Bit = CLng(Ds.Tables("tbl").Rows(0).Item("Data_Bit").ToString)
                '*************************Puting Values ************************************
                iPComName = Ds.Tables("tbl").Rows(0).Item("Port_Name").ToString
                '*************************Puting Values ************************************
                iWtChar_Start_From = CInt(Ds.Tables("tbl").Rows(0).Item("Char_Start_From").ToString)
                iWtChar_Length = CInt(Ds.Tables("tbl").Rows(0).Item("Char_Len").ToString)
                iCharFormat = Ds.Tables("tbl").Rows(0).Item("sChar_Format").ToString
                ' Val reads leading digits and returns 0 for anything non-numeric, so these fields
                ' tolerate bad data. For example, "9600abc" gives 9600.
                iTotal_String_Len = CInt(Val(Ds.Tables("tbl").Rows(0).Item("Total_String_Len").ToString))
                iWeighing_Type = CInt(Val(Ds.Tables("tbl").Rows(0).Item("Weighing_Type").ToString))

                ' CBool on text accepts "True"/"False" or a number, where 0 means False.
                iIsDecimalePoint = CBool(Ds.Tables("tbl").Rows(0).Item("Is_Decimal_Point").ToString)
                iDecimalePoint = CInt(Val(Ds.Tables("tbl").Rows(0).Item("Decimal_Point_In_String").ToString))
                bln_Is_reverse_String = CBool(Ds.Tables("tbl").Rows(0).Item("Is_Reverse_String").ToString)
                sIndicator_Name = Ds.Tables("tbl").Rows(0).Item("Comp_Description").ToString
                iParity = CInt(Val(Ds.Tables("tbl").Rows(0).Item("Parity").ToString))
                iStopBits = CInt(Val(Ds.Tables("tbl").Rows(0).Item("StopBits").ToString))
                iFlow_Control = CInt(Val(Ds.Tables("tbl").Rows(0).Item("Flow_Control").ToString))

                Try
                    ' Wrapped on its own so that a missing column keeps the default of 100.
                    iTM_Interval = CInt(Val(Ds.Tables("tbl").Rows(0).Item("TM_Interval").ToString))
                Catch
                End Try
                If iTM_Interval = 0 Then
                    iTM_Interval = 100
                End If


                '****************************************************
                ' This is use for a TCP/IP Connection for getting data from ethernet based indicator
                '****************************************************

                Try
                    iIndicator_Type = 0
                    ' Reset to 0 first, so a missing Indicator_Type column means a serial link.
                    iIndicator_Type = CInt(Val(Ds.Tables("tbl").Rows(0).Item("Indicator_Type").ToString))
                Catch
                End Try
                Try
                    sIndicator_IP = Ds.Tables("tbl").Rows(0).Item("Indicator_IP").ToString
                Catch
                End Try
                Try
                    iIndicator_Port = 0
                    iIndicator_Port = CInt(Val(Ds.Tables("tbl").Rows(0).Item("Indicator_Port").ToString))
                Catch
                End Try
                ''******************************************
                Try
                    blnDtr_Enable = CBool(Ds.Tables("tbl").Rows(0).Item("Dtr_Enable").ToString)
                Catch ex As Exception

                End Try
                Try
                    ' A missing column throws here. The handler adds the column to
                    ' tblComPort_Setup (BIT for database type 0, YESNO for 1) and sets nulls to
                    ' false. The field keeps its default for this load, and the column appears on
                    ' the next load.
                    IsChar_Replace = CBool(Ds.Tables("tbl").Rows(0).Item("IsChar_Replace").ToString)
                Catch ex As Exception
                    If pDataBase_Type = 0 Then
                        clsConnection.CheckField_1("IsChar_Replace", "BIT", "tblComPort_Setup", 3)
                        clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set IsChar_Replace = " & FalseValue & "  Where IsChar_Replace Is Null ", 3, True)
                    ElseIf pDataBase_Type = 1 Then
                        clsConnection.CheckField_1("IsChar_Replace", "YESNO", "tblComPort_Setup", 3)
                        clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set IsChar_Replace = " & FalseValue & "  Where IsChar_Replace Is Null ", 3, True)
                    End If
                End Try
                Try
                    ' Same repair for the replacement strings, using nVarchar(30) or Text(30) and
                    ' filling nulls with an empty string.
                    sOldReplace_Char = Ds.Tables("tbl").Rows(0).Item("OldReplace_Char").ToString
                Catch ex As Exception
                    If pDataBase_Type = 0 Then
                        clsConnection.CheckField_1("OldReplace_Char", "nVarchar(30)", "tblComPort_Setup", 3)
                        clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set OldReplace_Char = ''  Where OldReplace_Char Is Null ", 3, True)
                    ElseIf pDataBase_Type = 1 Then
                        clsConnection.CheckField_1("OldReplace_Char", "Text(30)", "tblComPort_Setup", 3)
                        clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set OldReplace_Char = ''  Where OldReplace_Char Is Null ", 3, True)
                    End If
                End Try
                Try
                    sNewReplace_char = Ds.Tables("tbl").Rows(0).Item("NewReplace_char").ToString
                Catch ex As Exception
                    If pDataBase_Type = 0 Then
                        clsConnection.CheckField_1("NewReplace_char", "nVarchar(30)", "tblComPort_Setup", 3)
                        clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set NewReplace_char = ''  Where NewReplace_char Is Null ", 3, True)
                    ElseIf pDataBase_Type = 1 Then
                        clsConnection.CheckField_1("NewReplace_char", "Text(30)", "tblComPort_Setup", 3)
                        clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set NewReplace_char = ''  Where NewReplace_char Is Null ", 3, True)
                    End If
                End Try


                '************************************Query**********************************************************************
                Try
                    ' This flag decides whether the query sub-table is loaded below and whether
                    ' the standard serial parser sends queries.
                    blnActie_Query_Indicator = CBool(Ds.Tables("tbl").Rows(0).Item("IsQuery_Indicator").ToString)

                Catch ex As Exception
                    If pDataBase_Type = 0 Then
                        clsConnection.CheckField_1("IsQuery_Indicator", "Bit", "tblComPort_Setup", 3)
                        clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set IsQuery_Indicator = " & FalseValue & "  Where IsQuery_Indicator Is Null ", 3, True)
                    ElseIf pDataBase_Type = 1 Then
                        clsConnection.CheckField_1("IsQuery_Indicator", "YesNo", "tblComPort_Setup", 3)
                        clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set IsQuery_Indicator = " & FalseValue & "  Where IsQuery_Indicator Is Null ", 3, True)
                    End If
                End Try

                '***********************************Start Char********************************************
                iString_Start_Char = Ds.Tables("tbl").Rows(0).Item("Start_Char").ToString


                ' Named tokens become control or space characters; any other text is used
                ' literally as the marker. Option Compare Text already makes these tests
                ' case-insensitive.
                If UCase(iString_Start_Char) = UCase("New_Lf") Then
                    iString_Start_Char = vbLf
                ElseIf UCase(iString_Start_Char) = UCase("New_Cr") Then
                    iString_Start_Char = vbCr
                ElseIf UCase(iString_Start_Char) = UCase("New_CrLf") Then
                    iString_Start_Char = vbCrLf
                ElseIf UCase(iString_Start_Char) = UCase("NewLine") Then
                    iString_Start_Char = vbNewLine
                ElseIf UCase(iString_Start_Char) = UCase("NewSpace") Then
                    iString_Start_Char = " "
                ElseIf UCase(iString_Start_Char) = UCase("CrLf-To-`") Then
                    iString_Start_Char = "`"
                ElseIf UCase(iString_Start_Char) = UCase("STX") Or
                    UCase(iString_Start_Char) = UCase("ETX") Or
                    UCase(iString_Start_Char) = UCase("NAK") Or
                    UCase(iString_Start_Char) = UCase("EOT") Then
                    ' STX, ETX, NAK and EOT map to their ASCII codes 2, 3, 0x15 and 4.
                    Dim Key1 As Int16 = 2
                    If UCase(iString_Start_Char) = UCase("STX") Then Key1 = 2
                    If UCase(iString_Start_Char) = UCase("ETX") Then Key1 = 3
                    If UCase(iString_Start_Char) = UCase("NAK") Then Key1 = &H15
                    If UCase(iString_Start_Char) = UCase("EOT") Then Key1 = 4
                    Dim Y As Byte() = New Byte() {Key1}
                    ' GetChars returns a one-element Char array, which is converted to a
                    ' one-character String.
                    iString_Start_Char = System.Text.Encoding.ASCII.GetChars(Y)
                Else

                End If

                ' A blank format falls back to one that has a point, so by default readings are
                ' parsed as Double and shown with two decimals.
                If iCharFormat = "" Then
                    iCharFormat = "#######.00"
                End If

            End If
            '*********************Sub Table Filling********************************************************************
            If iWeighing_Type = 1 Then 'For Variable string length
                Try
                    ' This Exit Sub also skips the query sub-table load below.
                    If sIndicator_Name = "" Then
                        Exit Sub
                    End If
                    ' Single quotes in the name are doubled so the value stays a single SQL string
                    ' literal.
                    sQry = "Select * From tblComPort_Setup_Flexy Where Comp_Description ='" & sIndicator_Name.Replace("'", "''") & "' "
                    Dim DsSub As DataSet = New DataSet
                    DsSub = clsConnection.FillDataTable(sQry, "tblSub", DsSub, 3, True)
                    If DsSub.Tables("tblSub").Rows.Count > 0 Then
                        sEnd_Char = DsSub.Tables("tblSub").Rows(0).Item("End_Char").ToString

                        '**************End Char Part Check********************
                        iIndicator_Type_Flexy = CInt(Val(DsSub.Tables("tblSub").Rows(0).Item("Indicator_Type").ToString))
                        '********************End******************
                        If UCase(sEnd_Char) = UCase("New_Lf") Then
                            sEnd_Char = vbLf
                        ElseIf UCase(sEnd_Char) = UCase("New_Cr") Then
                            sEnd_Char = vbCr
                        ElseIf UCase(sEnd_Char) = UCase("New_CrLf") Then
                            sEnd_Char = vbCrLf
                        ElseIf UCase(sEnd_Char) = UCase("NewLine") Then
                            sEnd_Char = vbNewLine
                        ElseIf UCase(sEnd_Char) = UCase("NewSpace") Then
                            sEnd_Char = " "
                        ElseIf UCase(sEnd_Char) = UCase("CrLf-To-`") Then
                            sEnd_Char = "`"
                        ElseIf UCase(sEnd_Char) = UCase("STX") Or
                            UCase(sEnd_Char) = UCase("ETX") Or
                            UCase(sEnd_Char) = UCase("NAK") Or
                            UCase(sEnd_Char) = UCase("EOT") Then
                            Dim Key1 As Int16 = 2
                            If UCase(sEnd_Char) = UCase("STX") Then Key1 = 2
                            If UCase(sEnd_Char) = UCase("ETX") Then Key1 = 3
                            If UCase(sEnd_Char) = UCase("NAK") Then Key1 = &H15
                            If UCase(sEnd_Char) = UCase("EOT") Then Key1 = 4
                            Dim Y As Byte() = New Byte() {Key1}
                            sEnd_Char = System.Text.Encoding.ASCII.GetChars(Y)
                        Else

                        End If
                    End If
                    DsSub = Nothing
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If

            ' Loads the query texts into shared globals keyed by the indicator description. Errors
            ' are ignored, and values already held are kept.
            If blnActie_Query_Indicator = True Then
                Try
                    sQry = "Select * From tblComPort_Setup_Query Where Comp_Description ='" & sIndicator_Name.Replace("'", "''") & "' "
                    Dim DsSub As DataSet = New DataSet
                    DsSub = clsConnection.FillDataTable(sQry, "tblQry", DsSub, 3, True)
                    If DsSub.Tables("tblQry").Rows.Count > 0 Then

                        blnActie_Query_Sending_Text_For_Weight_Receive = CBool(DsSub.Tables("tblQry").Rows(0).Item("Actie_Query_Sending_Text_For_Weight_Receive").ToString)
                        sQuery_Sending_Text_For_Weight_Receive = DsSub.Tables("tblQry").Rows(0).Item("Query_Sending_Text_For_Weight_Receive").ToString
                        blnActie_Query_Sending_Text_For_Lock_Unlock_Weight = CBool(DsSub.Tables("tblQry").Rows(0).Item("Actie_Query_Sending_Text_For_Lock_Unlock_Weight").ToString)
                        sQuery_Sending_Text_For_Lock_Weight = DsSub.Tables("tblQry").Rows(0).Item("Query_Sending_Text_For_Lock_Weight").ToString
                        sQuery_Sending_Text_For_UnLock_Weight = DsSub.Tables("tblQry").Rows(0).Item("Query_Sending_Text_For_UnLock_Weight").ToString
                        sQuery_Sending_Text_For_Zero_Weight = DsSub.Tables("tblQry").Rows(0).Item("Query_Sending_Text_For_Zero_Weight").ToString
                        iQuery_Wait_After_Sending_Text = CInt(Val(DsSub.Tables("tblQry").Rows(0).Item("Query_Wait_After_Sending_Text").ToString))
                    End If

                    DsSub = Nothing
                Catch
                End Try

            End If
            '*********************Sub Table Filling********************************************************************
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    ''' <summary>
    ''' Clears every query global first, so no further commands are sent, then closes whichever link
    ''' iIndicator_Type names. The timer is stopped only when the link was open.
    ''' </summary>
    Public Sub ClosePort(Optional ByVal blnMsg As Boolean = True)
        Try

            blnActie_Query_Indicator = False
            blnActie_Query_Sending_Text_For_Weight_Receive = False
            sQuery_Sending_Text_For_Weight_Receive = ""
            blnActie_Query_Sending_Text_For_Lock_Unlock_Weight = False

            sQuery_Sending_Text_For_Lock_Weight = ""
            sQuery_Sending_Text_For_UnLock_Weight = ""
            sQuery_Sending_Text_For_Zero_Weight = ""
            sQuery_Sending_Text_For_Lock_Unloack_Zero_Weight = ""
            iQuery_Wait_After_Sending_Text = 0

            If iIndicator_Type = 0 Then
                If com1 Is Nothing Then

                    If blnMsg = True Then MsgBox("Port Not Open", MsgBoxStyle.OkOnly, sMSG_Title)
                    Exit Sub
                End If
                ' Pending input is discarded before Close, so no stale bytes remain in the driver
                ' buffer.
                If com1.IsOpen Then
                    com1.DiscardInBuffer()
                    com1.Close()
                    If blnMsg = True Then MsgBox("Close Port", MsgBoxStyle.OkOnly, sMSG_Title)
                    Tm.Enabled = False
                End If
            ElseIf iIndicator_Type = 1 Then
                If obj_tcp Is Nothing Then
                    If blnMsg = True Then MsgBox("Port Not Open", MsgBoxStyle.OkOnly, sMSG_Title)
                    Exit Sub
                End If
                If obj_tcp.Connected Then
                    ' Closing the TcpClient also releases its network stream.
                    obj_tcp.Close()
                    If blnMsg = True Then MsgBox("Close Port", MsgBoxStyle.OkOnly, sMSG_Title)
                    Tm.Enabled = False
                End If
            End If
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the text exactly as given, with no line ending added, unlike Send_Data_To_Comport. It
    ''' returns False when the port is missing or closed, or when the write fails.
    ''' </summary>
    Public Function Send_Data_String(ByVal sSenderString As String) As Boolean
        Try
            Send_Data_String = False
            If com1 Is Nothing Then
                MsgBox("Port Not Open", MsgBoxStyle.OkOnly, sMSG_Title)
                Exit Function
            End If
            If com1.IsOpen Then
                com1.Write(sSenderString)
                Send_Data_String = True
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Reports the state of the link chosen by iIndicator_Type. For any other type, the Boolean
    ''' result keeps its default of False.
    ''' </summary>
    Function IsOpen() As Boolean
        If iIndicator_Type = 0 Then
            If com1 Is Nothing Then
                IsOpen = False
            Else
                IsOpen = com1.IsOpen
            End If
        ElseIf iIndicator_Type = 1 Then
            If obj_tcp Is Nothing Then
                IsOpen = False
            Else
                IsOpen = obj_tcp.Connected
            End If
        End If
    End Function
End Class
