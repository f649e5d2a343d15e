Imports System.IO
Imports System.Net
Imports System.Runtime.InteropServices
Imports UsrRegister

Namespace ZenmeVo
''' <summary>
''' The CCTV device calls: the DVR network SDK (HCNetSDK.dll, NET_DVR_* functions) for DVR login,
''' live preview and snapshots, and HTTP snapshots for IP cameras. ModCCTV logs in and out through
''' it; the weighment entry previews and takes the pictures stored with a ticket.
''' </summary>
Public Class clsCCTV

#Region "DVR SDK"
    Private Const SDK_DLL As String = "HCNetSDK.dll"

    ''' <summary>
    ''' Sequential layout makes the fields marshal in their declared order, so the structure lines
    ''' up with the record that NET_DVR_Login_V30 fills in through its ByRef argument.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Public Structure NET_DVR_DEVICEINFO_V30
        ''' <summary>
        ''' ByValArray with SizeConst embeds the arrays inline at a fixed length (48 bytes here, 24
        ''' for byRes1) instead of passing them as pointers.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=48)>
        Public sSerialNumber As Byte()
        Public byAlarmInPortNum As Byte
        Public byAlarmOutPortNum As Byte
        Public byDiskNum As Byte
        Public byDVRType As Byte
        Public byChanNum As Byte
        Public byStartChan As Byte
        Public byAudioChanNum As Byte
        Public byIPChanNum As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=24)>
        Public byRes1 As Byte()
    End Structure

    <StructLayout(LayoutKind.Sequential)>
    Public Structure NET_DVR_CLIENTINFO
        Public lChannel As Integer
        Public lLinkMode As Integer
        Public hPlayWnd As IntPtr
        ''' <summary>
        ''' Marshalled as a pointer to an ANSI string; Preview_Video passes an empty string.
        ''' </summary>
        <MarshalAs(UnmanagedType.LPStr)>
        Public sMultiCastIP As String
        Public byProtoType As Byte
        ''' <summary>
        ''' Preview_Video sets this to a 3-byte array (New Byte(2)), matching SizeConst.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=3)>
        Public byRes As Byte()
    End Structure

    <StructLayout(LayoutKind.Sequential)>
    Public Structure NET_DVR_JPEGPARA
        Public wPicSize As UShort
        Public wPicQuality As UShort
    End Structure

    <DllImport(SDK_DLL)>
    Public Shared Function NET_DVR_Init() As Boolean
    End Function

    <DllImport(SDK_DLL)>
    Public Shared Function NET_DVR_Cleanup() As Boolean
    End Function

    <DllImport(SDK_DLL)>
    Public Shared Function NET_DVR_GetLastError() As Integer
    End Function

    ''' <summary>
    ''' The returned login ID is kept per camera; the rest of the class treats a negative value as
    ''' not logged in and skips that camera.
    ''' </summary>
    <DllImport(SDK_DLL, CharSet:=CharSet.Ansi)>
    Public Shared Function NET_DVR_Login_V30(ByVal sDVRIP As String, ByVal wDVRPort As Integer, ByVal sUserName As String, ByVal sPassword As String, ByRef lpDeviceInfo As NET_DVR_DEVICEINFO_V30) As Integer
    End Function

    <DllImport(SDK_DLL)>
    Public Shared Function NET_DVR_Logout_V30(ByVal lUserID As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Preview_Video passes IntPtr.Zero for the data callback, so the only output is the window
    ''' handle in lpClientInfo.hPlayWnd. The returned play handle is negative on failure.
    ''' </summary>
    <DllImport(SDK_DLL, CharSet:=CharSet.Ansi)>
    Public Shared Function NET_DVR_RealPlay_V30(ByVal iUserID As Integer, ByRef lpClientInfo As NET_DVR_CLIENTINFO, ByVal fRealDataCallBack_V30 As IntPtr, ByVal pUser As IntPtr, ByVal bBlocked As UInteger) As Integer
    End Function

    <DllImport(SDK_DLL)>
    Public Shared Function NET_DVR_StopRealPlay(ByVal iRealHandle As Integer) As Boolean
    End Function

    <DllImport(SDK_DLL, CharSet:=CharSet.Ansi)>
    Public Shared Function NET_DVR_CaptureJPEGPicture(ByVal lUserID As Integer, ByVal lChannel As Integer, ByRef lpJpegPara As NET_DVR_JPEGPARA, ByVal sPicFileName As String) As Boolean
    End Function
#End Region

    ''' <summary>
    ''' Maps camera 1 to 3 to its own login ID; any other number, such as 0 or 5, falls to camera 4.
    ''' Camera_Chanel_No and Camera_Active follow the same mapping, so all three always describe the
    ''' same camera.
    ''' </summary>
    Private Shared Function Camera_User_ID(ByVal iCam As Integer) As Integer
        Select Case iCam
            Case 1 : Return m_lUserID
            Case 2 : Return m_lUserID_2
            Case 3 : Return m_lUserID_3
            Case Else : Return m_lUserID_4
        End Select
    End Function

    Private Shared Function Camera_Chanel_No(ByVal iCam As Integer) As Integer
        Select Case iCam
            Case 1 : Return iChanel_No_1
            Case 2 : Return iChanel_No_2
            Case 3 : Return iChanel_No_3
            Case Else : Return iChanel_No_4
        End Select
    End Function

    Private Shared Function Camera_Active(ByVal iCam As Integer) As Boolean
        Select Case iCam
            Case 1 : Return bln_Active_First_Camera
            Case 2 : Return bln_Active_Second_Camera
            Case 3 : Return bln_Active_Third_Camera
            Case Else : Return bln_Active_Four_Camera
        End Select
    End Function

    ''' <summary>
    ''' Starts the live view of every active camera in its picture box; the play handles go to
    ''' m_lRealHandle_1 to 4, which Stop_Preview and Capture_Picture use.
    ''' </summary>
    Public Shared Sub Preview_Video(ByVal Pic_Prev1 As PictureBox, ByVal Pic_Prev2 As PictureBox, ByVal Pic_Prev3 As PictureBox, ByVal Pic_Prev4 As PictureBox, ByVal iMDI_Statusbar As StatusStrip)
        Try
            Dim arrPic() As PictureBox = {Pic_Prev1, Pic_Prev2, Pic_Prev3, Pic_Prev4}
            ' Every slot starts at -1, so a camera that is inactive, not logged in or failed to
            ' start ends with -1, which Stop_Preview treats as nothing to stop.
            Dim arrHandle() As Integer = {-1, -1, -1, -1}
            Dim sMsg As String = ""
            For iCam As Integer = 1 To 4
                ' Both checks are needed because an active camera whose login failed still holds a
                ' negative user ID.
                If Camera_Active(iCam) AndAlso Camera_User_ID(iCam) >= 0 Then
                    Dim oClient As New NET_DVR_CLIENTINFO
                    oClient.lChannel = Camera_Chanel_No(iCam)
                    oClient.lLinkMode = 0
                    oClient.hPlayWnd = arrPic(iCam - 1).Handle
                    oClient.sMultiCastIP = ""
                    oClient.byRes = New Byte(2) {}
                    ' The picture box handle becomes the render target, so the box must already
                    ' have a window handle when this runs.
                    arrHandle(iCam - 1) = NET_DVR_RealPlay_V30(Camera_User_ID(iCam), oClient, IntPtr.Zero, IntPtr.Zero, 1)
                    ' A failure does not stop the loop; each error is appended, e.g. " / Cam-2
                    ' Preview Error: ...", and the other cameras still start.
                    If arrHandle(iCam - 1) < 0 Then
                        sMsg = sMsg & " / Cam-" & iCam & " Preview Error: " & get_DVR_Error_Description(NET_DVR_GetLastError())
                    End If
                End If
            Next
            ' The handles are stored only after the loop, so the shared fields change all at once.
            m_lRealHandle_1 = arrHandle(0)
            m_lRealHandle_2 = arrHandle(1)
            m_lRealHandle_3 = arrHandle(2)
            m_lRealHandle_4 = arrHandle(3)
            ' The status strip must contain an item keyed "MSG".
            If sMsg <> "" AndAlso iMDI_Statusbar IsNot Nothing Then iMDI_Statusbar.Items("MSG").Text = "MSG:- " & sMsg
        Catch ex As Exception
            If iMDI_Statusbar IsNot Nothing Then iMDI_Statusbar.Items("MSG").Text = "MSG:- " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Stops one live view and clears its picture box; the handle becomes -1.
    ''' </summary>
    Public Shared Sub Stop_Preview(ByVal Pic_Prev As PictureBox, ByRef lRealHandle As Integer)
        Try
            ' lRealHandle is ByRef, so the caller's field (e.g. m_lRealHandle_1) is reset to -1
            ' and a second call skips NET_DVR_StopRealPlay.
            If lRealHandle >= 0 Then
                NET_DVR_StopRealPlay(lRealHandle)
                lRealHandle = -1
            End If
            If Pic_Prev IsNot Nothing Then
                Pic_Prev.Image = Nothing
                Pic_Prev.Invalidate()
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, "clsCCTV", ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Saves a JPEG snapshot of camera iCam (1 to 4) to sFile_Name: from the DVR channel through the
    ''' SDK, or over HTTP from an IP camera. True when the file was written.
    ''' </summary>
    Public Shared Function Capture_Picture(ByVal iCam As Integer, ByVal lRealHandle As Integer, ByVal sFile_Name As String) As Boolean
        ' False is set first so that the early Exit Function and any caught exception both return
        ' False.
        Capture_Picture = False
        Try
            If iCCTV_Connectivity_Type = CCTV_Connectivity_Type.IP_Camera Then
                Capture_Picture = Capture_IP_Camera_Picture(iCam, sFile_Name)
            Else
                ' With no DVR login for this camera, no capture is tried and the result stays
                ' False.
                If Camera_User_ID(iCam) < 0 Then Exit Function
                Dim oJpeg As New NET_DVR_JPEGPARA
                oJpeg.wPicSize = &HFF
                oJpeg.wPicQuality = 0
                Capture_Picture = NET_DVR_CaptureJPEGPicture(Camera_User_ID(iCam), Camera_Chanel_No(iCam), oJpeg, sFile_Name)
                ' The SDK error code is only read and logged when the event log facility is on for
                ' this PC; otherwise a failed capture just returns False.
                If Capture_Picture = False AndAlso blnActive_Event_Log_Facility_For_This_PC Then
                    Event_Log_Write("CCTV Cam-" & iCam & " Capture Error - " & get_DVR_Error_Description(NET_DVR_GetLastError()))
                End If
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, "clsCCTV", ex.Message, ex.Source)
        End Try
    End Function

    ''' <summary>
    ''' Fetches the camera's current picture from its HTTP snapshot address, with the user and
    ''' password stored for that camera.
    ''' </summary>
    Private Shared Function Capture_IP_Camera_Picture(ByVal iCam As Integer, ByVal sFile_Name As String) As Boolean
        Capture_IP_Camera_Picture = False
        Dim oApp As New clsApplicationSetting
        ' Settings are read per camera by appending the camera number, e.g. camera 2 reads
        ' IPCamera_IP2, IPCamera_Port2, IPCamera_User2 and IPCamera_Pass2 from section
        ' sSection_Name. The last argument is the default for a missing key.
        Dim sIP As String = oApp.INIRead("", sSection_Name, "IPCamera_IP" & iCam, "")
        Dim sPort As String = oApp.INIRead("", sSection_Name, "IPCamera_Port" & iCam, "8000")
        Dim sUser As String = oApp.INIRead("", sSection_Name, "IPCamera_User" & iCam, "admin")
        Dim sPass As String = oApp.INIRead("", sSection_Name, "IPCamera_Pass" & iCam, "12345")
        oApp = Nothing
        ' A camera with no address configured returns False without any request.
        If sIP = "" Then Exit Function
        Try
            Dim oRequest As HttpWebRequest = WebRequest.Create("http://" & sIP & ":" & Val(sPort) & "/ISAPI/Streaming/channels/101/picture")
            oRequest.Credentials = New NetworkCredential(sUser, sPass)
            ' The timeout is in milliseconds, so a camera that does not answer within five seconds
            ' raises a WebException.
            oRequest.Timeout = 5000
            Using oResponse As HttpWebResponse = oRequest.GetResponse()
                ' FileMode.Create overwrites any existing file of that name.
                Using oStream As Stream = oResponse.GetResponseStream(), oFile As New FileStream(sFile_Name, FileMode.Create, FileAccess.Write)
                    oStream.CopyTo(oFile)
                End Using
            End Using
            ' Reached only after the whole response body has been copied to the file.
            Capture_IP_Camera_Picture = True
        Catch ex As WebException
            ' Only WebException is handled here. Other errors, such as a file that cannot be
            ' created, propagate to Capture_Picture's handler, which writes them to the error log.
            If blnActive_Event_Log_Facility_For_This_PC Then Event_Log_Write("IP Cam-" & iCam & " Capture Error - " & ex.Message)
        End Try
    End Function

End Class
End Namespace
