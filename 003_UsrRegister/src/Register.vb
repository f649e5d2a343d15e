Option Compare Text
Imports System.Data.OracleClient
Imports Microsoft.Win32
Imports System.IO
Imports System.Management
Imports System.Net.Mail
Imports System.Text
Imports System.Data.SqlClient
''' <summary>
''' Groups machine-fingerprint helpers that read the disk volume, board, MAC, CPU and drive model
''' through WMI. It also keeps a persisted random machine number and runs several license-key
''' checks. Each check recomputes the expected key from a hardware number and a date and compares it
''' with the entered key. Several checks also publish their outcome in the shared sLicense_Validity
''' and sLicense_End_Date.
''' </summary>
Public Class Register
    ''' <summary>
    ''' After the HDNo, SMS, EMail and CCTV key checks, clsExp.Expire_Check is consulted. When it is
    ''' true and both a section name and a key name are given, the stored license entry is removed
    ''' from the settings INI file.
    ''' </summary>
    Private clsExp As New ClsExpire
    Public Sub New()
        Try
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns a five-digit random number used as the machine number. It is cached in the shared
    ''' sVolumeSerialNumber, so only the first call per process reads or writes the INI file. The
    ''' saved number is reused only while the encrypted C: fingerprint stored beside it still equals
    ''' the current one; otherwise a new number is drawn and both values are rewritten. Any
    ''' exception leaves the result empty.
    ''' </summary>
    Public Function GetVolumeSerialNumber_New(driveletter As String) As String
        Dim VolumeNumber_FromID As String = ""
        Try
            If sVolumeSerialNumber = "" Then
                Dim iRandom_Number As Long = 0
                Dim sRandom_Number As String = ""
                Dim objIDEx As New Register
                Dim clsApp_Setting As New clsApplicationSetting
                ' The current C: fingerprint decides whether the saved number still belongs to
                ' this machine. That fingerprint is the volume serial, or the board serial or MAC
                ' as fallbacks.
                Dim sCurVolumeNo As String = GetVolumeSerialNumber("C")
                Dim sINIVolumeNo As String = clsEncript_Descript.Decrypt(clsApp_Setting.INIRead("", sSection_Name, "VolumeNumber_FromID", ""), "YOUR-PASSPHRASE")
                sRandom_Number = clsEncript_Descript.Decrypt(clsApp_Setting.INIRead("", sSection_Name, "Random_Number", ""), "YOUR-PASSPHRASE")

                ' Any mismatch discards the saved number so a fresh one is drawn and saved. This
                ' happens, for example, when the settings file is copied to a machine with another
                ' C: serial.
                If sCurVolumeNo <> sINIVolumeNo Then
                    sRandom_Number = ""
                End If
                If sRandom_Number = "" Then
retry_Random_Number:
                    Randomize()
                    ' Rnd returns a value in [0, 1), so 99999 * Rnd floored gives 0 through 99998.
                    ' The retry below keeps drawing until the value has five digits, so a saved
                    ' number always lies in 10000..99998. For example, 0.5 gives 49999, which is
                    ' kept; 0.05 gives 4999, which is redrawn.
                    iRandom_Number = CInt(Math.Floor(99999 * Rnd()))
                    If Len(CStr(iRandom_Number)) < 5 Then
                        GoTo retry_Random_Number
                    Else
                        ' The number and the current fingerprint are written together so the next
                        ' run can test whether they still match. Both use the same encryption and
                        ' passphrase that the reads above use to decode them.
                        clsApp_Setting.INIWrite("", sSection_Name, "Random_Number", clsEncript_Descript.Encrypt(iRandom_Number, "YOUR-PASSPHRASE"))
                        clsApp_Setting.INIWrite("", sSection_Name, "VolumeNumber_FromID", clsEncript_Descript.Encrypt(sCurVolumeNo, "YOUR-PASSPHRASE"))
                        sRandom_Number = Mid(iRandom_Number, 1, 5)
                    End If
                End If
                ' Mid caps the value at five characters. Later calls return this cached value
                ' without reading the INI file again.
                sVolumeSerialNumber = Mid(sRandom_Number, 1, 5)
                objIDEx = Nothing
                clsApp_Setting = Nothing
            End If
            VolumeNumber_FromID = sVolumeSerialNumber
        Catch ex As Exception
        End Try
        Return VolumeNumber_FromID
    End Function
    ''' <summary>
    ''' Same algorithm as GetVolumeSerialNumber_New, but it reads and writes the INI file at
    ''' pINIPath_Dev under sSection_Name_DEV and caches in sVolumeSerialNumber_Dev. The two numbers
    ''' are therefore kept and refreshed independently.
    ''' </summary>
    Public Function GetVolumeSerialNumber_New_DEV(driveletter As String, pINIPath_Dev As String) As String
        Dim VolumeNumber_FromID As String = ""
        Try
            If sVolumeSerialNumber_Dev = "" Then
                Dim iRandom_Number As Long = 0
                Dim sRandom_Number As String = ""
                Dim objIDEx As New Register
                Dim clsApp_Setting As New clsApplicationSetting
                Dim sCurVolumeNo As String = GetVolumeSerialNumber("C")
                Dim sINIVolumeNo As String = clsEncript_Descript.Decrypt(clsApp_Setting.INIRead(pINIPath_Dev, sSection_Name_DEV, "VolumeNumber_FromID", ""), "YOUR-PASSPHRASE")
                sRandom_Number = clsEncript_Descript.Decrypt(clsApp_Setting.INIRead(pINIPath_Dev, sSection_Name_DEV, "Random_Number", ""), "YOUR-PASSPHRASE")

                If sCurVolumeNo <> sINIVolumeNo Then
                    sRandom_Number = ""
                End If
                If sRandom_Number = "" Then
