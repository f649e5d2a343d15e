Option Compare Text

''' <summary>
''' Licence checks of the weighbridge program and of this library, built on Register (serial keys),
''' clsWB_Reg_Key_Lic (registration keys) and the keys kept in Application_Info.ini under
''' sSection_Name. A key is only ever accepted by those checks: with no key, or a key that fails,
''' every routine here refuses.
''' </summary>
Public Module ModLicense

    ''' <summary>
    ''' The licence the program runs on, as iLicense_Type.
    ''' </summary>
    Public Enum License_Type
        Serial_Key_Licnese = 1
        Dongle_Key_Licnese = 2
        Reg_Key_Licnese = 3
    End Enum

    ''' <summary>
    ''' 0 until chosen (FrmLicense_Type) or read back from the INI key License_Type.
    ''' </summary>
    Public iLicense_Type As Short
    ''' <summary>
    ''' The registration key of the company (company master, tblCompany.RegKey), checked for type 3.
    ''' </summary>
    Public sReg_Key_WB As String
    ''' <summary>
    ''' Fields read from a connected dongle; all empty while no dongle is connected.
    ''' </summary>
    Public Arr_Dongle_License(9) As String
    Public sDongle_No As String
    Public sDongle_Comp_Name As String
    Public sDongle_Location As String
    Public sDongle_Dealer As String
    ''' <summary>
    ''' How the program asks for the main licence key (its FrmLicense_Imput_Box, set by its start):
    ''' gives the key typed, "" when none. While nothing is set, no key is asked for.
    ''' </summary>
    Public Ask_License_Key As Func(Of String)

    ''' <summary>
    ''' Result of the last check of the main licence; False until one passes.
    ''' </summary>
    Private blnLicense_Valid As Boolean = False
    Private blnDongle_Connected As Boolean = False

    Private Const KEY_WB_LIC As String = "WB_Lie_Key_11"
    Private Const KEY_WB_DATE As String = "WB_Lie_Date_11"
    Private Const KEY_SMS_LIC As String = "SMS_Lie_Key"
    Private Const KEY_SMS_DATE As String = "SMS_Lie_Date"
    Private Const KEY_CCTV_LIC As String = "CCTV_Lie_Key_6_15"
    Private Const KEY_CCTV_DATE As String = "CCTV_Lie_Date_6_15"
    Private Const KEY_DEV_LIC As String = "Dev_Lie_Key"
    Private Const KEY_DEV_DATE As String = "Dev_Lie_Date"

#Region "Developer licence"
    ''' <summary>
    ''' Guards the library's constructors. The program using its own library sets
    ''' blnLic_Function_Called_From_Software at its start and passes. Anyone else needs a developer
    ''' key for this PC (Register.CheckLicence_For_Developer, key in Application_Info_Dev.ini); a
    ''' valid one sets the flag, otherwise the object is refused with an exception.
    ''' </summary>
    Public Sub Check_Developer_License()
        If blnLic_Function_Called_From_Software Then Exit Sub

        Dim clsReg As New Register
        Dim clsApp As New clsApplicationSetting
        Dim sIni_Dev As String = Setting_Folder_Path_Dev & "\" & clsApp.Setting_File_Path_Dev
        Dim sHdNo As String = clsReg.GetVolumeSerialNumber_New_DEV("C", sIni_Dev)
        Dim sKey As String = clsReg.Decrypt_License(clsApp.INIRead(sIni_Dev, sSection_Name_DEV, KEY_DEV_LIC, ""), "Key")
        Dim dDt As Date = Stored_Date(clsApp.INIRead(sIni_Dev, sSection_Name_DEV, KEY_DEV_DATE, ""))

        If clsReg.CheckLicence_For_Developer(sHdNo, sKey, dDt) = False Then
            sKey = InputBox(" Developer License Not Found, Please Contect To Vendor. " & vbNewLine & " Serial No Is :- " & sHdNo, " Developer License", "")
            If sKey = "" OrElse clsReg.CheckLicence_For_Developer(sHdNo, sKey, Now.Date) = False Then
                Throw New UnauthorizedAccessException(" Developer License Not Found, Please Contact To Software Vendor. Serial No Is :- " & sHdNo)
            End If
            clsApp.INIWrite(sIni_Dev, sSection_Name_DEV, KEY_DEV_LIC, clsReg.Encrypt_License(sKey, "Key"))
            clsApp.INIWrite(sIni_Dev, sSection_Name_DEV, KEY_DEV_DATE, clsReg.Encrypt_License(Format(Now.Date, "yyyy/MM/dd"), "Dt"))
        End If
        blnLic_Function_Called_From_Software = True
    End Sub
#End Region

#Region "Main licence"
    ''' <summary>
    ''' Checks the licence of iLicense_Type (read from the INI when not set) and keeps the result
    ''' for Check_Validity. A serial key that fails is asked for until a valid one is entered or the
    ''' box is left empty. Returns True only when a licence passes.
    ''' </summary>
    Public Function Check_License() As Boolean
        Check_License = False
        Try
            Dim clsApp As New clsApplicationSetting
            If iLicense_Type = 0 Then iLicense_Type = CShort(Val(clsApp.INIRead("", sSection_Name, "License_Type", "0")))

            Check_License = Check_Stored_License(True)
            If Check_License Then clsApp.INIWrite("", sSection_Name, "License_Type", CStr(iLicense_Type))
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function

    ''' <summary>
    ''' Checks the stored licence again against today's date, without asking for a key. True when
    ''' it passes.
    ''' </summary>
    Public Function Check_License_On_Today_Date() As Boolean
        Check_License_On_Today_Date = False
        Try
            Check_License_On_Today_Date = Check_Stored_License(False)
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function

    ''' <summary>
    ''' True when the program must not run on: no licence has passed, or the end date of the one
    ''' that passed (sLicense_End_Date, yyyyMMdd) is before today.
    ''' </summary>
    Public Function Check_Validity() As Boolean
        If Not blnLicense_Valid Then Return True
        Return Val(sLicense_End_Date) < Val(Now.ToString("yyyyMMdd"))
    End Function

    ''' <summary>
    ''' Like Check_Validity, but checks the stored licence again first. True when it fails.
    ''' </summary>
    Public Function Check_Validity_New() As Boolean
        If Not Check_License_On_Today_Date() Then Return True
        Return Check_Validity()
    End Function

    ''' <summary>
    ''' Clears the stored serial key and its date, so the next Check_License asks for a new key.
    ''' </summary>
    Public Sub Remove_Licence_Key()
        Try
            Dim clsApp As New clsApplicationSetting
            clsApp.INIWrite("", sSection_Name, KEY_WB_LIC, "")
            clsApp.INIWrite("", sSection_Name, KEY_WB_DATE, "")
            blnLicense_Valid = False
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' The serial number of this PC that a serial key is made for.
    ''' </summary>
    Public Function Get_License_Serial_No() As String
        Dim clsReg As New Register
        Return clsReg.GetVolumeSerialNumber_New("C")
    End Function

    ''' <summary>
    ''' True when the dealer's time interval (the date set as DtpTimeInterval in System Setting) has
    ''' passed, or no such date is stored.
    ''' </summary>
    Public Function Check_Dealer_Interval() As Boolean
        Check_Dealer_Interval = True
        Try
            Dim clsApp As New clsApplicationSetting
            Dim sDt As String = clsApp.INIRead("", sSection_Name, "DtpTimeInterval", "")
            If IsDate(sDt) AndAlso Now.Date <= CDate(sDt).Date Then
                Check_Dealer_Interval = False
            Else
                MsgBox(" Software Time Interval Is Over, Please Contact To Your Dealer.", MsgBoxStyle.Information, sMSG_Title)
            End If
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function

    Private Function Check_Stored_License(ByVal blnAsk_Key As Boolean) As Boolean
        Dim blnResult As Boolean = False
        If iLicense_Type = License_Type.Serial_Key_Licnese Then
            blnResult = Check_Serial_Key(blnAsk_Key)
        ElseIf iLicense_Type = License_Type.Dongle_Key_Licnese Then
            Check_Dongle_Connected()
            blnResult = blnDongle_Connected
        ElseIf iLicense_Type = License_Type.Reg_Key_Licnese Then
            blnResult = Check_Reg_Key()
        End If
        blnLicense_Valid = blnResult
        Return blnResult
    End Function

    Private Function Check_Serial_Key(ByVal blnAsk_Key As Boolean) As Boolean
        Dim clsReg As New Register
        Dim clsApp As New clsApplicationSetting
        Dim sHdNo As String = clsReg.GetVolumeSerialNumber_New("C")
        Dim sKey As String = clsReg.Decrypt_License(clsApp.INIRead("", sSection_Name, KEY_WB_LIC, ""), "Key")
        Dim dDt As Date = Stored_Date(clsApp.INIRead("", sSection_Name, KEY_WB_DATE, ""))

        If clsReg.CheckLicence_On_HDNo(sHdNo, sKey, dDt, sSection_Name, KEY_WB_LIC) Then Return True
        If Not blnAsk_Key Then Return False

        Do
            sKey = If(Ask_License_Key Is Nothing, "", Ask_License_Key())
            If sKey = "" Then Return False
            If clsReg.CheckLicence_On_HDNo(sHdNo, sKey, Now.Date, sSection_Name, KEY_WB_LIC) Then
                clsApp.INIWrite("", sSection_Name, KEY_WB_LIC, clsReg.Encrypt_License(sKey, "Key"))
                clsApp.INIWrite("", sSection_Name, KEY_WB_DATE, clsReg.Encrypt_License(Format(Now.Date, "yyyy/MM/dd"), "Dt"))
                Return True
            End If
            MsgBox(" Enter Valid License Key.", MsgBoxStyle.OkOnly, sMSG_Title)
        Loop
    End Function

    Private Function Check_Reg_Key() As Boolean
        If sReg_Key_WB = "" Then Return False
        Dim oReg_Key As New clsWB_Reg_Key_Lic
        Dim iApp_Type As Int16, dActivation As Date, dValid As Date
        Dim sError As String = "", sNo_Of As String = ""
        Dim sPlantID As String = sComp_PlantID
        Return oReg_Key.Check_WB_Reg_Key_Lic(sComp_Name, sReg_Key_WB, iApp_Type, dActivation, dValid, sError, sNo_Of, pPlantID:=sPlantID)
    End Function

    ''' <summary>
    ''' A date stored with Register.Encrypt_License(..., "Dt"); Nothing (today for the checks) when
    ''' none is stored.
    ''' </summary>
    Private Function Stored_Date(ByVal sStored As String) As Date
        Dim clsReg As New Register
        Dim sDt As String = clsReg.Decrypt_License(sStored, "Dt")
        If sDt <> "" AndAlso IsDate(sDt) Then Return CDate(sDt)
        Return Nothing
    End Function
#End Region

#Region "Dongle"
    ''' <summary>
    ''' Reads the licence fields of the dongle into Arr_Dongle_License and the sDongle_ values. No
    ''' dongle reader is installed with this library, so the dongle is reported as not connected and
    ''' the dongle licence refuses.
    ''' </summary>
    Public Sub Check_Dongle_Connected()
        blnDongle_Connected = False
        Arr_Dongle_License = New String(9) {}
        sDongle_No = "" : sDongle_Comp_Name = "" : sDongle_Location = "" : sDongle_Dealer = ""
        MsgBox(" Dongle Not Connected, Please Connect License Dongle.", MsgBoxStyle.Critical, sMSG_Title)
    End Sub

    ''' <summary>
    ''' Text for an error code of the dongle driver setup (InstDriver / UninstallDriver).
    ''' </summary>
    Public Function Dongle_Error(ByVal iError_Code As Short) As String
        Return " Dongle Driver Error No :- " & iError_Code
    End Function
#End Region

#Region "SMS / e-mail and CCTV licences"
    ''' <summary>
    ''' SMS/e-mail licence. "Check" checks the stored key; "Active" asks for a key for this PC and
    ''' stores it when Register.CheckLicence_On_HDNo_SMS accepts it. Sets Is_SMS_License_Enable.
    ''' </summary>
    Public Function SMS_License_Checking_5_12(ByVal pMode As String) As Boolean
        SMS_License_Checking_5_12 = False
        Try
            Dim clsReg As New Register
            Dim clsApp As New clsApplicationSetting
            Dim sHdNo As String = clsReg.GetVolumeSerialNumber_New("C")
            If pMode = "Active" Then
                Dim sKey As String = InputBox(" Please Contect To Vendor... " & vbNewLine & " Serial No Is :- SMS " & sHdNo & vbNewLine & " Please Enter Your Registration Code:-", "Registration SMS/Email", "")
                If sKey <> "" AndAlso clsReg.CheckLicence_On_HDNo_SMS(sHdNo, sKey, Now.Date) Then
                    clsApp.INIWrite("", sSection_Name, KEY_SMS_LIC, clsReg.Encrypt_License(sKey, "Key"))
                    clsApp.INIWrite("", sSection_Name, KEY_SMS_DATE, clsReg.Encrypt_License(Format(Now.Date, "yyyy/MM/dd"), "Dt"))
                ElseIf sKey <> "" Then
                    MsgBox(" Enter Valid License Key.", MsgBoxStyle.OkOnly, sMSG_Title)
                End If
            End If
            Dim sStored As String = clsReg.Decrypt_License(clsApp.INIRead("", sSection_Name, KEY_SMS_LIC, ""), "Key")
            Dim dDt As Date = Stored_Date(clsApp.INIRead("", sSection_Name, KEY_SMS_DATE, ""))
            SMS_License_Checking_5_12 = clsReg.CheckLicence_On_HDNo_SMS(sHdNo, sStored, dDt, sSection_Name, KEY_SMS_LIC)
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
        Is_SMS_License_Enable = SMS_License_Checking_5_12
    End Function

    ''' <summary>
    ''' CCTV licence, as SMS_License_Checking_5_12 with Register.CheckLicence_On_HDNo_CCTV. Sets
    ''' Is_CCTV_License_Enable.
    ''' </summary>
    Public Function CCTV_License_Checking_3_12(ByVal pMode As String) As Boolean
        CCTV_License_Checking_3_12 = False
        Try
            Dim clsReg As New Register
            Dim clsApp As New clsApplicationSetting
            Dim sHdNo As String = clsReg.GetVolumeSerialNumber_New("C")
            If pMode = "Active" Then
                Dim sKey As String = InputBox(" Please Contect To Vendor... " & vbNewLine & " Serial No Is :- CCTV " & sHdNo & vbNewLine & " Please Enter Your Registration Code:-", "Registration CCTV", "")
                If sKey <> "" AndAlso clsReg.CheckLicence_On_HDNo_CCTV(sHdNo, sKey, Now.Date) Then
                    clsApp.INIWrite("", sSection_Name, KEY_CCTV_LIC, clsReg.Encrypt_License(sKey, "Key"))
                    clsApp.INIWrite("", sSection_Name, KEY_CCTV_DATE, clsReg.Encrypt_License(Format(Now.Date, "yyyy/MM/dd"), "Dt"))
                ElseIf sKey <> "" Then
                    MsgBox(" Enter Valid License Key.", MsgBoxStyle.OkOnly, sMSG_Title)
                End If
            End If
            Dim sStored As String = clsReg.Decrypt_License(clsApp.INIRead("", sSection_Name, KEY_CCTV_LIC, ""), "Key")
            Dim dDt As Date = Stored_Date(clsApp.INIRead("", sSection_Name, KEY_CCTV_DATE, ""))
            CCTV_License_Checking_3_12 = clsReg.CheckLicence_On_HDNo_CCTV(sHdNo, sStored, dDt, sSection_Name, KEY_CCTV_LIC)
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
        Is_CCTV_License_Enable = CCTV_License_Checking_3_12
    End Function
#End Region

End Module
