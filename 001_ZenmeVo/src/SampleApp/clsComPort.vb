' Reads weight readings from a serial port on a timer and publishes the latest parsed value as
' text in iNewWeigh. OpenComPort first loads port and parsing settings from the first row of a
' DataSet table through GetComPortValue. It then opens the port and starts a Windows Forms timer.
' On each tick, the configured weighing type selects either the raw-buffer frame parser or the
' line-based parser. Both parsers share the class fields for settings and scratch text, cut a
' weight field out by position, keep digits, a point and a minus sign, and format the result;
' ClosePort stops the polling and Send_Data_String writes to the same port.
Imports System.IO.Ports
Imports System.Threading
Namespace SampleApp
Public Class clsComPort

    ''' <summary>
    ''' Last text taken from the port. The bridge parser also reuses it as the current frame and
    ''' clears it once a field has been cut.
    ''' </summary>
    Private ReturnStr As String = ""
    ''' <summary>
    ''' Values match the numeric Weighing_Type setting: 0 selects the buffer-and-frame parser and 1
    ''' the line parser. Any other value makes each tick do nothing.
    ''' </summary>
    Private Enum WeighType
        WeighBridge = 0
        WeighingScale = 1
    End Enum

    Dim sQry As String
    ''' <summary>
    ''' Scratch text shared by both parsers: iTmp is the cut weight field, iTmp1 one character of
    ''' it, and iTmp2 the digits and points collected from it. Each parse resets them first.
    ''' </summary>
    Dim iTmp As String
    Dim iTmp1 As String
    Dim iTmp2 As String
    Dim iPComName As String
    Dim iPRate As Long
    Dim iPData_Bit As Long
    ''' <summary>
    ''' Character code of the separator the scale parser cuts after; Chr(10) is the line feed.
    ''' </summary>
    Dim TChar As Integer = 10
    ''' <summary>
    ''' 1-based start and length of the weight field inside a frame, as Mid takes them. Both parsers
    ''' raise a zero to 1.
    ''' </summary>
    Dim iWtChar_Start_From As Integer = 1
    Dim iWtChar_Length As Integer = 1
    Dim iCharFormat As String
    Dim iString_Start_Char As String
    ''' <summary>
    ''' Expected frame length. The bridge parser splits raw text into pieces of this size, and the
    ''' scale parser only cuts lines longer than it.
    ''' </summary>
    Dim iTotal_String_Len As Integer = 10
    Dim iWeighing_Type As Integer = 0
    ''' <summary>
    ''' When set, a reading without its own point gets one inserted iDecimalePoint digits from the
    ''' right.
    ''' </summary>
    Dim iIsDecimalePoint As Boolean = False
    Dim iDecimalePoint As Integer = 0
    ''' <summary>
    ''' When set, each bridge frame is reversed before the field is cut, so start and length count
    ''' from the frame's far end.
    ''' </summary>
    Dim bln_Is_reverse_String As Boolean = False
    ''' <summary>
    ''' Latest weight as text, sign included. It is only replaced when a frame yields at least one
    ''' digit or point, so between updates callers see the last good reading.
    ''' </summary>
    Public iNewWeigh As String
    Dim D As Double
    Private WithEvents com1 As SerialPort
    Dim txtTox As TextBox
    Public Delegate Sub myDelegate()
    ''' <summary>
    ''' Drives polling. Its Interval also becomes the port's read timeout in OpenComPort.
    ''' </summary>
    Private WithEvents Tm As System.Windows.Forms.Timer = New System.Windows.Forms.Timer
    Private Sub Tm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tm.Tick
        Application.DoEvents()
        Application.DoEvents()
        ' Disabling the timer before reading stops the DoEvents calls inside the parsers from
        ' letting another Tick start a second parse before this one finishes.
        Tm.Enabled = False
        If iWeighing_Type = WeighType.WeighBridge Then
            Call Receive_From_WeighBridge()
        ElseIf iWeighing_Type = WeighType.WeighingScale Then
            Call Receive_From_WeighScale()
        End If

        ' Re-enabled even when a parser exits early, so polling goes on until ClosePort disables
        ' it.
        Tm.Enabled = True
        Application.DoEvents()
        Application.DoEvents()
    End Sub
    Dim iBuffStrSize As Int16

    Public Sub OpenComPort(ByVal Ds As DataSet)
        Try
            ' Settings must be loaded first, because the port name, rate and data bits used on the
            ' next line come from them.
            Call GetComPortValue(Ds)

            ' Parity is fixed to none here rather than read from the settings.
            com1 = My.Computer.Ports.OpenSerialPort(iPComName, CInt(iPRate), Parity.None, CInt(iPData_Bit))
            ' A line read waits at most one timer interval.
            com1.ReadTimeout = Tm.Interval

            MsgBox("Port Open")
            ' Polling starts only after a successful open; a failure above jumps to the handler
            ' and leaves the timer off.
            Tm.Enabled = True
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
            General_Massage(" You Have To Set Comport Setting, Other Wise It Will Not Show Weight Automatically, For Setting Contact Office")
        End Try
    End Sub

    Public Sub DataReceived(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs) Handles com1.DataReceived
    End Sub

    Public Sub Receive_From_WeighBridge()
        Dim iSin As String
        Try

            Dim istrLoop As Integer
            Dim iCh_Start As Integer
            Dim sRawData As String
            iSin = ""
            If Me.com1.IsOpen = False Then
                Exit Sub
            Else

                iTmp2 = ""
                iTmp = ""
                iTmp1 = ""

                Try
                    ' ReadExisting returns whatever is buffered without waiting, and the buffer is
                    ' then emptied so the next tick sees only newer bytes. Failures here are
                    ' ignored, and ReturnStr keeps its earlier text.
                    If com1.ReceivedBytesThreshold > 0 Then
                        ReturnStr = com1.ReadExisting
                        com1.DiscardInBuffer()
                    End If
                Catch ex As Exception

                End Try

                ' A backlog over 2000 characters is dropped for this tick without parsing, so the
                ' weight keeps its last value.
                If Len(ReturnStr) > 2000 Then
                    Exit Sub
                End If

                ' Drops everything before the first start character. If there is none, InStr gives
                ' 0 and the IIf turns that into position 1, so the text is kept whole.
                If iString_Start_Char <> "" Then
                    ReturnStr = Mid(ReturnStr, IIf(InStr(ReturnStr, iString_Start_Char) = 0, 1, InStr(ReturnStr, iString_Start_Char)))
                End If
                sRawData = ReturnStr
                ' Walks the data in fixed-length frames. Example: 25 characters with a frame
                ' length of 10 give frames at 1 and 11, and the 5-character tail at 21 is skipped
                ' as incomplete. Each complete frame overwrites iNewWeigh, so the last one wins.
                If Len(sRawData) > 1 Then
                    For iCh_Start = 1 To Len(sRawData) Step iTotal_String_Len
                        ReturnStr = Mid(sRawData, iCh_Start, iTotal_String_Len)
                        If Len(ReturnStr) <> iTotal_String_Len Then
                            Continue For
                        Else
                            If iString_Start_Char <> "" Then
                                ' Out of step: sRawData is rebased at the next start character and
                                ' the frame is taken there. Setting iCh_Start to 1 makes the Next
                                ' step land on the following frame of the rebased text, and a
                                ' too-short remainder jumps to LL.
                                If Mid(ReturnStr, 1, 1) <> iString_Start_Char Then
                                    sRawData = Mid(sRawData, iCh_Start)
                                    sRawData = Mid(sRawData, IIf(InStr(sRawData, iString_Start_Char) = 0, 1, InStr(sRawData, iString_Start_Char)))
                                    ReturnStr = Mid(sRawData, 1, iTotal_String_Len)
                                    If Len(ReturnStr) <> iTotal_String_Len Then
                                        GoTo LL
                                    End If
                                    iCh_Start = 1
                                End If

                            End If


                            If iWtChar_Start_From = 0 Then
                                iWtChar_Start_From = 1
                            End If
                            If iWtChar_Length = 0 Then
                                iWtChar_Length = 1
                            End If
                            If bln_Is_reverse_String = True Then
                                ReturnStr = StrReverse(ReturnStr)
                            End If

                            ' Only a field with non-blank text replaces iTmp.
                            If Len(Trim(Mid(ReturnStr, iWtChar_Start_From, iWtChar_Length))) > 0 Then
                                iTmp = Mid(ReturnStr, iWtChar_Start_From, iWtChar_Length)
                                ReturnStr = ""
                            End If


                            iSin = ""
                            ' The loop runs one past the last character, where Mid returns an
                            ' empty string that adds nothing. Example: field "-0012.5" gives iSin
                            ' "-" and iTmp2 "0012.5". Once a minus is seen, iSin stays "-" for
                            ' that field, and spaces and letters are dropped.
                            For istrLoop = 0 To iTmp.Length
                                iTmp1 = Mid(iTmp, istrLoop + 1, 1)
                                iSin = IIf(InStr(iTmp1, "-", CompareMethod.Text) > 0, "-", iSin)
                                If IsNumeric(iTmp1) = True Or iTmp1 = "." Then
                                    iTmp2 = iTmp2 & iTmp1
                                End If
                            Next

                            If iTmp2 <> "" Then
                                If iTmp2 <> "" Then
                                    iTmp2 = Trim(iTmp2)
                                End If

                                ' Decimal insertion runs only when the digits carry no point of
                                ' their own. Comparing with 0 converts the text to a number, so an
                                ' all-zero reading such as "000" is left as it is.
                                If InStr(iTmp2, ".", CompareMethod.Text) = 0 Then
                                    If iIsDecimalePoint = True And iTmp2 <> 0 Then
                                        ' With too few digits, "0." and zeros are put in front:
                                        ' "12" with 3 places becomes "0.012" and "5" becomes
                                        ' "0.005". A gap of more than four digits is left
                                        ' unchanged.
                                        If Len(iTmp2) < iDecimalePoint Then
                                            If iDecimalePoint - Len(iTmp2) = 1 Then
                                                iTmp2 = "0.0" & Mid(iTmp2, 1, iDecimalePoint)
                                            End If

                                            If iDecimalePoint - Len(iTmp2) = 2 Then
                                                iTmp2 = "0.00" & Mid(iTmp2, 1, iDecimalePoint)
                                            End If

                                            If iDecimalePoint - Len(iTmp2) = 3 Then
                                                iTmp2 = "0.000" & Mid(iTmp2, 1, iDecimalePoint)
                                            End If

                                            If iDecimalePoint - Len(iTmp2) = 4 Then
                                                iTmp2 = "0.0000" & Mid(iTmp2, 1, iDecimalePoint)
                                            End If
                                        Else
                                            ' Splits iDecimalePoint digits from the right: "12345"
                                            ' with 2 gives "123" & "." & "45" = "123.45". An equal
                                            ' length gives ".123", which still parses.
                                            iTmp2 = Mid(iTmp2, 1, Len(iTmp2) - iDecimalePoint) & "." & Mid(iTmp2, (Len(iTmp2) - iDecimalePoint) + 1, iDecimalePoint)
                                        End If
                                    End If
                                End If

                                ' A format containing a point parses the digits with the invariant
                                ' culture and applies the custom numeric format, e.g. "123.45"
                                ' with "#######.00" gives "123.45". Without a point, CLng rounds
                                ' to a whole number. The sign is prefixed separately because the
                                ' collected digits never keep it.
                                If InStr(iCharFormat, ".", CompareMethod.Text) Then
                                    D = Double.Parse(iTmp2, Globalization.CultureInfo.InvariantCulture)
                                    iNewWeigh = iSin & D.ToString(iCharFormat)
                                Else
                                    iNewWeigh = iSin & CLng(iTmp2)
                                End If

                                iTmp2 = ""
                            End If
                        End If
