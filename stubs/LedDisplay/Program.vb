' LedDisplay — a stand-in for the LED display board (a device) that the weighbridge program drives
' through clsLED_Dislay, for trying and testing where no board can be had. It shows nothing.
'
' What it does: opens one end of a PTY pair made by socat and records what arrives there. A frame
' "%{<address>-LN<n><text of 25 characters>}!" sets line n of the board at that address; each one is
' appended to the record file as "<time> <address> L<n> |<text>|", and the board's lines are kept in
' <record file>.state (one "<address> L<n> |<text>|" per line, the last text of each line). Bytes
' outside a frame (clsLED_Dislay.Write_Data) are recorded as "<time> raw |<bytes>|".
'
' Start (the program opens COM<n> in its working folder, the LED_Display_Comport setting):
'   socat pty,raw,echo=0,link=$WB_RUN/led_app pty,raw,echo=0,link=$WB_RUN/led_dev &
'   ln -sf $WB_RUN/led_app <program's working folder>/COM4
'   mono stubs/LedDisplay/bin/Debug/LedDisplay.exe --device $WB_RUN/led_dev --record $WB_RUN/led_display.txt
' Mono's SerialPort needs stubs/PtySerial (LD_PRELOAD) to open a PTY.
Imports System.IO
Imports System.Threading

Public Module Program

    Private sRecord As String = "led_display.txt"
    Private ReadOnly dLines As New SortedDictionary(Of String, String)(StringComparer.Ordinal)

    Public Function Main(args As String()) As Integer
        Dim sDevice As String = ""
        For i = 0 To args.Length - 1
            Select Case args(i).ToLowerInvariant()
                Case "--device" : sDevice = args(i + 1) : i += 1
                Case "--record" : sRecord = args(i + 1) : i += 1
                Case "--help", "-h"
                    Console.WriteLine("LedDisplay stand-in: LedDisplay.exe --device <pty> [--record <file>]")
                    Return 0
            End Select
        Next
        If sDevice = "" Then Console.Error.WriteLine("--device <pty> is needed.") : Return 1
        Dim oPort As New FileStream(sDevice, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        Console.WriteLine("LED display stand-in on " & sDevice & ", record " & Path.GetFullPath(sRecord))

        Dim sIn As New StringBuilder()
        Dim aBuf(255) As Byte
        Do
            Dim n As Integer = oPort.Read(aBuf, 0, aBuf.Length)
            If n <= 0 Then Thread.Sleep(50) : Continue Do
            sIn.Append(Encoding.ASCII.GetString(aBuf, 0, n))
            Take_Frames(sIn)
        Loop
    End Function

    ''' <summary>
    ''' Records every whole frame in sIn and what stands before it; an unfinished frame stays for the
    ''' next read.
    ''' </summary>
    Private Sub Take_Frames(sIn As StringBuilder)
        Do
            Dim s As String = sIn.ToString()
            Dim iStart As Integer = s.IndexOf("%{", StringComparison.Ordinal)
            If iStart < 0 Then
                ' No frame begins here; a lone "%" at the end may be the start of one.
                Dim iKeep As Integer = If(s.EndsWith("%"), 1, 0)
                If s.Length > iKeep Then Record("raw |" & s.Substring(0, s.Length - iKeep) & "|")
                sIn.Remove(0, s.Length - iKeep)
                Exit Sub
            End If
            If iStart > 0 Then Record("raw |" & s.Substring(0, iStart) & "|") : sIn.Remove(0, iStart) : Continue Do
            Dim iEnd As Integer = s.IndexOf("}!", StringComparison.Ordinal)
            If iEnd < 0 Then Exit Sub
            Dim sBody As String = s.Substring(2, iEnd - 2)
            sIn.Remove(0, iEnd + 2)
            Dim iLn As Integer = sBody.IndexOf("-LN", StringComparison.Ordinal)
            If iLn < 0 OrElse sBody.Length < iLn + 4 Then Record("bad |%{" & sBody & "}!|") : Continue Do
            Dim sAddress As String = sBody.Substring(0, iLn)
            Dim sLine As String = "L" & sBody.Substring(iLn + 3, 1)
            Dim sText As String = sBody.Substring(iLn + 4)
            Record(sAddress & " " & sLine & " |" & sText & "|")
            dLines(sAddress & " " & sLine) = sText
            Dim sb As New StringBuilder()
            For Each kv In dLines
                sb.Append(kv.Key).Append(" |").Append(kv.Value).Append("|").AppendLine()
            Next
            File.WriteAllText(sRecord & ".state", sb.ToString())
        Loop
    End Sub

    Private Sub Record(s As String)
        Dim sLine As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff") & " " & s
        File.AppendAllText(sRecord, sLine & Environment.NewLine)
        Console.WriteLine(sLine)
    End Sub

End Module
