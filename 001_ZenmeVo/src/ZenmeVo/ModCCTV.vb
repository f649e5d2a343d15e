' Connects the application to CCTV cameras and turns captured frames into image files. Settings
' come from an INI file, a per-company settings table and the license state. When CCTV is enabled,
' the code logs in either to one recorder or to up to four separate IP cameras through the clsCCTV
' SDK wrapper. The public module fields are shared state that other code reads: SDK init flag,
' login and preview handles, active-camera flags, channel numbers, crop polygons, compression
' flags and output folders. Get_CCTV_Loading_Setting must run first, because it fills the settings
' view, the camera flags and the crop polygons that the login and crop routines use.
' CAM_DLL_Dispose undoes the work in reverse: previews, then sessions, then the SDK.
Imports UsrRegister

Namespace ZenmeVo
Module ModCCTV

    'DVR Variable Initialization
    Public m_lUserID As Integer = -1
    ''' <summary>
    ''' Becomes True once NET_DVR_Init succeeds. Both login functions skip re-initialising while it
    ''' is True, and CAM_DLL_Dispose calls NET_DVR_Cleanup only when it is True.
    ''' </summary>
    Public m_bInitSDK As Boolean = False
    ''' <summary>
    ''' Handles for cameras 2 to 4. In recorder mode Login_DVR copies the single recorder handle
    ''' into all three. In IP-camera mode Login_DVR_IP gives each its own login, and a camera that
    ''' is not active keeps its handle unchanged.
    ''' </summary>
    Public m_lUserID_2 As Integer = -1
    Public m_lUserID_3 As Integer = -1
    Public m_lUserID_4 As Integer = -1

    ''' <summary>
    ''' Live-preview handles, where -1 means no preview. CAM_DLL_Dispose stops every handle that is
    ''' zero or above. Nothing in this module assigns them.
    ''' </summary>
    Public m_lRealHandle_1 As Integer = -1
    Public m_lRealHandle_2 As Integer = -1
    Public m_lRealHandle_3 As Integer = -1
    Public m_lRealHandle_4 As Integer = -1


    ''' <summary>
    ''' Get_CCTV_Loading_Setting overwrites this from the Snap_Delay setting, with a default of
    ''' 150000 there. This initial value lasts only until that runs, or for good if CCTV turns out
    ''' to be disabled.
    ''' </summary>
    Public iSnap_Delay As Integer = 200000


    ''' <summary>
    ''' Both flags are always set together. In IP-camera mode they end up True when at least one
    ''' active camera logged in.
    ''' </summary>
    Public bln_Login As Boolean = False
    Public bln_Login_Status As Boolean = False

    ''' <summary>
    ''' Holds the date on which the module was first initialised. Nothing here refreshes it
    ''' afterwards.
    ''' </summary>
    Public dtpCurr_Date As Date = Now.Date
    ''' <summary>
    ''' Base image folder, with a trailing separator, saved before the date-wise subfolders are
    ''' appended to sCCTV_Folder_Path.
    ''' </summary>
    Public sMain_CCTV_Folder_Path As String = ""

    ''' <summary>
    ''' Ends with a separator so a file name can be appended directly. Get_CCTV_Loading_Setting
    ''' creates the folder when it is missing.
    ''' </summary>
    Public sCCTV_Folder_Path_Temp_anti_theft As String = IO.Path.Combine(Application.StartupPath, "CCTV_Temp_Anti") & IO.Path.DirectorySeparatorChar

    ''' <summary>
    ''' Filled from the INI key CCTV_Connection_Type and used to choose the login branch. A stored
    ''' number outside 1 to 3 matches no branch, so no camera flags are set and no login is
    ''' attempted.
    ''' </summary>
    Public iCCTV_Connectivity_Type As CCTV_Connectivity_Type = CCTV_Connectivity_Type.DVR
    ''' <summary>
    ''' The numbers are the values stored in the INI file, so changing them breaks existing
    ''' configurations.
    ''' </summary>
    Public Enum CCTV_Connectivity_Type
        DVR = 1
        IP_Camera = 2
        RTSP = 3
    End Enum

    ''' <summary>
    ''' DsTmp and TmpDw hold the current company's tblCCTV_Setting rows only while
    ''' Get_CCTV_Loading_Setting runs, and both are set to Nothing at its end. GetSettingValues_CCTV
    ''' therefore works only inside that window.
    ''' </summary>
    Private DsTmp As DataSet = New DataSet
    Private TmpDw As DataView
    ''' <summary>
    ''' Initialises the SDK once, reads the recorder address, port and credentials from the INI
    ''' file, logs in and returns a status-bar message. If an exception is caught, it is logged and
    ''' the result is whatever had been assigned so far, usually an empty string.
    ''' </summary>
    Public Function Login_DVR() As String
        Login_DVR = ""

        Try
            'Initialize the SDK
            If m_bInitSDK = False Then
                ' On failure m_bInitSDK stays False, so the next call tries to initialise again
                ' instead of treating the SDK as ready.
                m_bInitSDK = clsCCTV.NET_DVR_Init()
                If m_bInitSDK = False Then
                    Login_DVR = "MSG:- CCTV DVR Initilize Error!" & vbCrLf & " Error Description - " & get_DVR_Error_Description(clsCCTV.NET_DVR_GetLastError())

                    If blnActive_Event_Log_Facility_For_This_PC Then
                        Call Event_Log_Write("CCTV DVR Initilize Error!" & vbCrLf & " Error Description - " & get_DVR_Error_Description(clsCCTV.NET_DVR_GetLastError()))
                    End If
                Else
                    If blnActive_Event_Log_Facility_For_This_PC Then
                        Call Event_Log_Write("CCTV DVR Initilize Successfully.")
                    End If
                End If
            End If

            If m_bInitSDK = True Then
                Dim oApplicationSetting As clsApplicationSetting
                oApplicationSetting = New clsApplicationSetting

                'Login the device
                Dim DeviceIP As String = oApplicationSetting.INIRead("", sSection_Name, "DVR_IP", "192.168.1.250")
                ' Short.Parse throws on a non-numeric value or one above 32767, for example
                ' "70000". The Catch below then logs the error and no login is attempted.
                Dim DevicePort As Short = Short.Parse(oApplicationSetting.INIRead("", sSection_Name, "DVR_Port", "8000"))
                Dim DeviceUser As String = oApplicationSetting.INIRead("", sSection_Name, "DVR_User_Name", "admin")
                Dim DevicePwd As String = oApplicationSetting.INIRead("", sSection_Name, "DVR_Password", "12345")
                oApplicationSetting = Nothing


                ' Or evaluates every operand, which is harmless here. Any blank value or a port of
                ' 0 returns this message before logging in, and all handles keep their previous
                ' values.
                If DeviceIP = "" Or Val(DevicePort) = 0 Or DeviceUser = "" Or DevicePwd = "" Then
                    Login_DVR = "CCTV DVR Parameter Field Should Not Blank Allow."
                    Exit Function
                End If

                Dim DeviceInfo As clsCCTV.NET_DVR_DEVICEINFO_V30
                DeviceInfo = New clsCCTV.NET_DVR_DEVICEINFO_V30
                m_lUserID = clsCCTV.NET_DVR_Login_V30(DeviceIP, DevicePort, DeviceUser, DevicePwd, DeviceInfo)

                ' Copying the one recorder session into all four slots means code that works per
                ' camera, and CAM_DLL_Dispose, sees a handle for every camera slot.
                m_lUserID_2 = m_lUserID
                m_lUserID_3 = m_lUserID
                m_lUserID_4 = m_lUserID

                ' NET_DVR_Login_V30 signals failure with -1. The last SDK error is then read
                ' twice, once for the event log and once for the returned text.
                If m_lUserID = -1 Then

                    If blnActive_Event_Log_Facility_For_This_PC Then
                        Call Event_Log_Write("CCTV DVR Login Error!" & vbCrLf & " Error Description - " & get_DVR_Error_Description(clsCCTV.NET_DVR_GetLastError()))
                    End If
                    Login_DVR = "MSG:- CCTV DVR Login Error!" & vbCrLf & " Error Description - " & get_DVR_Error_Description(clsCCTV.NET_DVR_GetLastError())
                    bln_Login = False
                    bln_Login_Status = False
                Else
                    If blnActive_Event_Log_Facility_For_This_PC Then
                        Call Event_Log_Write(" CCTV DVR Connected Successfully.")
                    End If
                    Login_DVR = "MSG:- CCTV DVR Connected Successfully."
                    bln_Login = True
                    bln_Login_Status = True
                End If
            End If


        Catch ex As Exception
            ' Logs the method and declaring type names along with the message. The function result
            ' is not changed here.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.None, True)
        End Try

    End Function

    ''' <summary>
    ''' Turns SDK error codes into English text, using the constant names given in the case
    ''' comments. Any code not listed, for example 2, returns an empty string, so callers append
    ''' nothing after "Error Description - ".
    ''' </summary>
    Public Function get_DVR_Error_Description(iError_No As Int16) As String
        get_DVR_Error_Description = ""

        Try

            Select Case iError_No
                Case 0 'NET_DVR_NOERROR
                    get_DVR_Error_Description = "No error."
                Case 1 'NET_DVR_PASSWORD_ERROR
                    get_DVR_Error_Description = "User name or password error."
                Case 3 'NET_DVR_NOINIT
                    get_DVR_Error_Description = "SDK is not initialized."
                Case 7 'NET_DVR_NETWORK_FAIL_CONNECT
                    get_DVR_Error_Description = "Failed to connect to the device. The device is off-line, or connection timeout caused by network."
                Case 8 'NET_DVR_NETWORK_SEND_ERROR
                    get_DVR_Error_Description = "Failed to send data to the device."
                Case 9 'NET_DVR_NETWORK_RECV_ERROR
                    get_DVR_Error_Description = "Failed to receive data from the device."
                Case 10 'NET_DVR_NETWORK_RECV_TIMEOUT
                    get_DVR_Error_Description = "Timeout when receiving the data from the device."
                Case 14 'NET_DVR_COMMANDTIMEOUT
                    get_DVR_Error_Description = "Executing command on the device is timeout."
                Case 17 'NET_DVR_PARAMETER_ERROR
                    get_DVR_Error_Description = "Parameter error. Input or output parameter in the SDK API is NULL."
                Case 41 'NET_DVR_ALLOC_RESOURCE_ERROR
                    get_DVR_Error_Description = "Resource allocation error."
                Case 43 'NET_DVR_NOENOUGH_BUF
                    get_DVR_Error_Description = "Buffer is not enough."
                Case 44 'NET_DVR_CREATE_SOCKET_ERROR
                    get_DVR_Error_Description = "Create SOCKET error."
                Case 46 'NET_DVR_LOGIN_SESSION_FULL = 46
                    get_DVR_Error_Description = "The number of login or preview connections has exceeded the SDK limitation"
                Case 52 'NET_DVR_USERNOTEXIST = 52
                    get_DVR_Error_Description = "The number of login user has reached the maximum limit."
                Case 72 'NET_DVR_BIND_SOCKET_ERROR = 72
                    get_DVR_Error_Description = "Failed to bind socket."
                Case 73 'NET_DVR_SOCKETCLOSE_ERROR = 73
                    get_DVR_Error_Description = "Socket disconnected. It is caused by network disconnection or destination unreachable."
            End Select

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.None, True)
        End Try

    End Function

    ''' <summary>
    ''' Builds the string by appending Chr of each byte in order. A zero-length array gives an empty
    ''' string.
    ''' </summary>
    Private Function Byte_To_Char(ByVal sSerialNumber As Byte()) As String
        Byte_To_Char = ""
        For i As Int16 = 0 To sSerialNumber.Length - 1
            Byte_To_Char = Byte_To_Char & Chr(sSerialNumber(i))
        Next
    End Function

    ''' <summary>
    ''' Order matters: previews are stopped before their sessions are logged out, and the SDK is
    ''' cleaned up last. The fields keep their values after this call.
    ''' </summary>
    Public Sub CAM_DLL_Dispose()
        If m_lRealHandle_1 >= 0 Then
            clsCCTV.NET_DVR_StopRealPlay(m_lRealHandle_1)
        End If

        If m_lRealHandle_2 >= 0 Then
            clsCCTV.NET_DVR_StopRealPlay(m_lRealHandle_2)
        End If

        If m_lRealHandle_3 >= 0 Then
            clsCCTV.NET_DVR_StopRealPlay(m_lRealHandle_3)
        End If

        If m_lRealHandle_4 >= 0 Then
            clsCCTV.NET_DVR_StopRealPlay(m_lRealHandle_4)
        End If

        If m_lUserID >= 0 Then
            clsCCTV.NET_DVR_Logout_V30(m_lUserID)
        End If

        If m_lUserID_2 >= 0 Then
            clsCCTV.NET_DVR_Logout_V30(m_lUserID_2)
        End If

        If m_lUserID_3 >= 0 Then
            clsCCTV.NET_DVR_Logout_V30(m_lUserID_3)
        End If

        If m_lUserID_4 >= 0 Then
            clsCCTV.NET_DVR_Logout_V30(m_lUserID_4)
        End If

        If m_bInitSDK = True Then
            clsCCTV.NET_DVR_Cleanup()
        End If

    End Sub

    ''' <summary>
    ''' Logs in to each active IP camera separately, using numbered INI keys per camera. It builds
    ''' one message that starts "MSG :- " and gets a " / IP Cam-n ..." part for each active camera,
    ''' writes it to the status bar and returns it. For example, with cameras 1 and 2 active and
    ''' camera 2 failing, the message ends "IP Cam-1 Connected.  / IP Cam-2 Login Error, ".
    ''' </summary>
    Public Function Login_DVR_IP() As String
        Login_DVR_IP = ""

        Try
            ' Records whether the SDK was already initialised, and is set True after a fresh
            ' initialisation. The login block therefore runs in both cases but is skipped when
            ' initialisation fails.
            Dim iLoginInitializes_status As Boolean = m_bInitSDK

            'Initialize the SDK
            If m_bInitSDK = False Then
                m_bInitSDK = clsCCTV.NET_DVR_Init()
                If m_bInitSDK = False Then
                    Login_DVR_IP = "MSG:- CCTV DVR Initilize Error!" & vbCrLf & " Error Description - " & get_DVR_Error_Description(clsCCTV.NET_DVR_GetLastError())

                    If blnActive_Event_Log_Facility_For_This_PC Then
                        Call Event_Log_Write("  CCTV DVR Initilize Error!" & vbCrLf & " Error Description - " & get_DVR_Error_Description(clsCCTV.NET_DVR_GetLastError()))
                    End If
                Else
                    If blnActive_Event_Log_Facility_For_This_PC Then
                        Call Event_Log_Write(" CCTV IP Camera Connected Successfully.")
                    End If
                    iLoginInitializes_status = True
                End If
            End If

            If m_bInitSDK = True And iLoginInitializes_status = True Then
                Dim oApplicationSetting As clsApplicationSetting
                oApplicationSetting = New clsApplicationSetting

                'Login the device
                Dim DeviceIP As String = "192.168.1.250"
                Dim DevicePort As Short = 8000
                Dim DeviceUser As String = "Admin"
                Dim DevicePwd As String = "12345"

                Login_DVR_IP = "MSG :- "

                ' Each camera block is independent: a blank field or a failed login for one camera
                ' does not stop the next one from being tried.
                If bln_Active_First_Camera = True Then
                    DeviceIP = oApplicationSetting.INIRead("", sSection_Name, "IPCamera_IP1", "192.168.1.250")
                    ' A port that fails to parse jumps to the Catch. Later cameras are then not
                    ' tried, and the status bar is not updated.
                    DevicePort = Short.Parse(oApplicationSetting.INIRead("", sSection_Name, "IPCamera_Port1", "8000"))
                    DeviceUser = oApplicationSetting.INIRead("", sSection_Name, "IPCamera_User1", "admin")
                    DevicePwd = oApplicationSetting.INIRead("", sSection_Name, "IPCamera_Pass1", "12345")

                    If DeviceIP = "" Or Val(DevicePort) = 0 Or DeviceUser = "" Or DevicePwd = "" Then
                        Login_DVR_IP = Login_DVR_IP & " / IP Cam-1 Parameter Field Should Not Blank Allow. "
                    Else

                    Dim DeviceInfo As clsCCTV.NET_DVR_DEVICEINFO_V30
                    DeviceInfo = New clsCCTV.NET_DVR_DEVICEINFO_V30
                    ' Only a camera-1 failure clears the login flags. Because cameras are tried in
                    ' order, a later success sets them back to True.
                    m_lUserID = clsCCTV.NET_DVR_Login_V30(DeviceIP, DevicePort, DeviceUser, DevicePwd, DeviceInfo)
                    If m_lUserID = -1 Then
                        Login_DVR_IP = Login_DVR_IP & " / IP Cam-1 Login Error, "
                        bln_Login = False
                        bln_Login_Status = False
                    Else
                        Login_DVR_IP = Login_DVR_IP & " / IP Cam-1 Connected. "
                        bln_Login = True
                        bln_Login_Status = True
                    End If
                    End If
                End If

                If bln_Active_Second_Camera = True Then
                    DeviceIP = oApplicationSetting.INIRead("", sSection_Name, "IPCamera_IP2", "192.168.1.251")
                    DevicePort = Short.Parse(oApplicationSetting.INIRead("", sSection_Name, "IPCamera_Port2", "8000"))
                    DeviceUser = oApplicationSetting.INIRead("", sSection_Name, "IPCamera_User2", "admin")
                    DevicePwd = oApplicationSetting.INIRead("", sSection_Name, "IPCamera_Pass2", "12345")

                    If DeviceIP = "" Or Val(DevicePort) = 0 Or DeviceUser = "" Or DevicePwd = "" Then
                        Login_DVR_IP = Login_DVR_IP & " / IP Cam-2 Parameter Field Should Not Blank Allow. "
                    Else

                    Dim DeviceInfo As clsCCTV.NET_DVR_DEVICEINFO_V30
                    DeviceInfo = New clsCCTV.NET_DVR_DEVICEINFO_V30
                    m_lUserID_2 = clsCCTV.NET_DVR_Login_V30(DeviceIP, DevicePort, DeviceUser, DevicePwd, DeviceInfo)
                    If m_lUserID_2 = -1 Then
                        Login_DVR_IP = Login_DVR_IP & " / IP Cam-2 Login Error, "
                        ' For cameras 2 to 4 a failure leaves the flags as they were: True stays
                        ' True and False stays False. An earlier success is therefore never
                        ' undone.
                        If bln_Login = True Then
                        Else
                            bln_Login = False
                        End If
                        If bln_Login_Status = True Then
                        Else
                            bln_Login_Status = False
                        End If
                    Else
                        Login_DVR_IP = Login_DVR_IP & " / IP Cam-2 Connected. "
                        bln_Login = True
                        bln_Login_Status = True
                    End If
                    End If
                End If

                If bln_Active_Third_Camera = True Then
                    DeviceIP = oApplicationSetting.INIRead("", sSection_Name, "IPCamera_IP3", "192.168.1.252")
                    DevicePort = Short.Parse(oApplicationSetting.INIRead("", sSection_Name, "IPCamera_Port3", "8000"))
                    DeviceUser = oApplicationSetting.INIRead("", sSection_Name, "IPCamera_User3", "admin")
                    DevicePwd = oApplicationSetting.INIRead("", sSection_Name, "IPCamera_Pass3", "12345")

                    If DeviceIP = "" Or Val(DevicePort) = 0 Or DeviceUser = "" Or DevicePwd = "" Then
                        Login_DVR_IP = Login_DVR_IP & " / IP Cam-3 Parameter Field Should Not Blank Allow. "
                    Else

                    Dim DeviceInfo As clsCCTV.NET_DVR_DEVICEINFO_V30
                    DeviceInfo = New clsCCTV.NET_DVR_DEVICEINFO_V30
                    m_lUserID_3 = clsCCTV.NET_DVR_Login_V30(DeviceIP, DevicePort, DeviceUser, DevicePwd, DeviceInfo)
                    If m_lUserID_3 = -1 Then
                        Login_DVR_IP = Login_DVR_IP & " / IP Cam-3 Login Error, "
                        If bln_Login = True Then
                        Else
                            bln_Login = False
                        End If
                        If bln_Login_Status = True Then
                        Else
                            bln_Login_Status = False
                        End If
                    Else
                        Login_DVR_IP = Login_DVR_IP & " / IP Cam-3 Connected. "
                        bln_Login = True
                        bln_Login_Status = True
                    End If
                    End If
                End If

                If bln_Active_Four_Camera = True Then
                    DeviceIP = oApplicationSetting.INIRead("", sSection_Name, "IPCamera_IP4", "192.168.1.253")
                    DevicePort = Short.Parse(oApplicationSetting.INIRead("", sSection_Name, "IPCamera_Port4", "8000"))
                    DeviceUser = oApplicationSetting.INIRead("", sSection_Name, "IPCamera_User4", "admin")
                    DevicePwd = oApplicationSetting.INIRead("", sSection_Name, "IPCamera_Pass4", "12345")

                    If DeviceIP = "" Or Val(DevicePort) = 0 Or DeviceUser = "" Or DevicePwd = "" Then
                        Login_DVR_IP = Login_DVR_IP & " / IP Cam-4 Parameter Field Should Not Blank Allow. "
                    Else

                    Dim DeviceInfo As clsCCTV.NET_DVR_DEVICEINFO_V30
                    DeviceInfo = New clsCCTV.NET_DVR_DEVICEINFO_V30
                    m_lUserID_4 = clsCCTV.NET_DVR_Login_V30(DeviceIP, DevicePort, DeviceUser, DevicePwd, DeviceInfo)
                    If m_lUserID_4 = -1 Then
                        Login_DVR_IP = Login_DVR_IP & " / IP Cam-4 Login Error, "
                        If bln_Login = True Then
                        Else
                            bln_Login = False
                        End If
                        If bln_Login_Status = True Then
                        Else
                            bln_Login_Status = False
                        End If
                    Else
                        Login_DVR_IP = Login_DVR_IP & " / IP Cam-4 Connected. "
                        bln_Login = True
                        bln_Login_Status = True
                    End If
                    End If
                End If

                ' The message always starts with "MSG :- ", so this test always passes, and the
                ' text is logged whenever event logging is on.
                If Login_DVR_IP <> "" Then
                    If blnActive_Event_Log_Facility_For_This_PC Then
                        Call Event_Log_Write(Login_DVR_IP)
                    End If
                End If
                ' The caller, Get_CCTV_Loading_Setting, also assigns the returned text to this
                ' same status-bar item.
                MDI.StatusBar.Items("MSG").Text = Login_DVR_IP
                oApplicationSetting = Nothing
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.None, True)
        End Try

    End Function

    ''' <summary>
    ''' Loading requires three conditions: a license flag (set according to the license type), the
    ''' Is_CCTV_Enable INI flag, and the CCTV facility flag. Only when all three are True does it
    ''' verify the camera license, load settings, create folders, read crop polygons and camera
    ''' flags, and connect according to the connection type.
    ''' </summary>
    Public Function Get_CCTV_Loading_Setting() As Boolean
        Get_CCTV_Loading_Setting = False

        Try
            If iLicense_Type = 1 Then
                Call CCTV_License_Checking_3_12("Check")
            ElseIf iLicense_Type = 2 Then
                ' With a dongle license, the entry at index 5 enables CCTV when it reads exactly
                ' "YES" or "Y". License type 3 leaves Is_CCTV_License_Enable unchanged.
                Is_CCTV_License_Enable = IIf(Arr_Dongle_License(5) = "YES" Or Arr_Dongle_License(5) = "Y", True, False)
            ElseIf iLicense_Type = 3 Then
                '------------------------ET CLOUD FOR AS
            End If

            Dim oApplicationSetting_FirstLicense As clsApplicationSetting
            oApplicationSetting_FirstLicense = New clsApplicationSetting
            ' CBool converts the INI text, so "0" gives False and "1" gives True. Non-numeric text
            ' throws, and the Catch logs it, so nothing further is loaded.
            Is_CCTV_Enable = CBool(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Is_CCTV_Enable", 0))

            Dim oFacility As New clsxFacility()
            oFacility.iniFileRead(sIni_xFacility)
            ' The facility counts as enabled only when its CCTV value is exactly 1.
            Dim blnIs_CCTV_Xfacility_Enable As Boolean = IIf(oFacility.CCTV = 1, True, False)
            oFacility = Nothing


            If Is_CCTV_Enable And Is_CCTV_License_Enable And blnIs_CCTV_Xfacility_Enable Then
                Dim clsObj As New clsVerify_Lic
                ' A failed verification exits early, so folders, flags and the login are left
                ' untouched.
                If clsObj.Verify_Lic_CAM() = False Then
                    MDI.StatusBar.Items("MSG").Text = "Your CCTV License is Not Verifyed."
                    clsObj = Nothing
                    Exit Function
                End If
                clsObj = Nothing

                DsTmp = New DataSet
                ' Loads only the current company's settings rows. TmpDw wraps that table for
                ' GetSettingValues_CCTV.
                DsTmp = clsConnection.FillDataTable_SMS("Select * From tblCCTV_Setting Where CoCode = " & CoCode, "tblCCTV_Setting", DsTmp, 3, False)
                TmpDw = New DataView(DsTmp.Tables("tblCCTV_Setting"))
                MDI.StatusBar.Items("MSG").Text = "Connecting To IP Camera..."

                If blnActive_Event_Log_Facility_For_This_PC Then
                    Call Event_Log_Write("Connecting To IP Camera...")
                End If

                ' The shared temporary folder is created here because CropImage and
                ' Compress_Image_File save into it without checking that it exists.
                If System.IO.Directory.Exists(sCCTV_Folder_Path_Temp) = False Then
                    System.IO.Directory.CreateDirectory(sCCTV_Folder_Path_Temp)
                End If

                If System.IO.Directory.Exists(sCCTV_Folder_Path_Temp_anti_theft) = False Then
                    System.IO.Directory.CreateDirectory(sCCTV_Folder_Path_Temp_anti_theft)
                End If

                ' These values come from the settings table, and a missing or empty row falls back
                ' to "0", which CBool turns into False.
                bln_Compress_Image_File = CBool(GetSettingValues_CCTV("Compress_Image_File", "0"))
                bln_Active_Vehicle_Image_Attached_On_Email = CBool(GetSettingValues_CCTV("Active_Vehicle_Image_Attached_On_Email", "0"))
                bln_Active_Vehicle_Both_Image_Attached_On_Email = CBool(GetSettingValues_CCTV("Active_Vehicle_Both_Image_Attached_On_Email", "0"))

                blnActive_Image_Capture_Mandatory_Cam1 = CBool(GetSettingValues_CCTV("Active_Image_Capture_Mandatory_CAM1", "0"))
                blnActive_Image_Capture_Mandatory_Cam2 = CBool(GetSettingValues_CCTV("Active_Image_Capture_Mandatory_CAM2", "0"))
                blnActive_Image_Capture_Mandatory_Cam3 = CBool(GetSettingValues_CCTV("Active_Image_Capture_Mandatory_CAM3", "0"))
                blnActive_Image_Capture_Mandatory_Cam4 = CBool(GetSettingValues_CCTV("Active_Image_Capture_Mandatory_CAM4", "0"))

                ' Val reads any leading number, so non-numeric text gives 0. A missing or empty
                ' row gives 150000.
                iSnap_Delay = Val(GetSettingValues_CCTV("Snap_Delay", "150000"))
                ' The INI default is 1, so date-wise folders are on unless they are turned off
                ' explicitly.
                bln_Active_Auto_Store_Image_File_In_Date_Wise_Folder = CBool(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Active_Auto_Store_Image_File_In_Date_Wise_Folder", 1))

                sCCTV_Folder_Path = oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "CCTV_File_Path", "")
                ' With no configured path, images go to CCTV_Image under the startup folder. A
                ' configured path has a backslash appended.
                If sCCTV_Folder_Path = "" Then
                    sCCTV_Folder_Path = Application.StartupPath & "\CCTV_Image\"
                Else
                    sCCTV_Folder_Path = sCCTV_Folder_Path & "\"
                End If

                If System.IO.Directory.Exists(sCCTV_Folder_Path) = False Then
                    System.IO.Directory.CreateDirectory(sCCTV_Folder_Path)
                End If
                sMain_CCTV_Folder_Path = sCCTV_Folder_Path

                If bln_Active_Auto_Store_Image_File_In_Date_Wise_Folder = True Then
                    If System.IO.Directory.Exists(sCCTV_Folder_Path) = True Then
                        ' Appends a month-and-year folder (MMyyyy) and inside it a day-month-year
                        ' folder (ddMMyyyy). sCCTV_Folder_Path then points at today's folder,
                        ' while sMain_CCTV_Folder_Path keeps the base.
                        sCCTV_Folder_Path = sCCTV_Folder_Path & Format(Date.Now, "MM") & Format(Date.Now, "yyyy") & "\" & Format(Date.Now, "dd") & Format(Date.Now, "MM") & Format(Date.Now, "yyyy") & "\"
                        Dim sMstFolder As String = sCCTV_Folder_Path

                        If System.IO.Directory.Exists(sCCTV_Folder_Path) = False Then
                            System.IO.Directory.CreateDirectory(sCCTV_Folder_Path)
                        End If
                    End If
                End If

                ' The INI text goes through CDbl and must equal 1, so "1" enables and "2" or "0"
                ' do not. Non-numeric text throws into the Catch.
                blnCompress_Cam1_Crop_Image = IIf(CDbl(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Compress_Cam1_Crop_Image", 0)) = 1, True, False)
                blnCompress_Cam2_Crop_Image = IIf(CDbl(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Compress_Cam2_Crop_Image", 0)) = 1, True, False)
                blnCompress_Cam3_Crop_Image = IIf(CDbl(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Compress_Cam3_Crop_Image", 0)) = 1, True, False)
                blnCompress_Cam4_Crop_Image = IIf(CDbl(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Compress_Cam4_Crop_Image", 0)) = 1, True, False)

                blnActive_Cam1_Crop_Facility = IIf(CDbl(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Active_Cam1_Crop_Facility", 0)) = 1, True, False)
                ' A polygon is read only when its crop facility is on. Otherwise _Points1 to
                ' _Points4 keep whatever they held before.
                If blnActive_Cam1_Crop_Facility = True Then
                    sCAM1_Crop_Location = oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "CAM1_Crop_Location", "")
                    _Points1 = LoadImageCropingAreaLocation(sCAM1_Crop_Location)
                End If
                blnActive_Cam2_Crop_Facility = IIf(CDbl(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Active_Cam2_Crop_Facility", 0)) = 1, True, False)
                If blnActive_Cam2_Crop_Facility = True Then
                    sCAM2_Crop_Location = oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "CAM2_Crop_Location", "")
                    _Points2 = LoadImageCropingAreaLocation(sCAM2_Crop_Location)
                End If
                blnActive_Cam3_Crop_Facility = IIf(CDbl(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Active_Cam3_Crop_Facility", 0)) = 1, True, False)
                If blnActive_Cam3_Crop_Facility = True Then
                    sCAM3_Crop_Location = oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "CAM3_Crop_Location", "")
                    _Points3 = LoadImageCropingAreaLocation(sCAM3_Crop_Location)
                End If
                blnActive_Cam4_Crop_Facility = IIf(CDbl(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Active_Cam4_Crop_Facility", 0)) = 1, True, False)
                If blnActive_Cam4_Crop_Facility = True Then
                    sCAM4_Crop_Location = oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "CAM4_Crop_Location", "")
                    _Points4 = LoadImageCropingAreaLocation(sCAM4_Crop_Location)
                End If

                ' Val turns the stored text into a number that picks the enum member, for example
                ' "2" selects IP_Camera. The default "1" selects the recorder.
                iCCTV_Connectivity_Type = Val(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "CCTV_Connection_Type", "1"))

                ' Recorder mode: the flags come from the Active_*_Camera keys, and each camera has
                ' a configurable channel number, 1 to 4 by default, on the one recorder session.
                If iCCTV_Connectivity_Type = CCTV_Connectivity_Type.DVR Then
                    bln_Active_First_Camera = IIf(CDbl(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Active_First_Camera", 0)) = 1, True, False)
                    bln_Active_Second_Camera = IIf(CDbl(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Active_Second_Camera", 0)) = 1, True, False)
                    bln_Active_Third_Camera = IIf(CDbl(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Active_Third_Camera", 0)) = 1, True, False)
                    bln_Active_Four_Camera = IIf(CDbl(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Active_Four_Camera", 0)) = 1, True, False)

                    iChanel_No_1 = Val(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Chanel_No_1", "1"))
                    iChanel_No_2 = Val(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Chanel_No_2", "2"))
                    iChanel_No_3 = Val(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Chanel_No_3", "3"))
                    iChanel_No_4 = Val(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Chanel_No_4", "4"))

                    MDI.StatusBar.Items("MSG").Text = Login_DVR()
                ElseIf iCCTV_Connectivity_Type = CCTV_Connectivity_Type.IP_Camera Then
                    bln_Active_First_Camera = IIf(CDbl(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Active_First_IP_Camera", 0)) = 1, True, False)
                    bln_Active_Second_Camera = IIf(CDbl(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Active_Second_IP_Camera", 0)) = 1, True, False)
                    bln_Active_Third_Camera = IIf(CDbl(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Active_Third_IP_Camera", 0)) = 1, True, False)
                    bln_Active_Four_Camera = IIf(CDbl(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Active_Four_IP_Camera", 0)) = 1, True, False)

                    ' Each IP camera is its own device, so every camera uses channel 1.
                    iChanel_No_1 = 1
                    iChanel_No_2 = 1
                    iChanel_No_3 = 1
                    iChanel_No_4 = 1

                    MDI.StatusBar.Items("MSG").Text = Login_DVR_IP()
                ElseIf iCCTV_Connectivity_Type = CCTV_Connectivity_Type.RTSP Then
                    bln_Active_First_Camera = IIf(CDbl(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Active_First_RTSP_Camera", 0)) = 1, True, False)
                    bln_Active_Second_Camera = IIf(CDbl(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Active_Second_RTSP_Camera", 0)) = 1, True, False)
                    bln_Active_Third_Camera = IIf(CDbl(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Active_Third_RTSP_Camera", 0)) = 1, True, False)
                    bln_Active_Four_Camera = IIf(CDbl(oApplicationSetting_FirstLicense.INIRead("", sSection_Name, "Active_Four_RTSP_Camera", 0)) = 1, True, False)

                    MDI.StatusBar.Items("MSG").Text = "Connecting To RTSP Camera..."
                End If
                ' Releasing these ends the window in which GetSettingValues_CCTV can run.
                DsTmp = Nothing
                TmpDw = Nothing
            Else
                ' Clears the enable flag, so a True INI value with no license or facility counts
                ' as disabled.
                Is_CCTV_Enable = 0
            End If
            oApplicationSetting_FirstLicense = Nothing

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.None, True)
        End Try
    End Function

    ''' <summary>
    ''' Filters the view by setting name, takes the first match's SettingValue, then clears the
    ''' filter. An empty table, a missing row or an empty value returns the default, for example
    ''' "150000" when Snap_Delay is absent. An exception is logged and returns an empty string
    ''' instead of the default.
    ''' </summary>
    Private Function GetSettingValues_CCTV(ByVal iSettingName As String, Optional ByVal iDefaultValues As String = "0") As String
        GetSettingValues_CCTV = ""

        Try
            ' An empty table skips filtering entirely and falls through to the default.
            If TmpDw.Count > 0 Then
                TmpDw.RowFilter = " SettingName='" & iSettingName & "' "
                If TmpDw.Count > 0 Then
                    GetSettingValues_CCTV = TmpDw.Item(0)("SettingValue")
                End If
                ' Clearing the filter matters for the next call. A lookup for a missing name
                ' leaves Count at 0, and without this reset the outer check would then skip every
                ' later lookup and return only defaults.
                TmpDw.RowFilter = ""
            End If

            If GetSettingValues_CCTV = "" Then
                GetSettingValues_CCTV = iDefaultValues
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.None, True)
        Finally

        End Try
    End Function


    ''' <summary>
    ''' Parses "x,y~x,y~..." into points, for example "120,421~121,731" gives (120,421) and
    ''' (121,731). An empty string gives an empty list. Non-numeric parts become 0 through Val. An
    ''' entry without a comma throws, the error is swallowed, and only the points parsed before it
    ''' are returned.
    ''' </summary>
    Public Function LoadImageCropingAreaLocation(ByVal sPointString As String) As List(Of Point)
        ' Point is a structure, so each Add stores a copy. Reusing minPoint therefore does not
        ' change entries already in the list.
        Dim minPoint As Point
        Dim MyPoint As New List(Of Point)
        Try
            If sPointString <> "" Then
                '120,421~121,731~398,731~398,418  '1686  ,1080
                Dim arr_Points() As String = sPointString.Split("~")
                If arr_Points.Length > 0 Then
                    For iCount As Integer = 0 To arr_Points.Length - 1
                        '120,421
                        minPoint.X = Val(arr_Points(iCount).Split(",")(0))
                        minPoint.Y = Val(arr_Points(iCount).Split(",")(1))
                        MyPoint.Add(minPoint)
                    Next
                End If
                arr_Points = Nothing
            End If
        Catch ex As Exception
        End Try
        Return MyPoint
    End Function

    ''' <summary>
    ''' Clips the source image to the polygon by drawing it onto a same-size bitmap with the polygon
    ''' as the clip region. It then copies the polygon's bounding rectangle, shows the result in the
    ''' picture box and saves it to the temporary folder, as a compressed JPEG or with a plain Save.
    ''' Errors are shown in a message box rather than logged.
    ''' </summary>
    Public Function CropImage(ByVal _Points As List(Of Point), ByVal bmp As Bitmap, ByVal pic_Image As Windows.Forms.PictureBox, ByVal stmp_Img_Name As String, ByVal blnCompress_Crop_Camera As Boolean)
        Try
            ' An empty polygon shows a prompt and exits, leaving the picture box and files
            ' unchanged.
            If _Points.Count <= 0 Then
                MsgBox("Please Select Image Croping Area In CCTV Setting. || Otherwise Remove Setting For Image Crop.")
                Exit Function
            End If
            Dim path As New System.Drawing.Drawing2D.GraphicsPath()
            path.AddPolygon(_Points.ToArray())

            ' This bounding rectangle is what gets kept. If any point lies outside the image,
            ' Clone throws and the Catch shows the message.
            Dim regionPath As RectangleF = path.GetBounds
            ' A new Bitmap defaults to a 32-bit format with alpha, so pixels outside the clip
            ' region stay transparent.
            Dim bitmap2 As Bitmap = New Bitmap(bmp.Width, bmp.Height)
            Using g As Graphics = Graphics.FromImage(bitmap2)
                g.Clip = New Region(path)
                g.DrawImage(bmp, 0, 0)
                Dim bmpClone As Bitmap = bitmap2.Clone(regionPath, bitmap2.PixelFormat)
                ' Copying into a new bitmap lets the clone be disposed while the copy stays alive
                ' for the picture box.
                Dim bitmap3 As Bitmap = New Bitmap(bmpClone)
                bmpClone.Dispose()
                pic_Image.Image = bitmap3

                If blnCompress_Crop_Camera = True Then
                    Compress_Image_File(bitmap3, stmp_Img_Name)
                Else
                    bitmap3.Save(sCCTV_Folder_Path_Temp & stmp_Img_Name)
                End If
                ' bitmap3 is not disposed here because the picture box is still displaying it.
                bitmap3 = Nothing
            End Using
            bitmap2.Dispose()
            regionPath = Nothing
            path.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Saves the bitmap as a JPEG with quality 50 in the temporary folder, whatever extension the
    ''' given name has.
    ''' </summary>
    Public Sub Compress_Image_File(ByVal bmp1 As Bitmap, ByVal sSave_As_FileName As String)
        Dim myImageCodecInfo As Imaging.ImageCodecInfo
        Dim myEncoder As System.Drawing.Imaging.Encoder
        Dim myEncoderParameter As Imaging.EncoderParameter
        Dim myEncoderParameters As Imaging.EncoderParameters

        myImageCodecInfo = GetEncoder(Imaging.ImageFormat.Jpeg)
        myEncoder = System.Drawing.Imaging.Encoder.Quality

        myEncoderParameters = New Imaging.EncoderParameters(1)

        ' The quality value is passed as a Long (50&), which selects the 64-bit EncoderParameter
        ' overload.
        myEncoderParameter = New Imaging.EncoderParameter(myEncoder, 50&)
        myEncoderParameters.Param(0) = myEncoderParameter

        bmp1.Save(sCCTV_Folder_Path_Temp & sSave_As_FileName, myImageCodecInfo, myEncoderParameters)
    End Sub

    ''' <summary>
    ''' Searches the installed codecs linearly for one whose FormatID matches the format's Guid. It
    ''' returns Nothing when none matches.
    ''' </summary>
    Public Function GetEncoder(ByVal format As System.Drawing.Imaging.ImageFormat) As System.Drawing.Imaging.ImageCodecInfo
        Dim codecs As System.Drawing.Imaging.ImageCodecInfo()
        codecs = System.Drawing.Imaging.ImageCodecInfo.GetImageDecoders()
        Dim codec As System.Drawing.Imaging.ImageCodecInfo

        For Each codec In codecs
            If codec.FormatID = format.Guid Then
                Return codec
            End If
        Next codec
        Return Nothing
    End Function

    ''' <summary>
    ''' Set by Get_CCTV_Loading_Setting from INI keys that depend on the connection type.
    ''' Login_DVR_IP reads them to decide which cameras to log in.
    ''' </summary>
    Public bln_Active_First_Camera As Boolean = False
    Public bln_Active_Second_Camera As Boolean = False
    Public bln_Active_Third_Camera As Boolean = False
    Public bln_Active_Four_Camera As Boolean = False

    ''' <summary>
    ''' In recorder mode these hold the configured channel numbers, and in IP-camera mode each is
    ''' set to 1.
    ''' </summary>
    Public iChanel_No_1 As Integer = 1
    Public iChanel_No_2 As Integer = 2
    Public iChanel_No_3 As Integer = 3
    Public iChanel_No_4 As Integer = 4

    Public iCCTV_View_Count As Integer = 0
    Public bln_Compress_Image_File As Boolean = False
    Public bln_Active_Auto_Store_Image_File_In_Date_Wise_Folder As Boolean = False
    Public bln_Active_Vehicle_Image_Attached_On_Email As Boolean = False
    Public bln_Active_Vehicle_Both_Image_Attached_On_Email As Boolean = False

    ''' <summary>
    ''' Loaded from the settings table, with "0" (off) as the default.
    ''' </summary>
    Public blnActive_Image_Capture_Mandatory_Cam1 As Boolean = False
    Public blnActive_Image_Capture_Mandatory_Cam2 As Boolean = False
    Public blnActive_Image_Capture_Mandatory_Cam3 As Boolean = False
    Public blnActive_Image_Capture_Mandatory_Cam4 As Boolean = False

    Public blnActive_Image_Crop_Facility As Boolean = False
    Public blnActive_Cam1_Crop_Facility As Boolean = False
    Public sCAM1_Crop_Location As String = ""
    Public blnActive_Cam2_Crop_Facility As Boolean = False
    Public sCAM2_Crop_Location As String = ""
    Public blnActive_Cam3_Crop_Facility As Boolean = False
    Public sCAM3_Crop_Location As String = ""
    Public blnActive_Cam4_Crop_Facility As Boolean = False
    Public sCAM4_Crop_Location As String = ""

    ''' <summary>
    ''' Crop polygons for each camera. They start empty and are filled only when that camera's crop
    ''' facility is on, and CropImage refuses to crop with an empty list.
    ''' </summary>
    Public _Points1 As New List(Of Point)
    Public _Points2 As New List(Of Point)
    Public _Points3 As New List(Of Point)
    Public _Points4 As New List(Of Point)

    ''' <summary>
    ''' Per-camera choice of JPEG compression for cropped images, passed to CropImage as
    ''' blnCompress_Crop_Camera.
    ''' </summary>
    Public blnCompress_Cam1_Crop_Image As Boolean = False
    Public blnCompress_Cam2_Crop_Image As Boolean = False
    Public blnCompress_Cam3_Crop_Image As Boolean = False
    Public blnCompress_Cam4_Crop_Image As Boolean = False

End Module
End Namespace