retry_Random_Number:
                    Randomize()
                    iRandom_Number = CInt(Math.Floor(99999 * Rnd()))
                    If Len(CStr(iRandom_Number)) < 5 Then
                        GoTo retry_Random_Number
                    Else
                        clsApp_Setting.INIWrite(pINIPath_Dev, sSection_Name_DEV, "Random_Number", clsEncript_Descript.Encrypt(iRandom_Number, "YOUR-PASSPHRASE"))
                        clsApp_Setting.INIWrite(pINIPath_Dev, sSection_Name_DEV, "VolumeNumber_FromID", clsEncript_Descript.Encrypt(sCurVolumeNo, "YOUR-PASSPHRASE"))
                        sRandom_Number = Mid(iRandom_Number, 1, 5)
                    End If
                End If
                sVolumeSerialNumber_Dev = Mid(sRandom_Number, 1, 5)
                objIDEx = Nothing
                clsApp_Setting = Nothing
            End If
            VolumeNumber_FromID = sVolumeSerialNumber_Dev
        Catch ex As Exception
        End Try
        Return VolumeNumber_FromID
    End Function
    ''' <summary>
    ''' Reads the volume serial of the drive letter plus a colon from Win32_LogicalDisk. When that
    ''' serial is empty it falls back to the motherboard serial, then to the first IP-enabled MAC.
    ''' An error ends the method with whatever was collected so far.
    ''' </summary>
    Public Function GetVolumeSerialNumber(ByVal driveletter As String) As String
        Dim VolumeNumber As String = ""
        Try
            ' Backslashes and single quotes are escaped because the letter is placed inside a
            ' quoted WQL string literal. Passing "C" yields the condition Name = 'C:'.
            Dim sDrive As String = Replace(Replace(driveletter, "\", "\\"), "'", "\'")
            Dim searcher As ManagementObjectSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_LogicalDisk WHERE Name = '" + sDrive + ":'")
            Dim obj As ManagementObject
            ' Only the first matching disk is read. If the query returns no rows, VolumeNumber
            ' stays empty and the fallbacks run. A disk whose serial value is Nothing throws on
            ' ToString, which jumps to Catch, skips the fallbacks and returns "".
            For Each obj In searcher.Get()
                VolumeNumber = obj("VolumeSerialNumber").ToString
                Exit For
            Next
            If VolumeNumber <> "" Then
            Else
                VolumeNumber = GetMotherBoardID()
                If VolumeNumber = "" Then
                    VolumeNumber = GetMACAddress()
                End If
            End If
        Catch ex As Exception
        End Try
        Return VolumeNumber
    End Function

    ''' <summary>
    ''' Turns a hardware string into a four-digit code. Zeros are stripped, each remaining character
    ''' becomes its decimal character code, and the distinct digits 1-9 found are collected in
    ''' ascending order. The digits are padded with 6s to at least four, multiplied by 4 and cut to
    ''' the first four digits. Example: "A0B1" becomes "AB1", then "656649", then digits "4569";
    ''' 4569*4 = 18276, so the result is "1827".
    ''' </summary>
    Public Function get_Numeric_MAC_ID(ByVal sHdNo As String) As String
        Dim sLicenseKey As String = ""
        Try
            Dim i, j As Short
            Dim sPc_No As String
            Dim sPc_Num As String
            Dim sTemp As String

            ' Zeros are removed before coding. Zeros that appear inside the character codes are
            ' ignored later as well, because the digit loop runs only from 1 to 9.
            sHdNo = Replace(sHdNo, "0", "")      'remove zeros
            sPc_Num = ""
            For i = 1 To Len(sHdNo)          'change each alphabet to ascii value
                sPc_Num = sPc_Num + CStr(Asc(Mid(sHdNo, i, 1)))
            Next i
            sPc_No = ""
            sTemp = sPc_Num
            ' Each digit 1-9 is appended at most once and in ascending order, no matter where or
            ' how often it appears in the codes.
            For i = 1 To 9
                If InStr(1, sTemp, CStr(i)) > 0 Then
                    sPc_No = sPc_No + CStr(i)
                    sTemp = Replace(sTemp, CStr(i), "")
                End If
            Next i
            ' Fewer than four distinct digits are padded with 6s. An empty input gives "6666",
            ' then 26664, so the result is "2666".
            If Len(sPc_No) = 0 Then
                sPc_No = "6666"
            End If
            If Len(sPc_No) = 1 Then sPc_No = sPc_No + "666"
            If Len(sPc_No) = 2 Then sPc_No = sPc_No + "66"
            If Len(sPc_No) = 3 Then sPc_No = sPc_No + "6"
            ' There are at most nine digits, so the product stays well inside Double's exact
            ' range, and Math.Round yields a whole number that is then stored as text. For
            ' example, "123456789" gives 493827156, so the result is "4938".
            sPc_No = Math.Round(CDbl(sPc_No) * 4, 0)
            sLicenseKey = Mid(sPc_No, 1, 4)
        Catch ex As Exception
            ' Unlike most methods here, errors are shown to the user; the method still returns "".
            MsgBox(ex.Message, , sMSG_Title)
        End Try
        Return sLicenseKey
    End Function
    ''' <summary>
    ''' Returns the MAC of the first adapter reporting IPEnabled, with colons removed, so
    ''' "00:11:22:33:44:55" becomes "001122334455". It returns "" when no adapter qualifies or on
    ''' any error.
    ''' </summary>
    Public Function GetMACAddress() As String
        Dim Str As String = ""
        Try
            Dim mc As ManagementClass = New ManagementClass("Win32_NetworkAdapterConfiguration")
            Dim moc As ManagementObjectCollection = mc.GetInstances()
            Dim MACAddress As String = String.Empty
            For Each mo As ManagementObject In moc
                ' Once an address is found, this test fails for the remaining adapters, so they
                ' are neither read nor disposed. The Replace below then just reapplies to the kept
                ' value.
                If MACAddress.Equals(String.Empty) Then
                    If CBool(mo("IPEnabled")) Then MACAddress = mo("MacAddress").ToString()
                    mo.Dispose()
                End If
                MACAddress = MACAddress.Replace(":", String.Empty)
            Next
            Str = MACAddress
        Catch
        End Try
        Return Str
    End Function

    ''' <summary>
    ''' Returns the SerialNumber of the first Win32_BaseBoard row found through the given management
    ''' scope. Any connection or query error leaves "".
    ''' </summary>
    Public Function GetMotherBoardID() As String

        Dim Str As String = ""
        Try
            Dim connectionOptions As ConnectionOptions = New ConnectionOptions()
            connectionOptions.Username = ""
            connectionOptions.Password = ""
            Dim connectionScope As ManagementScope = New ManagementScope("\\machineID")
            Dim objectQuery As ObjectQuery = New ObjectQuery("select SerialNumber from Win32_BaseBoard")
            Dim objectSearcher As ManagementObjectSearcher = New ManagementObjectSearcher(connectionScope, objectQuery)
            Dim objectCollection As ManagementObjectCollection = objectSearcher.Get()
            Dim mngtObj As ManagementObject
            For Each mngtObj In objectCollection
                Str = mngtObj("SerialNumber").ToString()
                Exit For
            Next
        Catch
        End Try
        Return Str
    End Function
    ''' <summary>
    ''' Returns the ProcessorId of the first processor. This method has no Try, so WMI errors or a
    ''' missing ProcessorId value reach the caller, unlike the other fingerprint methods.
    ''' </summary>
    Public Function Get_CPU_Info() As String
        Dim Strx As String = ""
        Dim sCPUSerial As String = String.Empty
        Dim Hash1 As String = String.Empty
        Dim mc As ManagementClass = New ManagementClass("Win32_Processor")
        Dim moc As ManagementObjectCollection = mc.GetInstances()
        For Each mo As ManagementObject In moc
            If sCPUSerial = String.Empty Then
                sCPUSerial = mo.Properties("ProcessorId").Value.ToString
                Strx = sCPUSerial
                Exit For
            End If
        Next
        Return Strx
    End Function
    ''' <summary>
    ''' The result is the Model string of the first Win32_DiskDrive row. It is "" when there is no
    ''' row or on error.
    ''' </summary>
    Public Function GetHDDPhysicalID() As String
        Dim sHDSerialNo As String = ""
        Try
            Dim ModelName As String = ""
            Dim InterfaceType As String = ""
            Dim searcher As ManagementObjectSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")
            Dim obj As ManagementObject
            For Each obj In searcher.Get()
                ModelName = obj("Model").ToString
                InterfaceType = obj("InterfaceType").ToString
                Exit For
            Next
            sHDSerialNo = ModelName
        Catch ex As Exception
        End Try
        Return sHDSerialNo
    End Function
    ''' <summary>
    ''' Deletes HKLM\Software\SampleApp and confirms with a message box. DeleteSubKey with True
    ''' throws when the key is missing or still has subkeys. That error, like lacking rights to open
    ''' HKLM for writing, is swallowed and no message appears.
    ''' </summary>
    Public Function DeleteRegistryKey() As Boolean
        Try
            Dim registryKey As RegistryKey
            registryKey = My.Computer.Registry.LocalMachine.OpenSubKey("Software", True)
            registryKey.DeleteSubKey("SampleApp", True)
            registryKey.Close()
            MsgBox("Registry Key Deleted...", , sMSG_Title)
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Compares each physical media serial, then the C: volume serial, with fixed values, returning
    ''' at the first match. An error in the first search still lets the second search run.
    ''' </summary>
    Private Sub CheckHDSN()
        Try
            Dim search As New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_PhysicalMedia")
            Dim information As ManagementObject
            For Each information In search.Get()
                Dim sysdrive As String = information("SerialNumber").ToString.Trim()
                If sysdrive = "Y2S0RKFE" Then
                    Return
                End If
            Next
        Catch ex As Exception
        End Try
        Try
            Dim searcher As New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_LogicalDisk WHERE DeviceID = 'C:'")
            For Each queryObj As ManagementObject In searcher.Get()
                Dim sysdrive As String = queryObj("VolumeSerialNumber").ToString.Trim()
                If sysdrive = "226C1A0B" Then
                    Return
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    Public Sub Test()
    End Sub
    ''' <summary>
    ''' Checks that a 35-character registration key matches the given company and has not expired.
    ''' The expected text is company (16), hardware number (8), user count (3) and date (8), each
    ''' encoded with EnCrypt. The key is unscrambled into the same layout, and only the first 16
    ''' characters are compared. Returns False on a mismatch, on expiry, or on any error.
    ''' </summary>
    Public Function CheckLicence_On_Companny_Name(ByVal sCoName As String, ByVal HdNo As String, ByVal sNoOfUsr As String, ByVal sDate As String, ByVal sRegKey As String) As Boolean
        Try
            Dim sregfile As String
            Dim sKeyInFile As String
            Dim sKeyInDB As String


            CheckLicence_On_Companny_Name = False
            ' Each field is cut to its slot width before encoding. A company name shorter than 16
            ' characters lets the following fields slide into the compared first 16 characters, so
            ' the key must have been built the same way.
            sCoName = EnCrypt(Mid(sCoName, 1, 16))
            HdNo = EnCrypt(Mid(HdNo, 1, 8))
            sNoOfUsr = EnCrypt(Mid(sNoOfUsr, 1, 3))
            Dim sDate7 As String
            sDate7 = EnCrypt(Mid(sDate, 1, 8))
            ' Only the first 16 characters of sKeyInDB are used below. Under Option Compare Text
            ' they are compared case-insensitively.
            sKeyInDB = sCoName + HdNo + sNoOfUsr + sDate7
            ' The key stores five 7-character blocks out of order, and taking the blocks that
            ' start at 8, 22, 15, 29 and 1 restores the encoded text. For example,
            ' "AAAAAAABBBBBBBCCCCCCCDDDDDDDEEEEEEE" becomes "BBBBBBBDDDDDDDCCCCCCCEEEEEEEAAAAAAA".
            ' GetVersion uses the same order.
            sKeyInFile = Mid(sRegKey, 8, 7) + Mid(sRegKey, 22, 7) + Mid(sRegKey, 15, 7) + Mid(sRegKey, 29, 7) + Mid(sRegKey, 1, 7)
            '-------------------------------- added  for company name hacking
            If Mid(sKeyInDB, 1, 16) <> Mid(sKeyInFile, 1, 16) Then
                MsgBox(" Company Not Registered, Please Register Company...  :-", , sMSG_Title)
            Else
                sKeyInFile = DeCrypt(sKeyInFile)
                ' Characters 28-35 of the decoded text hold the date. They are split as two, two
                ' and four digits with slashes and parsed by CDate under the current culture. Text
                ' that CDate cannot parse throws, and the method returns False.
                Dim iExpDate As String = Mid(sKeyInFile, 28, 8)
                If iExpDate <> "" Then
                    iExpDate = Mid(iExpDate, 1, 2) & "/" & Mid(iExpDate, 3, 2) & "/" & Mid(iExpDate, 5, 8)
                    Dim dt As Date = CDate(iExpDate)
                    ' A Compare result of 0 or more counts the expiry day itself as expired. The
                    ' message shows the machine number from GetVolumeSerialNumber_New, and the
                    ' GoTo skips setting True.
                    Dim iCompare As Long = Date.Compare(Now.Date, dt)

                    If iCompare >= 0 Then
                        MsgBox(" Liecence Expire, Please Contect Office :-" & UCase(GetVolumeSerialNumber_New("C")), , sMSG_Title)
                        GoTo Handler
                    End If
                End If
                ' This line is also reached when the date slot is empty, so such a key passes
                ' without any expiry test.
                CheckLicence_On_Companny_Name = True
            End If

