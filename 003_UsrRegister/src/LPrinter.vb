' Sends raw bytes, such as the printer control strings declared below, to a Windows printer
' through the winspool spooler API. An instance keeps one spooler handle. Open starts a RAW
' document and page on the printer named in ps, Print writes strings into it one byte per
' character, and Close ends the page and document and releases the handle. Calls must therefore
' run Open, then any number of Prints, then Close. The shared Send methods open, write and close a
' printer within one call and never touch the instance handle.
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Drawing.Printing
Public Class LPrinter
    ''' <summary>
    ''' Each control string is ESC followed by command characters. Print turns every character into
    ''' one byte, so these strings reach the printer exactly as built, Chr(0) included.
    ''' </summary>
    Public Const ESC As String = Chr(27)
    Public Const InitializePrinter As String = ESC & Chr(64)
    Public Const UnderLine_ON As String = ESC & Chr(45) & Chr(49) & Chr(0)
    Public Const UnderLine_Off As String = ESC & Chr(45) & Chr(48) & Chr(0)
    Public Const Bold_On As String = ESC & Chr(69) & Chr(0)
    Public Const Bold_Off As String = ESC & Chr(70) & Chr(0)
    Public Const Double_Width_On As String = ESC & Chr(87) & Chr(1)
    Public Const Double_Width_Off As String = ESC & Chr(87) & Chr(0)
    Public Const Double_Heigh_On As String = ESC & Chr(119) & Chr(1)
    Public Const Double_Height_Off As String = ESC & Chr(119) & Chr(0)
    Public Const Font_10CP As String = ESC & Chr(80) & Chr(0)
    Public Const Font_12CP As String = ESC & Chr(77) & Chr(0)
    Public Const Font_15CP As String = ESC & Chr(103) & Chr(0)
    Public Const ReverseFeed As String = ESC & Chr(106) & "Ø" & Chr(0)
    Public Const LineFeed As String = ESC & Chr(100) & Chr(1)
    Public Const NoOfColumn = ESC & Chr(81) & Chr(3)
    Public Const PrintMode_Draft As String = ESC & Chr(120) & Chr(0)
    Public Const PrintMode_Roman As String = ESC & Chr(120) & Chr(1)
    Public Const Tab As String = ChrW(9) & Chr(0)
    Public Const LF_Online As String = ChrW(10) & Chr(0)
    Public Const Font_Italic_On As String = ESC & Chr(&H34) & Chr(0)
    Public Const Font_Italic_Off As String = ESC & Chr(&H35) & Chr(0)
    ''' <summary>
    ''' Non-zero only between a successful Open and a successful Close. Open refuses to run while it
    ''' is set, and Print and Close return False without it.
    ''' </summary>
    Private HandlePrinter As IntPtr = IntPtr.Zero
    ''' <summary>
    ''' A new PrinterSettings names the system default printer until PrinterName is set.
    ''' </summary>
    Private ps As New PrinterSettings

    ''' <summary>
    ''' Laid out in field order with ANSI string pointers to match the level-1 document info that
    ''' StartDocPrinter is given. A pOutputFile of Nothing sends the job to the printer rather than
    ''' to a file.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Class DOCINFOA
        <MarshalAs(UnmanagedType.LPStr)> Public pDocName As String
        <MarshalAs(UnmanagedType.LPStr)> Public pOutputFile As String
        <MarshalAs(UnmanagedType.LPStr)> Public pDataType As String
    End Class
    <DllImport("winspool.Drv", EntryPoint:="OpenPrinterA", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> Public Shared Function OpenPrinter(<MarshalAs(UnmanagedType.LPStr)> ByVal szPrinter As String, ByRef hPrinter As IntPtr, ByVal pd As IntPtr) As Boolean
    End Function
    <DllImport("winspool.Drv", EntryPoint:="ClosePrinter", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> Public Shared Function ClosePrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function
    <DllImport("winspool.Drv", EntryPoint:="StartDocPrinterA", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> Public Shared Function StartDocPrinter(ByVal hPrinter As IntPtr, ByVal level As Int32, <[In](), MarshalAs(UnmanagedType.LPStruct)> ByVal di As DOCINFOA) As Boolean
    End Function
    <DllImport("winspool.Drv", EntryPoint:="EndDocPrinter", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> Public Shared Function EndDocPrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function
    <DllImport("winspool.Drv", EntryPoint:="StartPagePrinter", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> Public Shared Function StartPagePrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function
    <DllImport("winspool.Drv", EntryPoint:="EndPagePrinter", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> Public Shared Function EndPagePrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function
    ''' <summary>
    ''' This overload takes a string marshalled as ANSI. Print and SendBytesToPrinter use the IntPtr
    ''' overload below instead.
    ''' </summary>
    <DllImport("winspool.drv", EntryPoint:="WritePrinter", ExactSpelling:=True, SetLastError:=False, CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.StdCall)> Public Shared Function WritePrinter(ByVal hPrinter As IntPtr, _
               ByVal data As String, _
               ByVal buf As Int32, _
               ByRef pcWritten As Int32) As Boolean
    End Function
    ''' <summary>
    ''' Writes dwCount bytes from unmanaged memory, and dwWritten receives how many bytes the
    ''' spooler accepted.
    ''' </summary>
    <DllImport("winspool.drv", EntryPoint:="WritePrinter", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> Private Shared Function WritePrinter(ByVal hPrinter As IntPtr, ByVal pBytes As IntPtr, ByVal dwCount As Int32, ByRef dwWritten As Int32) As Boolean
    End Function
    Public Property PrinterName() As String
        Get
            Return ps.PrinterName
        End Get
        Set(ByVal value As String)
            ps.PrinterName = value
        End Set
    End Property
    Public Function ChoosePrinter() As Boolean
        Dim pd As New PrintDialog
        pd.PrinterSettings = ps
        Return True
    End Function
    Public Function Open(ByVal DocName As String) As Boolean
        Dim bResult As Boolean
        If HandlePrinter <> IntPtr.Zero Then Return False
        bResult = OpenPrinter(CType(ps.PrinterName.Normalize, String), HandlePrinter, IntPtr.Zero)
        If bResult = False Then
            Return False
        Else
            Dim DocInf As New DOCINFOA
            DocInf.pDocName = DocName
            DocInf.pOutputFile = Nothing
            ' RAW makes the spooler pass the bytes through unchanged instead of rendering them,
            ' which the control strings depend on.
            DocInf.pDataType = "RAW"
            bResult = StartDocPrinter(HandlePrinter, 1, DocInf)
            If bResult = False Then
                ' Closing and zeroing the handle here lets a later Open try again; otherwise the
                ' guard at its start would refuse.
                ClosePrinter(HandlePrinter)
                HandlePrinter = IntPtr.Zero
                Return False
            Else
                ' The page stays open until Close, so every Print lands on this one page.
                StartPagePrinter(HandlePrinter)
                Return True
            End If
        End If
    End Function
    Public Function Close() As Boolean
        ' The steps undo Open in reverse order. The handle is cleared only when all three succeed,
        ' so after a failed step HandlePrinter stays set and Open keeps returning False.
        If HandlePrinter = IntPtr.Zero Then Return False
        If EndPagePrinter(HandlePrinter) = False Then Return False
        If EndDocPrinter(HandlePrinter) = False Then Return False
        If ClosePrinter(HandlePrinter) = False Then Return False
        HandlePrinter = IntPtr.Zero
        Return True
    End Function
    Public Function Print(ByVal outputstring As String) As Boolean
        Dim Result As Boolean
        Dim pcWritten As Integer = 0
        If HandlePrinter = IntPtr.Zero Then Return False
        ' One byte a character (code page 1252) as the ANSI call gives on Windows; Mono's ANSI
        ' marshalling is UTF-8 and stops at the first Chr(0), which breaks the printer codes.
        Dim bytes() As Byte = System.Text.Encoding.GetEncoding(1252).GetBytes(outputstring)
        ' The bytes are copied to unmanaged memory for the IntPtr WritePrinter and freed right
        ' after the call. The return value comes only from the call's own result.
        Dim pBytes As IntPtr = Marshal.AllocCoTaskMem(bytes.Length)
        Marshal.Copy(bytes, 0, pBytes, bytes.Length)
        Result = WritePrinter(HandlePrinter, pBytes, bytes.Length, pcWritten)
        Marshal.FreeCoTaskMem(pBytes)
        If Result = 0 Then Return False Else Return True
    End Function
    Public Overloads Shared Function SendBytesToPrinter(ByVal szPrinterName As String, ByVal pBytes As IntPtr, ByVal dwCount As Int32) As Boolean
        ' Works with a local handle and leaves any instance's HandlePrinter alone. The caller
        ' allocates and frees pBytes.
        Dim hPrinter As New IntPtr(0)
        Dim dwError As Int32, dwWritten As Int32 = 0
        Dim di As New DOCINFOA()
        Dim bSuccess As Boolean = False

        di.pDocName = "My C#.NET RAW Document"
        di.pDataType = "RAW"

        Try

            ' Each End or Close call runs only when its matching Open or Start succeeded, so a
            ' failure part way through still releases whatever was acquired.
            If (OpenPrinter(szPrinterName.Normalize(), hPrinter, IntPtr.Zero)) Then
                If (StartDocPrinter(hPrinter, 1, di)) Then

                    If (StartPagePrinter(hPrinter)) Then
                        bSuccess = CBool(WritePrinter(hPrinter, pBytes, dwCount, dwWritten))
                        EndPagePrinter(hPrinter)
                    End If

                    EndDocPrinter(hPrinter)
                End If

                ClosePrinter(hPrinter)
            End If
        Catch ex As Exception
            ' An exception shows a message box, and the method then returns False unless the write
            ' had already succeeded.
            MsgBox("error")
        End Try


        If ((bSuccess) = False) Then
            dwError = Marshal.GetLastWin32Error()
        End If

        Return bSuccess
    End Function


    Public Shared Function SendFileToPrinter(ByVal szPrinterName As String, szFileName As String) As Boolean
        ' The file is opened outside any handler, so a missing or locked file raises to the caller
        ' instead of returning False.
        Dim fs As New FileStream(szFileName, FileMode.Open, FileAccess.Read)
        Dim br As New BinaryReader(fs)
        Dim bytes As Byte() = New Byte(fs.Length - 1) {}
        Dim bSuccess As Boolean = False
        Dim pUnmanagedBytes As IntPtr = New IntPtr(0)

        ' Convert.ToInt32 raises OverflowException for a file longer than Int32.MaxValue bytes.
        ' Otherwise the whole file is read into memory, copied to unmanaged memory, and freed
        ' after sending.
        Dim nLength As Int32 = Convert.ToInt32(fs.Length)
        bytes = br.ReadBytes(nLength)
        br.Close()
        pUnmanagedBytes = Marshal.AllocCoTaskMem(nLength)
        Marshal.Copy(bytes, 0, pUnmanagedBytes, nLength)
        bSuccess = SendBytesToPrinter(szPrinterName, pUnmanagedBytes, nLength)
        Marshal.FreeCoTaskMem(pUnmanagedBytes)
        Return bSuccess
    End Function

    Public Shared Function SendStringToPrinter(ByVal szPrinterName As String, szString As String) As Boolean
        Dim nLength As Integer
        Dim pBytes As IntPtr
        Dim bSuccess As Boolean = False

        ' The count is in characters, so the terminating null that StringToCoTaskMemAnsi appends
        ' is not sent. The count equals the byte count only when the system ANSI code page uses
        ' one byte per character.
        nLength = szString.Length
        pBytes = Marshal.StringToCoTaskMemAnsi(szString)
        bSuccess = SendBytesToPrinter(szPrinterName, pBytes, nLength)
        Marshal.FreeCoTaskMem(pBytes)
        Return bSuccess
    End Function
End Class