LL:
                    Next
                End If

                Application.DoEvents()


            End If
        Catch ex As Exception
            MsgBox(ReturnStr)
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
            Exit Sub
        End Try
    End Sub
    Public Sub Receive_From_WeighScale()
        Dim iSin As String
        Try

            Dim istrLoop As Integer


            If com1.IsOpen = False Then
                Exit Sub
            Else
                iSin = ""
                iTmp2 = ""
                iTmp = ""
                iTmp1 = ""

                ' Blocks the UI thread until a newline arrives or one timer interval passes.
                ReturnStr = com1.ReadLine
                If ReturnStr = "" Then
                    Exit Sub
                End If
                ' Lines not longer than the frame length are not cut, so iTmp stays empty and
                ' nothing is parsed. Longer lines keep only the text after the first line feed, or
                ' the whole line when it has none.
                If Len(ReturnStr) > iTotal_String_Len Then
                    ReturnStr = Mid(ReturnStr, InStr(1, ReturnStr, Chr(TChar)) + 1, Len(ReturnStr))
                    If iWtChar_Start_From = 0 Then
                        iWtChar_Start_From = 1
                    End If
                    If iWtChar_Length = 0 Then
                        iWtChar_Length = 1
                    End If
                    If Len(Trim(Mid(ReturnStr, iWtChar_Start_From, iWtChar_Length))) > 0 Then
                        iTmp = Mid(ReturnStr, iWtChar_Start_From, iWtChar_Length)
                        ReturnStr = ""
                    End If
                End If
                iSin = ""
                For istrLoop = 0 To iTmp.Length
                    iTmp1 = Mid(iTmp, istrLoop + 1, 1)
                    iSin = IIf(InStr(iTmp1, "-", CompareMethod.Text) > 0, "-", iSin)
                    If IsNumeric(iTmp1) = True Or iTmp1 = "." Then
                        iTmp2 = iTmp2 & iTmp1
                    End If
                Next
                If iTmp2 <> "" Then
                    If iTmp2 <> "" Then
                        iTmp2 = Trim(iTmp2)
                    End If

                    If InStr(iTmp2, ".", CompareMethod.Text) = 0 Then
                        If iIsDecimalePoint = True And iTmp2 <> 0 Then
                            ' Same insertion, e.g. "12345" with 2 gives "123.45"; shorter fields get leading zeros first.
                            If Len(iTmp2) < iDecimalePoint Then iTmp2 = iTmp2.PadLeft(iDecimalePoint, "0"c)
                            iTmp2 = Mid(iTmp2, 1, Len(iTmp2) - iDecimalePoint) & "." & Mid(iTmp2, (Len(iTmp2) - iDecimalePoint) + 1, iDecimalePoint)
                        End If
                    End If

                    If InStr(iCharFormat, ".", CompareMethod.Text) Then
                        D = Double.Parse(iTmp2, Globalization.CultureInfo.InvariantCulture)
                        iNewWeigh = iSin & D.ToString(iCharFormat)
                    Else
                        iNewWeigh = iSin & CLng(iTmp2)
                    End If

                    iTmp2 = ""
                End If

                Application.DoEvents()


            End If
        Catch ex As TimeoutException
            ' No whole line within the read timeout: the weight stays as it was.
            Exit Sub
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Reads only row 0 of the table named "tbl", so an empty table leaves every setting as it was.
    ''' Val turns non-numeric text into 0, and the two flags convert from text such as "True". A
    ''' failure stops at that column, logs, and leaves the later settings unchanged.
    ''' </summary>
    Private Sub GetComPortValue(ByVal Ds As DataSet)
        Try
            If Ds.Tables("tbl").Rows.Count > 0 Then
                iPRate = CLng(Ds.Tables("tbl").Rows(0).Item("Buad_Rate").ToString)
                iPData_Bit = CLng(Ds.Tables("tbl").Rows(0).Item("Data_Bit").ToString)
                iPComName = Ds.Tables("tbl").Rows(0).Item("Port_Name").ToString
                iWtChar_Start_From = CInt(Ds.Tables("tbl").Rows(0).Item("Char_Start_From").ToString)
                iWtChar_Length = CInt(Ds.Tables("tbl").Rows(0).Item("Char_Len").ToString)
                iCharFormat = Ds.Tables("tbl").Rows(0).Item("sChar_Format").ToString
                iTotal_String_Len = Val(Ds.Tables("tbl").Rows(0).Item("Total_String_Len").ToString)
                iWeighing_Type = Val(Ds.Tables("tbl").Rows(0).Item("Weighing_Type").ToString)
                iIsDecimalePoint = Ds.Tables("tbl").Rows(0).Item("Is_Decimal_Point").ToString
                iDecimalePoint = Val(Ds.Tables("tbl").Rows(0).Item("Decimal_Point_In_String").ToString)
                bln_Is_reverse_String = Ds.Tables("tbl").Rows(0).Item("Is_Reverse_String").ToString
                iString_Start_Char = Ds.Tables("tbl").Rows(0).Item("Start_Char").ToString
                ' An empty format falls back to two fixed decimals, which also sends parsing
                ' through Double.
                If iCharFormat = "" Then
                    iCharFormat = "#######.00"
                End If
            End If
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    ''' <summary>
    ''' A port that was never opened only shows a message, and a port that is already closed returns
    ''' without touching the timer. The timer is disabled last, after the close message is
    ''' dismissed.
    ''' </summary>
    Public Sub ClosePort()
        Try
            If com1 Is Nothing Then
                MsgBox(" Port Not Open ", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If com1.IsOpen = False Then
                Exit Sub
            End If
            com1.DiscardInBuffer()
            com1.Close()

            MsgBox(" Close Port")
            Tm.Enabled = False
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    ''' <summary>
    ''' A port that was never opened makes com1.IsOpen throw; the exception is caught, so the result
    ''' is False.
    ''' </summary>
    Public Function Is_Port_Open() As Boolean
        Is_Port_Open = False
        Try
            If com1.IsOpen = True Then
                Is_Port_Open = True
            Else
                Is_Port_Open = False
            End If
        Catch ex As Exception

        End Try
        Return Is_Port_Open
    End Function
    ''' <summary>
    ''' True only when the text was written to an open port. A closed port or a write error gives
    ''' False without a message, while a port that was never opened shows one.
    ''' </summary>
    Public Function Send_Data_String(ByVal sSenderString As String) As Boolean
        Send_Data_String = False
        Try
            Send_Data_String = False
            If com1 Is Nothing Then
                MsgBox(" Port Not Open ", MsgBoxStyle.OkOnly)
                Exit Function
            End If
            If com1.IsOpen = True Then
                com1.Write(sSenderString)
                Send_Data_String = True
            End If
        Catch ex As Exception

        End Try
    End Function


End Class
End Namespace