Handler:
        Catch ex As Exception
        End Try
    End Function


    ''' <summary>
    ''' Computes one candidate key per validity period from the numeric hardware number and the
    ''' start date. sRegKey is accepted if it equals a candidate and that period, counted from Dt,
    ''' has not ended. The method also sets the shared sLicense_Validity and sLicense_End_Date
    ''' (yyyyMMdd) and warns near expiry. For iCountry_ID 1 it accepts only periods up to a month.
    ''' Non-numeric input or overflow returns False silently.
    ''' </summary>
    Public Function CheckLicence_On_HDNo(ByVal HdNo As String, ByVal sRegKey As String, ByVal Dt As Date, Optional ByVal sApp_Name As String = "", Optional ByVal sLic_Key As String = "") As Boolean
        Try

            CheckLicence_On_HDNo = False
            If sRegKey = "" Then
                Exit Function
            End If

            Dim iDay As Integer = 1
            Dim lKey_7 As Long, lKey_Y As Long, lKey_2Y As Long, lKey_3Y As Long, lKey_10Y As Long, lKey_Month As Long
            Dim lKey_Week As Long, lKey_15D As Long
            Dim Val_2 As String

            ' Nothing is the Date default value, so an unset date makes the period count from
            ' today.
            If Dt = Nothing Then
                Dt = Now.Date
            End If
            ' iDay is the start date in yyMMdd form read as a number, so the candidate keys differ
            ' for each start date.
            iDay = Val(Dt.ToString("yyMMdd"))

            ' HdNo must be numeric because it is converted implicitly in the arithmetic below.
            ' Text that is not a number throws, and the method returns False.
            Val_2 = HdNo
            ' Each candidate is HdNo*999/1972*iDay times a period multiplier, rounded to Long on
            ' assignment. The multipliers are 951 (two days), 952 (week), 953 (fifteen days), 1001
            ' (month), 1002 (year), 1003 (two years) and 1004 (full). For HdNo "1972" each
            ' candidate is exactly 999*iDay*multiplier. A product beyond the Long range throws,
            ' and the method returns False.
            lKey_Month = (Val_2 * 999 / 1972 * iDay * 1001)
            lKey_Y = (Val_2 * 999 / 1972 * iDay * 1002)
            lKey_2Y = (Val_2 * 999 / 1972 * iDay * 1003)
            lKey_10Y = (Val_2 * 999 / 1972 * iDay * 1004)
            lKey_7 = (Val_2 * 999 / 1972 * iDay * 951)
            lKey_Week = (Val_2 * 999 / 1972 * iDay * 952)
            lKey_15D = (Val_2 * 999 / 1972 * iDay * 953)
            '======================================================= Day week Month
            If lKey_7 = CDbl(sRegKey) Then
                ' sRegKey is compared as a number via CDbl, and the branches are tried in the
                ' order written; the first match wins.
                sLicense_Validity = "2 - Days"
                sLicense_End_Date = DateAdd(DateInterval.Day, 2, Dt).ToString("yyyyMMdd")
                ' A Compare result of 0 or less keeps the license valid through the end date
                ' inclusive. For the two-day period, the warning shows only on the last day.
                Dim iCompare As Long = Date.Compare(Now.Date, DateAdd(DateInterval.Day, 2, Dt))
                If iCompare <= 0 Then
                    CheckLicence_On_HDNo = True
                    If DateDiff(DateInterval.Day, Now.Date, DateAdd(DateInterval.Day, 2, Dt)) = 0 Then
                        MsgBox(" Please Renew You Weighbridge Software License, " & vbCrLf & vbCrLf & _
                               " Company Name :- " & sComp_Name & " - " & sComp_PlantID & vbCrLf & vbCrLf & _
                               " It Is Expire On :- " & Format(DateAdd(DateInterval.Day, 2, Dt), "dd/MM/yyyy") & vbCrLf & vbCrLf & _
                               " File => System Setting => Admin Setting => Renew License Button. ", , sMSG_Title)
                    End If
                Else
                    CheckLicence_On_HDNo = False
                End If

            ElseIf lKey_Week = CDbl(sRegKey) Then
                sLicense_Validity = "1 - Week"
                ' The one-week period ends 8 days after Dt and warns from one day before the end.
                sLicense_End_Date = DateAdd(DateInterval.Day, 8, Dt).ToString("yyyyMMdd")
                Dim iCompare As Long = Date.Compare(Now.Date, DateAdd(DateInterval.Day, 8, Dt))
                If iCompare <= 0 Then
                    CheckLicence_On_HDNo = True
                    If DateDiff(DateInterval.Day, Now.Date, DateAdd(DateInterval.Day, 8, Dt)) <= 1 Then
                        MsgBox(" Please Renew You Weighbridge Software License, " & vbCrLf & vbCrLf & _
                     " Company Name :- " & sComp_Name & " - " & sComp_PlantID & vbCrLf & vbCrLf & _
                     " It Is Expire On :- " & Format(DateAdd(DateInterval.Day, 8, Dt), "dd/MM/yyyy") & vbCrLf & vbCrLf & _
                     " File => System Setting => Admin Setting => Renew License Button. ", , sMSG_Title)
                    End If
                Else
                    CheckLicence_On_HDNo = False
                End If
            ElseIf lKey_15D = CDbl(sRegKey) Then
                sLicense_Validity = "15 - Days"
                ' The fifteen-day period ends 15 days after Dt and warns within the last 5 days.
                sLicense_End_Date = DateAdd(DateInterval.Day, 15, Dt).ToString("yyyyMMdd")
                Dim iCompare As Long = Date.Compare(Now.Date, DateAdd(DateInterval.Day, 15, Dt))
                If iCompare <= 0 Then
                    CheckLicence_On_HDNo = True
                    If DateDiff(DateInterval.Day, Now.Date, DateAdd(DateInterval.Day, 15, Dt)) <= 5 Then
                        MsgBox(" Please Renew You Weighbridge Software License, " & vbCrLf & vbCrLf & _
                     " Company Name :- " & sComp_Name & " - " & sComp_PlantID & vbCrLf & vbCrLf & _
                     " It Is Expire On :- " & Format(DateAdd(DateInterval.Day, 15, Dt), "dd/MM/yyyy") & vbCrLf & vbCrLf & _
                     " File => System Setting => Admin Setting => Renew License Button. ", , sMSG_Title)
                    End If
                Else
                    CheckLicence_On_HDNo = False
                End If
            ElseIf lKey_Month = CDbl(sRegKey) Then
                sLicense_Validity = "1 - Month"
                ' DateAdd by months clamps to the month end, so a start on day 31 ends on the last
                ' day of a shorter following month.
                sLicense_End_Date = DateAdd(DateInterval.Month, 1, Dt).ToString("yyyyMMdd")
                Dim iCompare As Long = Date.Compare(Now.Date, DateAdd(DateInterval.Month, 1, Dt))
                If iCompare <= 0 Then
                    CheckLicence_On_HDNo = True
                    If DateDiff(DateInterval.Day, Now.Date, DateAdd(DateInterval.Month, 1, Dt)) <= 5 Then
                        MsgBox(" Please Renew You Weighbridge Software License, " & vbCrLf & vbCrLf & _
                      " Company Name :- " & sComp_Name & " - " & sComp_PlantID & vbCrLf & vbCrLf & _
                      " It Is Expire On :- " & Format(DateAdd(DateInterval.Month, 1, Dt), "dd/MM/yyyy") & vbCrLf & vbCrLf & _
                      " File => System Setting => Admin Setting => Renew License Button. ", , sMSG_Title)
                    End If
                Else
                    CheckLicence_On_HDNo = False
                End If

                '==================================================== Y 2Y 10Y
            ElseIf lKey_Y = CDbl(sRegKey) Then
                sLicense_Validity = "1 - Year"
                sLicense_End_Date = DateAdd(DateInterval.Month, 12, Dt).ToString("yyyyMMdd")
                Dim iCompare As Long = Date.Compare(Now.Date, DateAdd(DateInterval.Month, 12, Dt))
                If iCompare <= 0 Then
                    CheckLicence_On_HDNo = True
                    ' Warns in the last 15 days. The message date adds one year, which lands on
                    ' the same date as the twelve months checked.
                    If DateDiff(DateInterval.Day, Now.Date, DateAdd(DateInterval.Month, 12, Dt)) <= 15 Then
                        MsgBox(" Please Renew You Weighbridge Software License, " & vbCrLf & vbCrLf & _
                               " Company Name :- " & sComp_Name & " - " & sComp_PlantID & vbCrLf & vbCrLf & _
                               " It Is Expire On :- " & Format(DateAdd(DateInterval.Year, 1, Dt), "dd/MM/yyyy") & vbCrLf & vbCrLf & _
                               " File => System Setting => Admin Setting => Renew License Button. ", , sMSG_Title)
                    End If
                Else
                    CheckLicence_On_HDNo = False
                End If
            ElseIf lKey_2Y = CDbl(sRegKey) Then
                sLicense_Validity = "2 - Year"
                sLicense_End_Date = DateAdd(DateInterval.Year, 2, Dt).ToString("yyyyMMdd")
                Dim iCompare As Long = Date.Compare(Now.Date, DateAdd(DateInterval.Year, 2, Dt))
                If iCompare <= 0 Then
                    CheckLicence_On_HDNo = True
                    If DateDiff(DateInterval.Day, Now.Date, DateAdd(DateInterval.Year, 2, Dt)) <= 15 Then

                        MsgBox(" Please Renew You Weighbridge Software License, " & vbCrLf & vbCrLf & _
                               " Company Name :- " & sComp_Name & " - " & sComp_PlantID & vbCrLf & vbCrLf & _
                               " It Is Expire On :- " & Format(DateAdd(DateInterval.Year, 2, Dt), "dd/MM/yyyy") & vbCrLf & vbCrLf & _
                               " File => System Setting => Admin Setting => Renew License Button. ", , sMSG_Title)
                    End If
                Else
                    CheckLicence_On_HDNo = False
                End If

            ElseIf lKey_10Y = CDbl(sRegKey) Then
                sLicense_Validity = "Full License"
                sLicense_End_Date = DateAdd(DateInterval.Year, 10, Dt).ToString("yyyyMMdd")
                Dim iCompare As Long = Date.Compare(Now.Date, DateAdd(DateInterval.Year, 10, Dt))
                If iCompare <= 0 Then
                    CheckLicence_On_HDNo = True
                    ' The full license still ends 10 years after Dt and warns in the last 10 days.
                    If DateDiff(DateInterval.Day, Now.Date, DateAdd(DateInterval.Year, 10, Dt)) <= 10 Then
                        MsgBox(" Please Renew You Weighbridge Software License, " & vbCrLf & vbCrLf & _
                               " Company Name :- " & sComp_Name & " - " & sComp_PlantID & vbCrLf & vbCrLf & _
                               " It Is Expire On :- " & Format(DateAdd(DateInterval.Year, 10, Dt), "dd/MM/yyyy") & vbCrLf & vbCrLf & _
                               " File => System Setting => Admin Setting => Renew License Button. ", , sMSG_Title)
                    End If
                Else
                    CheckLicence_On_HDNo = False
                End If

            Else
                ' No candidate matched, so the end date is Dt itself and the user is told to
                ' renew. The country check below then shows its own message as well.
                sLicense_Validity = "License Not Found"
                sLicense_End_Date = Dt.ToString("yyyyMMdd")
                MsgBox(" Please Renew You Weighbridge Software License, " & vbCrLf & vbCrLf & _
                       " Company Name :- " & sComp_Name & " - " & sComp_PlantID & vbCrLf & vbCrLf & _
                       " It Is Expired :- " & Format(Now.Date, "dd/MM/yyyy") & vbCrLf & vbCrLf & _
                       " File => System Setting => Admin Setting => Renew License Button. ", , sMSG_Title)
                CheckLicence_On_HDNo = False
            End If
            If iCountry_ID = 1 Then
                ' For country 1 only the four short periods pass. Anything else, including a key
                ' that matched a period of a year or longer, is reported and forced to False.
                If sLicense_Validity = "2 - Days" Or sLicense_Validity = "1 - Week" Or sLicense_Validity = "15 - Days" Or sLicense_Validity = "1 - Month" Then
                Else
                    MsgBox(" ""Serial Key"" License Allow Only Up to 30 Day. " & _
                           "You Need to Register With Reg-Key." & vbCrLf & vbCrLf & _
                           " File => System Setting => Admin Setting => Renew License Button. ", , sMSG_Title)
                    CheckLicence_On_HDNo = False
                End If
            End If
            ' This step runs whatever the result. When clsExp.Expire_Check is true and both names
            ' are given, the license entry is deleted from the settings INI under
            ' Setting_Folder_Path.
            If clsExp.Expire_Check Then
                If sApp_Name <> "" And sLic_Key <> "" Then
                    Dim obj As clsApplicationSetting = New clsApplicationSetting
                    obj.INIDelete(Setting_Folder_Path + "\" + obj.Setting_File_Path, sApp_Name, sLic_Key)
                End If
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Runs a single-formula check: the expected key is Math.Round((HdNo*3110 + 11982)/41*iDay),
    ''' where iDay is Dt (or today) in yyMMdd form as a number. There is no period or expiry test,
    ''' and no shared license state is set. For HdNo 0 the key is iDay times 11982/41 (about
    ''' 292.24), rounded.
    ''' </summary>
    Public Function CheckLicence_On_HDNo_SMS(ByVal HdNo As String, ByVal sRegKey As String, ByVal Dt As Date, Optional ByVal sApp_Name As String = "", Optional ByVal sLic_Key As String = "") As Boolean
        Try

            CheckLicence_On_HDNo_SMS = False
            If sRegKey = "" Then
                Exit Function
            End If

            Dim iDay As Integer = 1
            Dim lKey_Month As Long
            Dim Val_2 As String

            If Dt = Nothing Then
                Dt = Now.Date
            End If
            iDay = Val(Dt.ToString("yyMMdd"))

            Val_2 = HdNo
            ' A non-numeric HdNo or sRegKey throws in the calculation or the comparison, leaving
            ' the result False.
            lKey_Month = Math.Round(((((Val_2) * 3110) + 11982) / 41 * iDay), 0)
            If lKey_Month = CDbl(sRegKey) Then
                CheckLicence_On_HDNo_SMS = True
            Else
                CheckLicence_On_HDNo_SMS = False
            End If

            If clsExp.Expire_Check Then
                If sApp_Name <> "" And sLic_Key <> "" Then
                    Dim obj As clsApplicationSetting = New clsApplicationSetting
                    obj.INIDelete(Setting_Folder_Path + "\" + obj.Setting_File_Path, sApp_Name, sLic_Key)
                End If
            End If

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' The expected key is Math.Round((HdNo*5210 + 55982)/87*iDay). The CCTV check uses the
    ''' identical formula, so a key that passes here also passes there for the same HdNo and date.
    ''' </summary>
    Public Function CheckLicence_On_HDNo_EMail(ByVal HdNo As String, ByVal sRegKey As String, ByVal Dt As Date, Optional ByVal sApp_Name As String = "", Optional ByVal sLic_Key As String = "") As Boolean
        Try

            CheckLicence_On_HDNo_EMail = False
            If sRegKey = "" Then
                Exit Function
            End If

            Dim iDay As Integer = 1
            Dim lKey_Month As Long
            Dim Val_2 As String

            If Dt = Nothing Then
                Dt = Now.Date
            End If
            iDay = Val(Dt.ToString("yyMMdd"))

            Val_2 = HdNo
            lKey_Month = Math.Round(((((Val_2) * 5210) + 55982) / 87 * iDay), 0)
            If lKey_Month = CDbl(sRegKey) Then
                CheckLicence_On_HDNo_EMail = True
            Else
                CheckLicence_On_HDNo_EMail = False
            End If

            If clsExp.Expire_Check Then
                If sApp_Name <> "" And sLic_Key <> "" Then
                    Dim obj As clsApplicationSetting = New clsApplicationSetting
                    obj.INIDelete(Setting_Folder_Path + "\" + obj.Setting_File_Path, sApp_Name, sLic_Key)
                End If
            End If

        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Uses the same formula and steps as CheckLicence_On_HDNo_EMail, so the two checks accept
    ''' exactly the same keys.
    ''' </summary>
    Public Function CheckLicence_On_HDNo_CCTV(ByVal HdNo As String, ByVal sRegKey As String, ByVal Dt As Date, Optional ByVal sApp_Name As String = "", Optional ByVal sLic_Key As String = "") As Boolean
        Try

            CheckLicence_On_HDNo_CCTV = False
            If sRegKey = "" Then
                Exit Function
            End If

            Dim iDay As Integer = 1
            Dim lKey_Month As Long
            Dim Val_2 As String

            If Dt = Nothing Then
                Dt = Now.Date
            End If
            iDay = Val(Dt.ToString("yyMMdd"))

            Val_2 = HdNo
            lKey_Month = Math.Round(((((Val_2) * 5210) + 55982) / 87 * iDay), 0)
            If lKey_Month = CDbl(sRegKey) Then
                CheckLicence_On_HDNo_CCTV = True
            Else
                CheckLicence_On_HDNo_CCTV = False
            End If

            If clsExp.Expire_Check Then
                If sApp_Name <> "" And sLic_Key <> "" Then
                    Dim obj As clsApplicationSetting = New clsApplicationSetting
                    obj.INIDelete(Setting_Folder_Path + "\" + obj.Setting_File_Path, sApp_Name, sLic_Key)
                End If
            End If

        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Maps a period code to a validity period counted from Dt, which is used as given: 1001 or 2
    ''' means a month, 1002 or 3 a year, 1003 or 4 two years, 5 three years, and 1004 or 6 full (ten
    ''' years). Any other code returns False and leaves the shared license fields unchanged. Each
    ''' period is valid through its end day, and every period except the month warns near the end.
    ''' </summary>
    Public Function CheckLicence_On_Dongle(ByVal iPeriod As Short, ByVal Dt As Date, Optional ByVal sApp_Name As String = "", Optional ByVal sLic_Key As String = "") As Boolean
        Try

            CheckLicence_On_Dongle = False

            If iPeriod = 1001 Or iPeriod = 2 Then
                sLicense_Validity = "1 - Month"
                sLicense_End_Date = DateAdd(DateInterval.Month, 1, Dt).ToString("yyyyMMdd")
                Dim iCompare As Long = Date.Compare(Now.Date, DateAdd(DateInterval.Month, 1, Dt))
                If iCompare <= 0 Then
                    CheckLicence_On_Dongle = True
                Else
                    CheckLicence_On_Dongle = False
                End If
            ElseIf iPeriod = 1002 Or iPeriod = 3 Then
                sLicense_Validity = "1 - Year"
                sLicense_End_Date = DateAdd(DateInterval.Month, 12, Dt).ToString("yyyyMMdd")
                Dim iCompare As Long = Date.Compare(Now.Date, DateAdd(DateInterval.Month, 12, Dt))
                If iCompare <= 0 Then
                    CheckLicence_On_Dongle = True
                    If DateDiff(DateInterval.Day, Now.Date, DateAdd(DateInterval.Month, 12, Dt)) <= 15 Then
                        MsgBox(" Please Renew You Weighbridge Software License, " & vbCrLf & vbCrLf & _
                               " Company Name :- " & sComp_Name & " - " & sComp_PlantID & vbCrLf & vbCrLf & _
                               " It Is Expire On :- " & Format(DateAdd(DateInterval.Year, 1, Dt), "dd/MM/yyyy") & vbCrLf & vbCrLf & _
                               " File => System Setting => Admin Setting => Renew License Button. ", , sMSG_Title)
                    End If
                Else
                    CheckLicence_On_Dongle = False
                End If
            ElseIf iPeriod = 1003 Or iPeriod = 4 Then
                sLicense_Validity = "2 - Year"
                sLicense_End_Date = DateAdd(DateInterval.Year, 2, Dt).ToString("yyyyMMdd")
                Dim iCompare As Long = Date.Compare(Now.Date, DateAdd(DateInterval.Year, 2, Dt))
                If iCompare <= 0 Then
                    CheckLicence_On_Dongle = True
                    If DateDiff(DateInterval.Day, Now.Date, DateAdd(DateInterval.Year, 2, Dt)) <= 15 Then

                        MsgBox(" Please Renew You Weighbridge Software License, " & vbCrLf & vbCrLf & _
                               " Company Name :- " & sComp_Name & " - " & sComp_PlantID & vbCrLf & vbCrLf & _
                               " It Is Expire On :- " & Format(DateAdd(DateInterval.Year, 2, Dt), "dd/MM/yyyy") & vbCrLf & vbCrLf & _
                               " File => System Setting => Admin Setting => Renew License Button. ", , sMSG_Title)
                    End If
                Else
                    CheckLicence_On_Dongle = False
                End If
            ElseIf iPeriod = 5 Then
                sLicense_Validity = "3 - Year"
                sLicense_End_Date = DateAdd(DateInterval.Year, 3, Dt).ToString("yyyyMMdd")
                Dim iCompare As Long = Date.Compare(Now.Date, DateAdd(DateInterval.Year, 3, Dt))
                If iCompare <= 0 Then
                    CheckLicence_On_Dongle = True
                    If DateDiff(DateInterval.Day, Now.Date, DateAdd(DateInterval.Year, 3, Dt)) <= 15 Then

                        MsgBox(" Please Renew You Weighbridge Software License, " & vbCrLf & vbCrLf & _
                               " Company Name :- " & sComp_Name & " - " & sComp_PlantID & vbCrLf & vbCrLf & _
                               " It Is Expire On :- " & Format(DateAdd(DateInterval.Year, 3, Dt), "dd/MM/yyyy") & vbCrLf & vbCrLf & _
                               " File => System Setting => Admin Setting => Renew License Button. ", , sMSG_Title)
                    End If
                Else
                    CheckLicence_On_Dongle = False
                End If
            ElseIf iPeriod = 1004 Or iPeriod = 6 Then
                sLicense_Validity = "Full License"
                sLicense_End_Date = DateAdd(DateInterval.Year, 10, Dt).ToString("yyyyMMdd")
                Dim iCompare As Long = Date.Compare(Now.Date, DateAdd(DateInterval.Year, 10, Dt))
                If iCompare <= 0 Then
                    CheckLicence_On_Dongle = True
                    If DateDiff(DateInterval.Day, Now.Date, DateAdd(DateInterval.Year, 10, Dt)) <= 10 Then
                        MsgBox(" Please Renew You Weighbridge Software License, " & vbCrLf & vbCrLf & _
                               " Company Name :- " & sComp_Name & " - " & sComp_PlantID & vbCrLf & vbCrLf & _
                               " It Is Expire On :- " & Format(DateAdd(DateInterval.Year, 10, Dt), "dd/MM/yyyy") & vbCrLf & vbCrLf & _
                               " File => System Setting => Admin Setting => Renew License Button. ", , sMSG_Title)
                    End If
                Else
                    CheckLicence_On_Dongle = False
                End If
            End If
            ' Country 1 rejects every dongle period, after the branches above have already filled
            ' the shared license fields.
            If iCountry_ID = 1 Then
                MsgBox(" Kenya Country : ""Dongle Key"" License Not Allow. " & _
                        "You Need to Register With Reg-Key." & vbCrLf & vbCrLf & _
                        " File => System Setting => Admin Setting => Renew License Button. ", , sMSG_Title)
                CheckLicence_On_Dongle = False
            End If

        Catch
            ' Any error jumps to Handler, returning whatever value the function held at that
            ' moment.
            GoTo Handler
        End Try
Handler:
    End Function


    ''' <summary>
    ''' The developer key is Math.Round(((HdNo*788487/8754962*78525) + 872652)*day of month),
    ''' compared as text with sRegKey. Only the day of the month (1-31) enters, so the same key
    ''' repeats on that day each month. For HdNo 0 on day 2 the key is "1745304".
    ''' </summary>
    Public Function CheckLicence_For_Developer(ByVal HdNo As String, ByVal sRegKey As String, ByVal Dt As Date, Optional ByVal sApp_Name As String = "", Optional ByVal sLic_Key As String = "") As Boolean
        Try
            CheckLicence_For_Developer = False

            If sRegKey = "" Then
                Exit Function
            End If
            Dim iDay As Integer = 1

            If Dt = Nothing Then
                Dt = Now.Date
            End If
            iDay = Dt.Day
            Dim sDev_Key As String = Math.Round((((HdNo) * 788487 / 8754962 * 78525) + 872652) * iDay, 0)
            If sDev_Key = sRegKey Then
                CheckLicence_For_Developer = True
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' For "Key", the result is the four-digit current year, then pVal, then two random digits from
    ''' 10 to 98 (Next excludes its upper bound). For "Dt", the date is written as yyyyMMdd and
    ''' reordered as month, last two year digits, first two year digits, day, so CCYYMMDD becomes
    ''' MMYYCCDD. Any other type returns "".
    ''' </summary>
    Public Function Encrypt_License(ByVal pVal As String, ByVal pType As String) As String
        Dim Enc As String = ""
        Dim sRetVal As String = ""
        Try
            If pType = "Key" Then
                Dim random As New Random
                Dim iRevId As Integer = random.Next(10, 99)
                sRetVal = CStr(Now.Year) & pVal & iRevId
            ElseIf pType = "Dt" Then
                sRetVal = Format(CDate(pVal), "yyyyMMdd")
                sRetVal = Mid(sRetVal, 5, 2) & Mid(sRetVal, 3, 2) & Mid(sRetVal, 1, 2) & Mid(sRetVal, 7, 2)
            End If
            Enc = sRetVal
        Catch ex As Exception
        End Try
        Return Enc
    End Function
    ''' <summary>
    ''' Reverses Encrypt_License. For "Key" it drops the first four and last two characters; input
    ''' of six characters or fewer yields "". For "Dt" it swaps the pairs back to CCYYMMDD, formats
    ''' the result as CCYY/MM/DD, and returns it only if IsDate accepts it, otherwise "".
    ''' </summary>
    Public Function Decrypt_License(ByVal pVal As String, ByVal pType As String) As String
        Dim iDec As String = ""
        If pVal = "" Then Return iDec
        Dim sRetVal As String = ""
        Try
            If pType = "Key" Then
                sRetVal = Mid(pVal, 5)
                sRetVal = Mid(sRetVal, 1, Len(sRetVal) - 2)
            ElseIf pType = "Dt" Then
                Dim iDate As String
                sRetVal = Mid(pVal, 5, 2) & Mid(pVal, 3, 2) & Mid(pVal, 1, 2) & Mid(pVal, 7, 2)
                sRetVal = Mid(sRetVal, 1, 4) & "/" & Mid(sRetVal, 5, 2) & "/" & Mid(sRetVal, 7, 2)
                If sRetVal <> "" And IsDate(sRetVal) Then
                    sRetVal = sRetVal
                Else
                    sRetVal = ""
                End If
            End If
            iDec = sRetVal
        Catch ex As Exception
        End Try
        Return iDec
    End Function


    ''' <summary>
    ''' Unscrambles the key with the same block order as the company check, then returns one field
    ''' of the decoded text. VER gives characters 17-24, COMP 1-16, USER 25-27 and DATE 28-35.
    ''' ReturnType is matched case-insensitively, and any other value returns "".
    ''' </summary>
    Public Function GetVersion(ByVal sRegKey As String, ByVal ReturnType As String) As String
        Try
            Dim sText As String

            sText = Mid(sRegKey, 8, 7) + Mid(sRegKey, 22, 7) + Mid(sRegKey, 15, 7) + Mid(sRegKey, 29, 7) + Mid(sRegKey, 1, 7)
            sText = DeCrypt(sText)
            GetVersion = ""
            If ReturnType = "VER" Then
                GetVersion = Mid(sText, 17, 8)
            ElseIf ReturnType = "COMP" Then
                GetVersion = Mid(sText, 1, 16)
            ElseIf ReturnType = "USER" Then
                GetVersion = Mid(sText, 25, 3)
            ElseIf ReturnType = "DATE" Then
                GetVersion = Mid(sText, 28, 8)
            End If
        Catch
            GoTo Handler
        End Try
Handler:
    End Function
    ''' <summary>
    ''' Uppercases the text, then shifts each character up one code: A-Y become B-Z and digits 0-9
    ''' become 1-9 and ":". Every other character, including Z, space and punctuation, becomes a
    ''' space. "ACME 9" becomes "BDNF :". Length is preserved, so fields keep their slot widths.
    ''' </summary>
    Public Function EnCrypt(ByVal sText As String) As String
        Dim sReturnedString As String = ""
        Try
            Dim i As Integer, ascval As Integer
            Dim NewKey As String = ""
            sText = UCase(sText)
            For i = 1 To Len(sText)
                ascval = Asc(Mid(sText, i, 1))
                If (ascval >= Asc("A") And ascval <= Asc("Y")) Or (ascval >= Asc("a") And ascval <= Asc("y")) Or (ascval >= Asc("0") And ascval <= Asc("9")) Then
                    NewKey = ascval + 1
                Else
                    NewKey = "32"
                End If
                Mid(sText, i, 1) = Chr(CInt(NewKey))
            Next i
            sReturnedString = sText
        Catch ex As Exception
        End Try
        Return sReturnedString
    End Function
    ''' <summary>
    ''' Uppercases the text, then shifts letters and "0" through ":" down one code and turns every
    ''' other character into a space. "BDNF :" returns to "ACME 9". Characters that EnCrypt turned
    ''' into spaces cannot be recovered, and an "A" or "0" in the input maps to "@" or "/".
    ''' </summary>
    Public Function DeCrypt(ByVal sText As String) As String
        Dim sReturnedString As String = ""
        Try
            Dim i As Integer, ascval As Integer
            Dim NewKey As String = ""
            sText = UCase(sText)
            For i = 1 To Len(sText)
                ascval = Asc(Mid(sText, i, 1))
                If (ascval >= Asc("A") And ascval <= Asc("Z")) Or (ascval >= Asc("a") And ascval <= Asc("z")) Or (ascval >= Asc("0") And ascval <= Asc(":")) Then
                    NewKey = ascval - 1
                Else
                    NewKey = "32"
                End If
                Mid(sText, i, 1) = Chr(CInt(NewKey))
            Next i
            sReturnedString = sText
        Catch ex As Exception
        End Try
        Return sReturnedString
    End Function
End Class
