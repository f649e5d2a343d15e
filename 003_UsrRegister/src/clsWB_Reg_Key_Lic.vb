Option Compare Text
Imports System.Text
Imports System.Security.Cryptography
''' <summary>
''' Validates a registration key that is Base64 text naming a company, plant, dates and feature
''' flags, and can build or encrypt such strings. Results reach the caller through ByRef parameters
''' and through module-level flags and license variables defined outside this class.
''' </summary>
Public Class clsWB_Reg_Key_Lic

    ''' <summary>
    ''' Joins the five values with "~" in the order company, software type, activation date, valid
    ''' date, count, then Base64-encodes the UTF-8 bytes. A key built this way has five fields, so
    ''' Check_WB_Reg_Key_Lic skips its feature-flag branch for it.
    ''' </summary>
    Private Function Encode_Company_String_1(ByVal pComapny_Name As String, ByVal pType_of_Software As Integer, ByVal pAct_Date As String, ByVal pValid_Date As String, ByVal pNo_of As Integer) As String
        Try
            Dim tmpstr As String = pComapny_Name & "~" & pType_of_Software & "~" & pAct_Date & "~" & pValid_Date & "~" & pNo_of

            Dim b() As Byte
            ReDim b(tmpstr.Length - 1)
            b = System.Text.Encoding.UTF8.GetBytes(tmpstr)

            Dim encodedData As String
            encodedData = Convert.ToBase64String(b)

            Return encodedData
        Catch ex As Exception
            ' Any encoding failure is rethrown as a plain Exception with the original message
            ' appended directly after the prefix.
            Throw New Exception("Error in base64Encode" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Reverses Encode_Company_String_1 by decoding Base64 into UTF-8 characters. Invalid Base64 is
    ''' swallowed by the empty Catch, so the caller gets "" rather than an exception.
    ''' </summary>
    Private Function Decode_Company_String_1(ByVal sEncode_String As String) As String
        Decode_Company_String_1 = ""
        Dim utf8 As New System.Text.UTF8Encoding()
        Dim utf8Decode As Decoder = utf8.GetDecoder()
        Try
            Dim todecode_byte() As Byte = Convert.FromBase64String(sEncode_String)
            ' The decoder reports the exact character count first, so the char buffer is sized to
            ' hold the whole decoded text.
            Dim charCount As Integer = utf8Decode.GetCharCount(todecode_byte, 0, todecode_byte.Length)
            Dim decoded_char() As Char
            ReDim decoded_char(charCount - 1)
            utf8Decode.GetChars(todecode_byte, 0, todecode_byte.Length, decoded_char, 0)
            Dim result As New [String](decoded_char)
            Decode_Company_String_1 = result
        Catch e As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when the decoded company and plant both match and the valid date is later
    ''' than today, without the activation date being in the future. All other outcomes return False
    ''' with pError_Msg set, often after showing a message box. The flags are passed ByRef and are
    ''' filled from the key when it carries them.
    ''' </summary>
    Public Function Check_WB_Reg_Key_Lic( _
                   ByVal pComapny_Name As String, ByVal pEncode_String As String, ByRef pApplication_Type As Int16, ByRef pActivation_Date As Date, ByRef pValid_Date As Date, ByRef pError_Msg As String, ByRef pNo_Of As String, _
                    Optional ByRef pCCTV As String = "N", Optional ByRef pEmail As String = "N", _
                    Optional ByRef pSMS As String = "N", Optional ByRef pGST As String = "N", Optional ByRef pBatch As String = "N", _
                    Optional ByRef pMulti_WB As String = "N", Optional ByRef pIn_Out As String = "N", Optional ByRef pCust As String = "N", Optional ByRef pAxel_WB As String = "N", Optional ByRef pPlantID As String = "N", Optional ByRef pMulti_Product As String = "N", Optional ByRef pVPS As String = "N", Optional ByRef pWeb_Rep As String = "N", Optional ByRef pExt6 As String = "N", Optional ByRef pExt7 As String = "N") As Boolean
        ' Outputs are reset first, so every early exit leaves False, an empty or specific message,
        ' type 0 and the 01/01/1900 sentinel dates.
        Check_WB_Reg_Key_Lic = False
        pError_Msg = ""
        pApplication_Type = 0
        pActivation_Date = Convert.ToDateTime("01/01/1900")
        pValid_Date = Convert.ToDateTime("01/01/1900")

        Dim tmp_valid_date As String = ""
        Dim tmpValid As String = ""
        Dim tmp_Activation_Date As String = ""
        Dim tmpPlant_ID As String = ""

        Dim tmp_valid_date_Int As Integer = 0
        Dim tmp_Sys_Date_Int As Integer = 0
        Dim tmp_Activation_Date_Int As Integer = 0

        Try

            ' A key that fails to decode becomes "", which splits into a single empty field and
            ' then fails the company comparison below.
            Dim sSpile_String As String = Decode_Company_String_1(pEncode_String)

            ' Field layout by index: 0 company, 1 type, 2 activation date, 3 valid date, 4 count,
            ' 5-7 CCTV/Email/SMS, 8-12 GST/Batch/Multi-WB/In-Out/Cust, 13 Axle, 14 plant ID, 15-19
            ' further feature flags.
            Dim tSpile_array() As String = sSpile_String.Split("~"c)

            ' Option Compare Text makes this string comparison, and the "Y"/"N" checks below,
            ' case-insensitive.
            If pComapny_Name = tSpile_array(0).ToString Then
                ' A non-numeric type field makes Convert.ToInt16 throw, which lands in the Catch
                ' at the end.
                If tSpile_array(1).Length > 0 Then pApplication_Type = Convert.ToInt16(tSpile_array(1).ToString)
                If tSpile_array(2).Length > 0 Then tmp_Activation_Date = tSpile_array(2).ToString
                ' More than five fields marks the extended format, which must then have at least
                ' eight fields for indices 5-7.
                If tSpile_array.Length > 5 Then
                    sNo_Of_Lic = tSpile_array(4).ToString
                    pCCTV = tSpile_array(5).ToString
                    pEmail = tSpile_array(6).ToString
                    pSMS = tSpile_array(7).ToString
                    ' Flags are only ever set to True here, never cleared, so a flag enabled by an
                    ' earlier call stays on after a later call.
                    If pCCTV = "Y" Then
                        Is_CCTV_License_Enable = True
                        Is_CCTV_Enable = True ' when reg key is activeted then only
                    End If
                    ' Either the SMS or the Email option enables the single SMS license flag.
                    If pSMS = "Y" Or pEmail = "Y" Then
                        Is_SMS_License_Enable = True
                    End If
                    ' More than eight fields means the full twenty-field layout, and indices 8 to
                    ' 19 are then read unconditionally.
                    If tSpile_array.Length > 8 Then
                        pGST = tSpile_array(8).ToString
                        pBatch = tSpile_array(9).ToString
                        pMulti_WB = tSpile_array(10).ToString
                        pIn_Out = tSpile_array(11).ToString
                        pCust = tSpile_array(12).ToString
                        If pGST = "Y" Then
                            Is_GST_License_Enable = True
                        End If
                        If pBatch = "Y" Then
                            Is_Batch_License_Enable = True
                        End If
                        If pMulti_WB = "Y" Then
                            Is_Multi_WB_License_Enable = True
                        End If
                        If pIn_Out = "Y" Then
                            Is_In_Out_License_Enable = True
                        End If
                        If pCust = "Y" Then
                            Is_Cust_License_Enable = True
                        End If
                        pAxel_WB = tSpile_array(13).ToString
                        If pAxel_WB = "Y" Then
                            Is_Axle_License_Enable = True
                        End If
                        ' The plant ID is trimmed before comparison. Keys with eight or fewer
                        ' fields leave tmpPlant_ID as "".
                        tmpPlant_ID = tSpile_array(14).ToString.Trim
                        pMulti_Product = tSpile_array(15).ToString
                        If pMulti_Product = "Y" Then
                            Is_Multi_Product_License_Enable = True
                        End If
                        pVPS = tSpile_array(16).ToString
                        If pVPS = "Y" Then
                            Is_VPS_License_Enable = True
                        End If
                        pWeb_Rep = tSpile_array(17).ToString
                        If pWeb_Rep = "Y" Then
                            Is_Web_Rep_License_Enable = True
                        End If
                        pExt6 = tSpile_array(18).ToString
                        If pExt6 = "Y" Then
                            Is_Ext6_License_Enable = True
                        End If
                        pExt7 = tSpile_array(19).ToString
                        If pExt7 = "Y" Then
                            Is_Ext7_License_Enable = True
                        End If

                    End If

                End If

                ' The optional default "N" means no plant was supplied. Turning it into "" lets
                ' keys without a plant field pass the check below.
                If pPlantID = "N" Then
                    pPlantID = ""
                End If

                ' A plant mismatch exits before any date is parsed, so both ByRef dates keep the
                ' 1900 sentinel.
                If pPlantID <> tmpPlant_ID Then
                    MsgBox(" This License Key is Not For this Plant : " + vbCrLf + " Plant Name :- " + pPlantID + vbCrLf + " Reg Key Plant :- " + tmpPlant_ID, vbOKOnly, sMSG_Title)
                    pError_Msg = " This License Key is Not For This Plant : " & pPlantID
                    Check_WB_Reg_Key_Lic = False
                    Exit Function
                End If

                ' Dates are stored as eight digits, ddMMyyyy. For example "DDMMYYYY" becomes
                ' tmpValid "DD/MM/YYYY", and the activation date becomes "DD-MM-YYYY".
                If tSpile_array(3).Length > 0 Then
                    tmp_valid_date = tSpile_array(3).ToString.Trim
                    If tmp_valid_date <> "" Then
                        tmpValid = tmp_valid_date.Substring(0, 2) + "/" + tmp_valid_date.Substring(2, 2) + "/" + tmp_valid_date.Substring(4, 4)
                        tmp_Activation_Date = tmp_Activation_Date.Substring(0, 2) + "-" + tmp_Activation_Date.Substring(2, 2) + "-" + tmp_Activation_Date.Substring(4, 4)
                    End If
                    ' Each date is rebuilt as a yyyyMMdd integer, for example "DD-MM-YYYY" gives
                    ' YYYYMMDD, so plain integer comparison follows calendar order.
                    tmp_Activation_Date_Int = Convert.ToInt32(tmp_Activation_Date.Substring(6, 4) + tmp_Activation_Date.Substring(3, 2) + tmp_Activation_Date.Substring(0, 2))
                    tmp_valid_date_Int = Convert.ToInt32(tmp_valid_date.Substring(4, 4) + tmp_valid_date.Substring(2, 2) + tmp_valid_date.Substring(0, 2))
                    ' Today's date is built in the same yyyyMMdd integer form so the three values
                    ' compare directly.
                    tmp_Sys_Date_Int = Convert.ToInt32(Date.Now.ToString("yyyy") + Date.Now.ToString("MM") + Date.Now.ToString("dd"))

                    ' An activation date later than today means the PC clock is behind the
                    ' license. The result stays False.
                    If tmp_Activation_Date_Int > tmp_Sys_Date_Int Then
                        MsgBox(" Check PC Date, PC Date Lower Then " + sApplication_Name + " License Active Date, " + vbCrLf + vbCrLf + _
                               " Company Name :- " + sComp_Name + " / " + sComp_PlantID + vbCrLf + vbCrLf + _
                               " It Is Expire On :- " + Format(CDate(tmpValid), "dd/MM/yyyy") + vbCrLf + vbCrLf + _
                               " File => Company Master => Reg Key - License.", vbOKOnly, sMSG_Title)
                        pError_Msg = " The License Key is Valid Up To :- " & tmpValid & " - For Company Name : " & pComapny_Name
                    ElseIf tmp_valid_date_Int > tmp_Sys_Date_Int Then
                        Check_WB_Reg_Key_Lic = True
                        ' Within ten days of expiry the user gets a renewal warning, but the
                        ' result is still True.
                        If DateDiff(DateInterval.Day, Now.Date, CDate(tmpValid)) <= 10 Then
                            MsgBox(" Please Renew Your " + sApplication_Name + " License, " + vbCrLf + vbCrLf + _
                           " Company Name :- " + sComp_Name + " / " + sComp_PlantID + vbCrLf + vbCrLf + _
                           " It Is Expire On :- " + Format(CDate(tmpValid), "dd/MM/yyyy") + vbCrLf + vbCrLf + _
                           " File => Company Master => Reg Key - License.", vbOKOnly, sMSG_Title)
                        End If

                    Else
                        MsgBox(" Please Renew Your " + sApplication_Name + " License Expire, " + vbCrLf + vbCrLf + _
                               " Company Name :- " + sComp_Name + " / " + sComp_PlantID + vbCrLf + vbCrLf + _
                               " It Is Expire On :- " + Format(CDate(tmpValid), "dd/MM/yyyy") + vbCrLf + vbCrLf + _
                               " File => Company Master => Reg Key - License.", vbOKOnly, sMSG_Title)
                        pError_Msg = " The License Key is Valid Up To :- " & tmpValid & " - For Company Name : " & pComapny_Name
                    End If
                    ' The parsed dates are copied to the ByRef outputs and to the shared license
                    ' variables whether or not the check passed.
                    If tmp_Activation_Date <> "" Then
                        pActivation_Date = CDate(tmp_Activation_Date)
                        sLicense_Activation_Date = pActivation_Date
                    End If
                    If tmp_valid_date <> "" Then
                        pValid_Date = CDate(tmpValid)
                        sLicense_Validity = pValid_Date.ToString
                        ' sLicense_End_Date receives the yyyyMMdd integer, not a Date.
                        sLicense_End_Date = tmp_valid_date_Int
                    End If
                End If
            Else
                ' Company mismatch: the message shows both names, and the result stays False.
                MsgBox(" This License Key is Not For this " + sApplication_Name + " : " + vbCrLf + " Company :- " + pComapny_Name + vbCrLf + " Reg Key Company :- " + tSpile_array(0).ToString, vbOKOnly, sMSG_Title)
                pError_Msg = " This License Key is Not For This Company Name : " & pComapny_Name
            End If

            tSpile_array = Nothing

        Catch ex As Exception

            ' The error text includes the intermediate date integers and strings so a bad key
            ' format can be diagnosed from the message.
            pError_Msg = " An error occured: " & System.Reflection.MethodBase.GetCurrentMethod().Name & "----" & Convert.ToString(tmp_valid_date_Int) & "--" & Convert.ToString(tmp_Sys_Date_Int) & "--" & tmpValid & "--" & pValid_Date & pNo_Of & "/" & ex.Message
            MsgBox(pError_Msg, MsgBoxStyle.OkOnly, sMSG_Title)
        End Try
    End Function

    ''' <summary>
    ''' Hashes the UTF-16 bytes of the key with MD5 to get a 16-byte TripleDES key. The IV length
    ''' comes from BlockSize 64, so 64 / 8 - 1 = 7 gives an 8-byte array of zeros. Encryption and
    ''' Decryption must both call this with the same key string.
    ''' </summary>
    Private Function CreateDES(ByVal key As String) As System.Security.Cryptography.TripleDES
        Dim MD5 As System.Security.Cryptography.MD5 = New System.Security.Cryptography.MD5CryptoServiceProvider()
        Dim DES As System.Security.Cryptography.TripleDES = New System.Security.Cryptography.TripleDESCryptoServiceProvider()
        DES.Key = MD5.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
        DES.IV = New Byte((DES.BlockSize / 8) - 1) {}
        Return DES
    End Function

    'The following Function Encryption uses the above CreateDES function to encrypt a plain text into an encrypted one
    Private Function Encryption(ByVal Plain_Text As String) As String
        ' Empty input returns "" without creating a cipher.
        If Plain_Text = "" Then
            Return ""

        End If
        Dim Encrept_Text As String = Nothing
        Encrept_Text = ""
        Try
            ' The cipher keeps the TripleDESCryptoServiceProvider defaults of CBC mode with PKCS7
            ' padding, and Decryption relies on the same settings.
            Dim DES As System.Security.Cryptography.TripleDES = CreateDES("ENCRYPTION-KEY-PLACEHOLDER")
            Dim ct As System.Security.Cryptography.ICryptoTransform = DES.CreateEncryptor()
            ' ASCII encoding turns any non-ASCII character into "?", so such text does not
            ' round-trip through Decryption.
            Dim input() As Byte = System.Text.Encoding.ASCII.GetBytes(Plain_Text)
            Dim output() As Byte = ct.TransformFinalBlock(input, 0, input.Length)
            Return System.Convert.ToBase64String(output)

        Catch ex As Exception
        End Try
        ' Any failure during encryption leaves this empty string as the result.
        Return Encrept_Text
    End Function

    ''' <summary>
    ''' Base64-decodes and decrypts text made by Encryption. Invalid Base64, a different key or bad
    ''' padding makes it return "" instead of throwing.
    ''' </summary>
    Private Function Decryption(ByVal Cypher_Text As String) As String

        If Cypher_Text = "" Then
            Return ""

        End If

        Dim Decryped_Text As String = Nothing
        Decryped_Text = ""
        Try
            Dim b() As Byte = System.Convert.FromBase64String(Cypher_Text)

            Dim DES As System.Security.Cryptography.TripleDES = CreateDES("ENCRYPTION-KEY-PLACEHOLDER")
            Dim ct As System.Security.Cryptography.ICryptoTransform = DES.CreateDecryptor()
            Dim output() As Byte = ct.TransformFinalBlock(b, 0, b.Length)
            ' The bytes are read back as ASCII, matching the encoding used in Encryption.
            Return System.Text.Encoding.ASCII.GetString(output)
        Catch ex As Exception
        End Try
        Return Decryped_Text
    End Function

End Class
