' Drives a serial-connected barrier through a SerialPort. OpenComPort must run first: it loads
' port and parsing settings from the first row of table "tbl" in a DataSet, then opens Com1. The
' command methods write fixed byte frames that begin with 170, 85. Get_Status_Of_BGI_Barrier sends
' a status frame and polls Read_BGI_Barrier_Status until it gets a reply whose first byte is 170.
' Waiting is done by busy loops of Application.DoEvents, so timing depends on the machine and the
' UI keeps processing messages. ClosePort discards unread input and closes the port. Most failures
' are logged through ErrorLogWrite rather than thrown to the caller.
Option Compare Text
Imports System
Imports System.Windows.Forms
Imports System.IO.Ports

Public Class clsBarrier
    Dim Com1 As SerialPort
    ''' <summary>
    ''' Read only by the error path in Read_BGI_Barrier_Status, where it is shown in a message box.
    ''' Nothing in the class assigns it, so it stays "".
    ''' </summary>
    Dim ReturnStr As String = ""

    Private iTmp As String
    Private iTmp1 As String
    Private iTmp2 As String

    Private iPComName As String
    Private iPRate As Long
    Private iPData_Bit As Long
    Private iParity As Integer
    Private iStopBits As Integer
    Private iFlow_Control As Integer
    ''' <summary>
    ''' Default of 100, which GetComPortValue restores whenever the configured value comes out as 0.
    ''' </summary>
    Private iTM_Interval As Integer = 100
    Private TChar As Integer = 10

    Private iWtChar_Start_From As Integer = 1
    Private iWtChar_Length As Integer = 1
    Private iCharFormat As String
    Private iString_Start_Char As String
    Private iTotal_String_Len As Integer = 10
    Private iWeighing_Type As Integer = 0

    Private iIsDecimalePoint As Boolean = False
    Private iDecimalePoint As Integer = 0
    Private bln_Is_reverse_String As Boolean = False

    Public Sub New()
        Call Check_Developer_License()
    End Sub

    ''' <summary>
    ''' GetComPortValue must fill the port fields first. If "tbl" has no rows, the previous or
    ''' default field values are used, and iPComName stays Nothing on a first call, so the open
    ''' fails and the error is logged.
    ''' </summary>
    Public Sub OpenComPort(ByVal Ds As DataSet, Optional ByVal blnMsg As Boolean = True)
        Try

            GetComPortValue(Ds)
            ' OpenSerialPort returns a port that is already open. The Integer parity and stop-bit
            ' values convert implicitly to their enums, so out-of-range settings fail here and are
            ' logged.
            Com1 = My.Computer.Ports.OpenSerialPort(iPComName, CInt(iPRate), iParity, CInt(iPData_Bit), iStopBits)

            If blnMsg = True Then
                MsgBox("Port Open", , sMSG_Title)
            End If
            ' Handshake is applied after the port is opened and after the optional message box has
            ' been closed.
            Com1.Handshake = iFlow_Control

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, System.Reflection.MethodInfo.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Reads only row 0, and only when the table has at least one row. Column names must match
    ''' exactly as written, including "Buad_Rate". Any conversion failure stops the remaining
    ''' assignments and is logged, so later fields keep their old values.
    ''' </summary>
    Private Sub GetComPortValue(ByVal Ds As DataSet)
        Try
            If (Ds.Tables("tbl").Rows.Count > 0) Then
                iPRate = CLng(Ds.Tables("tbl").Rows(0).Item("Buad_Rate").ToString)
                iPData_Bit = CLng(Ds.Tables("tbl").Rows(0).Item("Data_Bit").ToString)
                iPComName = CStr(Ds.Tables("tbl").Rows(0).Item("Port_Name").ToString)


                iWtChar_Start_From = CInt(Ds.Tables("tbl").Rows(0).Item("Char_Start_From").ToString)
                iWtChar_Length = CInt(Ds.Tables("tbl").Rows(0).Item("Char_Len").ToString)

                iCharFormat = Ds.Tables("tbl").Rows(0).Item("sChar_Format").ToString
                ' Val reads the leading number of the text and ignores the rest, so "12abc" gives
                ' 12 and "" gives 0. CInt and CLng above throw on text like that.
                iTotal_String_Len = Val(Ds.Tables("tbl").Rows(0).Item("Total_String_Len").ToString)
                iWeighing_Type = Val(Ds.Tables("tbl").Rows(0).Item("Weighing_Type").ToString)
                iIsDecimalePoint = CBool(Ds.Tables("tbl").Rows(0).Item("Is_Decimal_Point").ToString)
                iDecimalePoint = Val(Ds.Tables("tbl").Rows(0).Item("Decimal_Point_In_String").ToString)
                bln_Is_reverse_String = CBool(Ds.Tables("tbl").Rows(0).Item("Is_Reverse_String").ToString)
                iParity = Val(Ds.Tables("tbl").Rows(0).Item("Parity").ToString)
                iStopBits = Val(Ds.Tables("tbl").Rows(0).Item("StopBits").ToString)
                iFlow_Control = Val(Ds.Tables("tbl").Rows(0).Item("Flow_Control").ToString)
                ' Has its own Try so that a missing or bad TM_Interval column does not abort the
                ' whole load; the previous value is kept instead.
                Try
                    iTM_Interval = Val(Ds.Tables("tbl").Rows(0).Item("TM_Interval").ToString)
                Catch ex As Exception

                End Try
                If iTM_Interval = 0 Then iTM_Interval = 100

                iString_Start_Char = Ds.Tables("tbl").Rows(0).Item("Start_Char").ToString
                ' Named tokens are matched without regard to case and replaced with the real
                ' characters; for example "new_crlf" becomes CR followed by LF. Any other text is
                ' used literally as the start string.
                If UCase(iString_Start_Char) = UCase("New_Lf") Then
                    iString_Start_Char = Chr(10)
                ElseIf UCase(iString_Start_Char) = UCase("New_Cr") Then
                    iString_Start_Char = Chr(13)
                ElseIf UCase(iString_Start_Char) = UCase("New_CrLf") Then
                    iString_Start_Char = Chr(13) & Chr(10)
                ElseIf UCase(iString_Start_Char) = UCase("NewLine") Then
                    iString_Start_Char = Chr(13) & Chr(10)
                ElseIf UCase(iString_Start_Char) = UCase("NewSpace") Then
                    iString_Start_Char = " "
                End If
                ' An empty format string defaults to "#######.00", which gives two decimal places.
                If iCharFormat = "" Then
                    iCharFormat = "#######.00"
                End If
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub


    ''' <summary>
    ''' Being called when no port object exists is reported (when blnMsg is set) but is not an
    ''' error. An existing port that is already closed is left alone with no message.
    ''' </summary>
    Public Sub ClosePort(Optional ByVal blnMsg As Boolean = True)
        Try
            If Com1 Is Nothing Then
                If blnMsg = True Then
                    MsgBox("Port Not Open", , sMSG_Title)
                End If


                Exit Sub
            End If
            If Com1.IsOpen = True Then
                ' Unread input is dropped before closing, so bytes still waiting in the buffer are
                ' lost.
                Com1.DiscardInBuffer()
                Com1.Close()

                If blnMsg = True Then
                    MsgBox("Close Port", , sMSG_Title)
                End If
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only after a completed write. If Com1 is Nothing a message is shown. If the
    ''' port is closed, or the write throws, the method quietly returns False.
    ''' </summary>
    Private Function Send_Data_Byte(ByVal bt As Byte()) As Boolean
        Send_Data_Byte = False

        Try
            If Com1 Is Nothing Then
                MsgBox("Port Not Open", , sMSG_Title)
                Exit Function
            End If
            If Com1.IsOpen = True Then
                Com1.Write(bt, 0, bt.Length)
                Send_Data_Byte = True
            End If
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Same contract as Send_Data_Byte, but writes the text using the port's encoding.
    ''' </summary>
    Public Function Send_Data_String(ByVal sSenderString As String) As Boolean
        Send_Data_String = False
        Try
            If Com1 Is Nothing Then
                MsgBox("Port Not Open", , sMSG_Title)
                Exit Function
            End If
            If Com1.IsOpen = True Then
                Com1.Write(sSenderString)
                Send_Data_String = True
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns False rather than throwing when no port object has been created yet.
    ''' </summary>
    Public Function IsOpen() As Boolean
        If Com1 Is Nothing Then
            IsOpen = False
            Exit Function
        End If
        IsOpen = Com1.IsOpen

    End Function

    ''' <summary>
    ''' Returns the received bytes only when the first one is 170; in every other case it returns
    ''' Nothing. The Wait(100000) call before reading gives the device time to reply.
    ''' </summary>
    Public Function Read_BGI_Barrier_Status() As Byte()
        Try
            Dim strData As String = ""
            Dim iCharString As String = ""

            Dim i As Integer
            Call Wait(100000)

            If Com1.IsOpen = False Then
                Exit Function
            End If
            Try

                If (Com1.ReceivedBytesThreshold > 0) Then
                    Dim bt(), ibt As Byte
                    i = 0
                    ' The array is sized from the bytes available at this moment. If nothing has
                    ' arrived, bt has no elements and bt(0) below throws; the inner Catch handles
                    ' that and the method returns Nothing. Bytes that arrive after sizing are
                    ' still read, but the store fails and they are dropped.
                    ReDim bt(Com1.BytesToRead - 1)
                    While (Com1.BytesToRead > 0)
                        Try
                            ibt = CByte(Com1.ReadByte())
                            bt(i) = ibt
                            i = i + 1
                        Catch ex As Exception
                        End Try
                    End While
                    If bt(0) = 170 Then
                        Read_BGI_Barrier_Status = bt
                        Exit Function
                    End If

                End If

            Catch ex As Exception
            End Try
            Application.DoEvents()
            Exit Function
        Catch ex As Exception
            ' Also reached when Com1 is Nothing, because Com1.IsOpen throws a
            ' NullReferenceException.
            MsgBox(ReturnStr, , sMSG_Title)
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)

        End Try

    End Function
    ''' <summary>
    ''' Calls DoEvents iNo + 1 times, so the delay depends on CPU speed and message load rather than
    ''' on a fixed time, and UI events can run re-entrantly during the wait.
    ''' </summary>
    Public Sub Wait(ByVal iNo As Integer)
        Try
            Dim i As Integer
            For i = 0 To iNo
                Application.DoEvents()
            Next
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        End Try

    End Sub

    ''' <summary>
    ''' Open, Close and Stop return True whenever the write was attempted on an open port, even if
    ''' Send_Data_Byte reported False. When Com1 is Nothing, the exception is logged and they return
    ''' False.
    ''' </summary>
    Public Function Open_BGI_Barrier() As Boolean
        Open_BGI_Barrier = False
        Try
            If Com1.IsOpen = False Then
                Exit Function
            End If
            ' Bounds 0 to 5 give six bytes. Only indexes 0 to 4 are set, so the frame sent also
            ' ends with a zero byte.
            Dim bt(5) As Byte
            bt(0) = 170
            bt(1) = 85
            bt(2) = 1
            bt(3) = 1
            bt(4) = 2
            Send_Data_Byte(bt)
            Erase bt
            Open_BGI_Barrier = True


        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        End Try

    End Function

    Public Function Close_BGI_Barrier() As Boolean
        Close_BGI_Barrier = False
        Try
            If Com1.IsOpen = False Then
                Exit Function
            End If
            ' Same frame layout as Open_BGI_Barrier; only bytes 2 and 4 differ.
            Dim bt(5) As Byte
            bt(0) = 170
            bt(1) = 85
            bt(2) = 3
            bt(3) = 1
            bt(4) = 4
            Send_Data_Byte(bt)
            Erase bt
            Close_BGI_Barrier = True


        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        End Try

    End Function

    Public Function Stop_BGI_Barrier() As Boolean
        Stop_BGI_Barrier = False
        Try
            If Com1.IsOpen = False Then
                Exit Function
            End If
            ' Again only bytes 2 and 4 differ from the other command frames.
            Dim bt(5) As Byte
            bt(0) = 170
            bt(1) = 85
            bt(2) = 2
            bt(3) = 1
            bt(4) = 3
            Send_Data_Byte(bt)
            Erase bt
            Stop_BGI_Barrier = True


        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        End Try

    End Function

    ''' <summary>
    ''' Sends the status frame and reads one reply per pass. It stops when byte 3 of a reply is 1
    ''' ("Opend") or 2 ("Closed"). Replies shorter than four bytes, or with any other value, leave
    ''' "" and the loop retries.
    ''' </summary>
    Public Function Get_Status_Of_BGI_Barrier() As String
        Get_Status_Of_BGI_Barrier = ""
        Dim i As Integer = 0
        Try


            Do
                Dim bt() As Byte
                If Com1.IsOpen = True Then
                    Dim bt1(5) As Byte
                    bt1(0) = 170
                    bt1(1) = 85
                    bt1(2) = 4
                    bt1(3) = 1
                    bt1(4) = 5
                    Send_Data_Byte(bt1)
                    Erase bt1
                End If
                bt = Read_BGI_Barrier_Status()
                If Not bt Is Nothing Then
                    Dim jx As Integer
                    For jx = 0 To bt.Length - 1
                        If jx = 3 Then
                            Get_Status_Of_BGI_Barrier = IIf(bt(jx) = 1, "Opend", IIf(bt(jx) = 2, "Closed", ""))
                        End If
                    Next

                End If
                If Not Get_Status_Of_BGI_Barrier = "" Then
                    Exit Do
                End If
                ' The check runs before the increment, so passes run for i = 0 through 6: up to
                ' seven requests, with a Wait(20000) between them. The result is "" if none of
                ' them succeeds.
                If i > 5 Then
                    Exit Do
                End If
                i = i + 1
                Call Wait(20000)
            Loop

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Function

End Class
