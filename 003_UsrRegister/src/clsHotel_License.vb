Option Compare Text
Imports System.Text
Public Class clsHotel_License
    ''' <summary>
    ''' Builds the license payload by joining company, software type, activation and validity
    ''' strings with '~', then UTF-8 and Base64 encodes it; Decode_Company_String_1 reverses the
    ''' encoding.
    ''' </summary>
    Private Function Encode_Company_String_1(ByVal pComapny_Name As String, ByVal pType_of_Software As Integer, ByVal pAct_Date As String, ByVal pValid_Date As String) As String
        Try
            Dim strEncodeData As String
            Dim strData As String
            ' A '~' inside any input adds an extra field and shifts the positions that
            ' Chekc_Hotel_Company_License reads back.
            strData = pComapny_Name & "~" & pType_of_Software & "~" & pAct_Date & "~" & pValid_Date
            Dim encodedDataAsBytes As Byte() = New Byte(strData.Length - 1) {}
            encodedDataAsBytes = System.Text.ASCIIEncoding.UTF8.GetBytes(strData)
            strEncodeData = System.Convert.ToBase64String(encodedDataAsBytes)
            Return strEncodeData
        Catch ex As Exception
            ' Rethrows as a plain Exception carrying the original message text.
            Throw New Exception("Error in base64Encode" + ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Reverses the Base64 step and decodes the bytes as UTF-8; invalid Base64 is caught and yields
    ''' an empty string.
    ''' </summary>
    Private Function Decode_Company_String_1(ByVal sEncode_String As String) As String
        Dim sDecode_String As String = ""
        Dim encoding As UTF8Encoding
        Try
            encoding = New UTF8Encoding
            Dim utf8Decode As Decoder = encoding.GetDecoder()
            Dim todecode_byte As Byte() = _
                Convert.FromBase64String(sEncode_String)
            ' Counts characters first so the output array is sized exactly before GetChars fills
            ' it.
            Dim charCount As Integer = utf8Decode.GetCharCount( _
                        todecode_byte, 0, todecode_byte.Length)
            Dim decoded_char As Char() = New Char(charCount - 1) {}
            utf8Decode.GetChars(todecode_byte, 0, todecode_byte.Length, decoded_char, 0)
            Dim result As New String(decoded_char)
            sDecode_String = result
        Catch ex As Exception
        End Try
        Return sDecode_String
    End Function
    ''' <summary>
    ''' Decodes the key, checks that field 0 matches the company name, fills the ByRef outputs and
    ''' feature flags, and returns True only when the expiry date lies after today. It shows message
    ''' boxes as it goes, and on failure pError_Msg carries the reason.
    ''' </summary>
    Function Chekc_Hotel_Company_License(ByVal pComapny_Name As String, ByVal pEncode_String As String, ByRef pApplication_Type As Int16, ByRef pActivation_Date As Date, ByRef pValid_Date As Date, ByRef pError_Msg As String, ByRef pNo_Of As String, Optional ByRef pCCTV As String = "N", Optional ByRef pEmail As String = "N", Optional ByRef pSMS As String = "N", Optional ByRef pGST As String = "N", Optional ByRef pBatch As String = "N", Optional ByRef pMulti_WB As String = "N", Optional ByRef pIn_Out As String = "N", Optional ByRef pCust As String = "N", Optional ByRef pAxel_WB As String = "N", Optional ByRef pPlantID As String = "", Optional ByRef pMulti_Product As String = "N", Optional ByRef pVPS As String = "N", Optional ByRef pWeb_Rep As String = "N", Optional ByRef pExt6 As String = "N", Optional ByRef pExt7 As String = "N") As Boolean
        Dim bReturn As Boolean = False
        ' Only these four outputs are reset; pNo_Of and the optional flag outputs keep the
        ' caller's values unless the key supplies them.
        pError_Msg = ""
        pApplication_Type = 0
        pActivation_Date = Convert.ToDateTime("01/01/1900")
        pValid_Date = Convert.ToDateTime("01/01/1900")
        Dim sDataArray As String
        Dim sVal As String = ""
        Dim sExp_Date As String = ""
        Dim sAct_date As String = ""

        Dim nVal As Integer = 0
        Dim nCurr_Date As Integer = 0

        Try
            sDataArray = Decode_Company_String_1(pEncode_String)
            Dim sPart1() As String
            ' Field layout: 0 company, 1 application type, 2 activation date, 3 expiry date, 4
            ' count, 5 to 7 CCTV, email and SMS, and 8 to 19 further Y/N options, with 14 holding
            ' a plant id.
            sPart1 = sDataArray.Split("~")
            ' Option Compare Text makes this comparison ignore case, so "Acme" matches "ACME".
            If pComapny_Name = sPart1(0).ToString() Then
                If sPart1(1).Length > 0 Then pApplication_Type = Convert.ToInt16(sPart1(1).ToString())
                If sPart1(2).Length > 0 Then sAct_date = Convert.ToString(sPart1(2).ToString())
                ' More than five fields marks the extended layout, and fields 4 to 7 are read; a
                ' key with exactly six or seven fields throws IndexOutOfRange into the catch.
                If sPart1.Length > 5 Then
                    sNo_Of_Lic = Convert.ToString(sPart1(4).ToString())
                    pNo_Of = Convert.ToString(sPart1(4).ToString())
                    pCCTV = Convert.ToString(sPart1(5).ToString())
                    pEmail = Convert.ToString(sPart1(6).ToString())
                    pSMS = Convert.ToString(sPart1(7).ToString())
                    ' Flags are only ever set to True here, never cleared, so a key without an
                    ' option leaves any earlier True in place.
                    If pCCTV = "Y" Then
                        Is_CCTV_License_Enable = True
                        Is_CCTV_Enable = True
                    End If
                    ' Either email or SMS enabled turns on the single SMS flag.
                    If pSMS = "Y" Or pEmail = "Y" Then
                        Is_SMS_License_Enable = True
                    End If
                    ' More than eight fields means the full layout, which reads up to index 19, so
                    ' it needs at least 20 fields.
                    If sPart1.Length > 8 Then
                        pGST = Convert.ToString(sPart1(8).ToString())
                        pBatch = Convert.ToString(sPart1(9).ToString())
                        pMulti_WB = Convert.ToString(sPart1(10).ToString())
                        pIn_Out = Convert.ToString(sPart1(11).ToString())
                        pCust = Convert.ToString(sPart1(12).ToString())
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
                        pAxel_WB = Convert.ToString(sPart1(13).ToString())
                        If pAxel_WB = "Y" Then
                            Is_Axle_License_Enable = True
                        End If
                        pPlantID = Convert.ToString(sPart1(14).ToString())
                        pMulti_Product = Convert.ToString(sPart1(15).ToString())
                        If pMulti_Product = "Y" Then
                            Is_Multi_Product_License_Enable = True
                        End If
                        pVPS = Convert.ToString(sPart1(16).ToString())
                        If pVPS = "Y" Then
                            Is_VPS_License_Enable = True
                        End If
                        pWeb_Rep = Convert.ToString(sPart1(17).ToString())
                        If pWeb_Rep = "Y" Then
                            Is_Web_Rep_License_Enable = True
                        End If
                        pExt6 = Convert.ToString(sPart1(18).ToString())
                        If pExt6 = "Y" Then
                            Is_Ext6_License_Enable = True
                        End If
                        pExt7 = Convert.ToString(sPart1(19).ToString())
                        If pExt7 = "Y" Then
                            Is_Ext7_License_Enable = True
                        End If
                    End If
                End If
                ' Field 3 holds the expiry as ddMMyyyy, e.g. 31122030, which becomes the text
                ' 31/12/2030 and the integer 20301231, so it compares numerically with today in
                ' yyyyMMdd form.
                If sPart1(3).Length > 0 Then
                    sVal = Convert.ToString(sPart1(3).ToString.Trim)
                    If sVal <> "" Then
                        sExp_Date = sVal.Substring(0, 2) + "/" + sVal.Substring(2, 2) + "/" + sVal.Substring(4, 4)
                        ' The activation string must use the same eight-digit form, because a
                        ' shorter value makes Substring throw.
                        sAct_date = sAct_date.Substring(0, 2) + "-" + sAct_date.Substring(2, 2) + "-" + sAct_date.Substring(4, 4)
                    End If
                    ' This runs even when sVal is blank after trimming, so an all-space field 3
                    ' makes Substring throw and ends in the catch.
                    nVal = Convert.ToInt32(sVal.Substring(4, 4) + sVal.Substring(2, 2) + sVal.Substring(0, 2))
                    nCurr_Date = Convert.ToInt32(DateTime.Now.ToString("yyyy") + DateTime.Now.ToString("MM") + DateTime.Now.ToString("dd"))
                    ' The test is strictly greater than, so a key expiring today counts as
                    ' expired.
                    If nVal > nCurr_Date Then
                        bReturn = True  '-- True 
                        ' Within 10 days, e.g. expiring in 7, the key still passes but a renewal
                        ' reminder is shown.
                        If DateDiff(DateInterval.Day, Now.Date, CDate(sExp_Date)) <= 10 Then    '-- Warn within 10 days of expiry
                            MsgBox(" Please Renew Your Software License, " + vbNewLine + vbNewLine + " It Is Expire On :- " + Format(CDate(sExp_Date), "dd/MM/yyyy") + vbNewLine + vbNewLine + " File => Company Master => Reg Key - License.", , sMSG_Title)
                        End If
                    Else
                        ' An expired key leaves bReturn False and puts the expiry text in
                        ' pError_Msg.
                        MsgBox("Please Renew Your Software License Expire, " + vbNewLine + vbNewLine + " It Is Expire On :- " + Format(CDate(sExp_Date), "dd/MM/yyyy") + vbNewLine + vbNewLine + " File => Company Master => Reg Key - License.", , sMSG_Title)
                        pError_Msg = "The License Key is Valid Up To :- " + sExp_Date + " - For Company Name : " + pComapny_Name
                    End If
                    ' On a single-line If the colon keeps both assignments under the condition, so
                    ' sLicense_Activation_Date is set only together with the output.
                    If sAct_date <> "" Then pActivation_Date = CDate(sAct_date) : sLicense_Activation_Date = pActivation_Date
                    If sVal <> "" Then pValid_Date = CDate(sExp_Date)
                End If

            Else
                ' A mismatched company shows both names and leaves the result False.
                MsgBox("This License Key is Not For this : " + vbCrLf + "Company :- " + pComapny_Name + vbCrLf + "Reg Key Company :- " + sPart1(0).ToString(), , sMSG_Title)
                pError_Msg = "This License Key is Not For This Company Name : " + pComapny_Name
            End If
            sPart1 = Nothing
        Catch ex As Exception
            ' Reports nVal, nCurr_Date and sExp_Date alongside the exception, so the message shows
            ' how far the date parsing got; the result stays False.
            pError_Msg = "An error occured: " & System.Reflection.MethodBase.GetCurrentMethod().Name & "----" + Convert.ToString(nVal) + "--" + Convert.ToString(nCurr_Date) + "--" + sExp_Date + "--" + pValid_Date + pNo_Of + "/" + ex.Message()
            MsgBox(pError_Msg, , sMSG_Title)
        End Try
        Return bReturn
    End Function


    ''' <summary>
    ''' Keys TripleDES with the MD5 of the key text's UTF-16 bytes, unlike clsEncript_Descript,
    ''' which hashes ASCII bytes. BlockSize 64 gives New Byte(64 / 8 - 1), an 8-byte IV left at
    ''' zero, and the mode stays at the provider default.
    ''' </summary>
    Private Function CreateDES(ByVal key As String) As System.Security.Cryptography.TripleDES
        Dim md5 As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim des As New System.Security.Cryptography.TripleDESCryptoServiceProvider
        des.Key = md5.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
        des.IV = New Byte((des.BlockSize / 8) - 1) {}
        Return des
    End Function
    ''' <summary>
    ''' Empty input returns empty without creating a provider; otherwise the ASCII bytes are
    ''' encrypted with the fixed key text and Base64 encoded, and any failure yields an empty
    ''' string.
    ''' </summary>
    Private Function Encryption(ByVal Plain_Text As String) As String
        If Plain_Text = "" Then
            Encryption = ""
            Exit Function
        End If
        Dim strEncryptedText As String = Nothing
        strEncryptedText = ""
        Try
            Dim des As System.Security.Cryptography.TripleDES = CreateDES("HMS-KEY-PLACEHOLDER")
            Dim ct As System.Security.Cryptography.ICryptoTransform = des.CreateEncryptor()
            Dim input() As Byte = System.Text.Encoding.ASCII.GetBytes(Plain_Text)
            Dim output() As Byte = ct.TransformFinalBlock(input, 0, input.Length)
            Return Convert.ToBase64String(output)
        Catch ex As Exception
        End Try
        Return strEncryptedText
    End Function
    ''' <summary>
    ''' Inverse of Encryption, using the same key text through CreateDES; bad Base64 or a decryption
    ''' failure is caught and returns an empty string.
    ''' </summary>
    Private Function Decryption(ByVal Cypher_Text As String) As String
        If Cypher_Text = "" Then
            Decryption = ""
            Exit Function
        End If
        Dim strDecryptedText As String = Nothing
        strDecryptedText = ""
        Try
            Dim output() As Byte = Convert.FromBase64String(Cypher_Text)
            Dim des As System.Security.Cryptography.TripleDES = CreateDES("HMS-KEY-PLACEHOLDER")
            Dim ct As System.Security.Cryptography.ICryptoTransform = des.CreateDecryptor()
            Dim input() As Byte = ct.TransformFinalBlock(output, 0, output.Length)
            Return System.Text.Encoding.ASCII.GetString(input)
        Catch ex As Exception
        End Try
        Return strDecryptedText
    End Function
End Class
