' Signs the executable in the application's startup folder with a certificate loaded from a PFX
' file beside it, using the Cryptui.dll signing wizard with no UI. Assigning_Certificate puts the
' file path and the certificate's native handle into a CRYPTUI_WIZ_DIGITAL_SIGN_INFO and calls
' CryptUIWizDigitalSign. It then reads the returned CRYPTUI_WIZ_DIGITAL_SIGN_CONTEXT to copy the
' signature blob and frees that context. Errors are shown in a message box and returned as False,
' not thrown.
Imports System
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates

Public Class clsAssign_Certificate


    
    ''' <summary>
    ''' The native flag values are all 1; each is passed where the wizard expects its own flag,
    ''' selecting silent mode, a file subject and a certificate-context signer.
    ''' </summary>
    Public Const CRYPTUI_WIZ_NO_UI As Integer = &H1
    Public Const CRYPTUI_WIZ_DIGITAL_SIGN_SUBJECT_FILE As Integer = &H1
    Public Const CRYPTUI_WIZ_DIGITAL_SIGN_CERT As Integer = &H1

    <DllImport("Cryptui.dll", EntryPoint:="CryptUIWizDigitalSign", CharSet:=CharSet.Unicode,
                    SetLastError:=True)> _
    Public Shared Function CryptUIWizDigitalSign(ByVal dwFlags As Integer, ByVal hwndParent As IntPtr,
        ByVal pwszWizardTitle As String, ByRef pDigitalSignInfo As CRYPTUI_WIZ_DIGITAL_SIGN_INFO,
        ByRef ppSignContext As IntPtr) As Boolean
    End Function
    <DllImport("Cryptui.dll", EntryPoint:="CryptUIWizFreeDigitalSignContext", CharSet:=CharSet.Auto,
                    SetLastError:=True)> _
    Public Shared Function CryptUIWizFreeDigitalSignContext(ByVal pSignContext As IntPtr) As Boolean
    End Function

    <StructLayout(LayoutKind.Sequential)> _
    Public Structure CRYPTUI_WIZ_DIGITAL_SIGN_CONTEXT
        Public dwSize As Integer
        Public cbBlob As Integer
        Public pbBlob As IntPtr
    End Structure

    <StructLayout(LayoutKind.Sequential)> _
    Public Structure CRYPTUI_WIZ_DIGITAL_SIGN_INFO
        Public dwSize As Integer
        Public dwSubjectChoice As Integer
        <MarshalAs(UnmanagedType.LPWStr)> Public pwszFileName As String
        Public dwSigningCertChoice As Integer
        Public pSigningCertContext As IntPtr
        Public pwszTimestampURL As String
        Public dwAdditionalCertChoice As Integer
        Public pSignExtInfo As IntPtr
    End Structure

    Public Function Assigning_Certificate() As Boolean
        Dim returnValue As Boolean = False
        Dim FILE_DIRECTORY As String = "" + Application.StartupPath + "\Weighing Management.exe"
        Try
            'Create certificate Instance
            Dim x As New X509Certificate2("" + Application.StartupPath + "\ZenmeVo.pfx", "PFX_PASSWORD_PLACEHOLDER")
            ' The handle is the native certificate context that the wizard signs with.
            Dim pCertHandle As IntPtr = x.Handle

            'Assign value to certificate 
            Dim wizInfo As CRYPTUI_WIZ_DIGITAL_SIGN_INFO = Nothing
            ' The native side checks dwSize, so it must hold the marshaled size of the structure.
            wizInfo.dwSize = Marshal.SizeOf(wizInfo)
            wizInfo.dwSubjectChoice = CRYPTUI_WIZ_DIGITAL_SIGN_SUBJECT_FILE
            wizInfo.pwszFileName = FILE_DIRECTORY ' provide filename to be signed
            wizInfo.dwSigningCertChoice = CRYPTUI_WIZ_DIGITAL_SIGN_CERT
            wizInfo.pSigningCertContext = pCertHandle
            ' With no timestamp URL, the signature carries no timestamp.
            wizInfo.pwszTimestampURL = Nothing
            wizInfo.dwAdditionalCertChoice = 0
            wizInfo.pSignExtInfo = IntPtr.Zero

            ' Sign the file and get the signature
            Dim pSignContext As IntPtr
            Dim wizContext As CRYPTUI_WIZ_DIGITAL_SIGN_CONTEXT
            ' No window handle or title is needed because the no-UI flag suppresses the wizard
            ' pages.
            If Not CryptUIWizDigitalSign(CRYPTUI_WIZ_NO_UI, IntPtr.Zero, Nothing, wizInfo, pSignContext) Then
                Throw New Win32Exception(Marshal.GetLastWin32Error(), "CryptUIWizDigitalSign")
            End If
            ' Keeps the certificate object reachable until the native call has returned, so its
            ' handle stays valid.
            GC.KeepAlive(x)
            ' The context is allocated by the native code and holds the signature blob; it must be
            ' read before it is freed.
            wizContext = Marshal.PtrToStructure(pSignContext, GetType(CRYPTUI_WIZ_DIGITAL_SIGN_CONTEXT))
            Dim bytes(wizContext.cbBlob) As Byte
            Marshal.Copy(wizContext.pbBlob, bytes, 0, wizContext.cbBlob)
            ' Freeing comes after the copy because pbBlob points into memory owned by this
            ' context.
            If Not CryptUIWizFreeDigitalSignContext(pSignContext) Then
                Throw New Win32Exception(Marshal.GetLastWin32Error(), "CryptUIWizFreeDigitalSignContext")
            End If
            Console.WriteLine("Soldetro Solution Certificate Assign Successfully!!!")
            returnValue = True
        Catch ex As Win32Exception
            ' A native failure shows the API name and its Win32 error code. Other errors, such as
            ' an unreadable PFX file, go to the general handler, and False is returned.
            MsgBox(ex.Message + " error#" + ex.NativeErrorCode.ToString)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return returnValue
    End Function

End Class
