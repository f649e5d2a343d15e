Option Compare Text
''' <summary>
''' Each function below checks one licensed facility. It reads an encrypted value from the
''' application settings under sSection_Name, decrypts it and looks at the text after the first "~".
''' Option Compare Text makes every = comparison here case-insensitive, so a decrypted flag of "y"
''' counts as "Y" and "n" counts as "N". True comes only from a second field equal to "Y"; any other
''' content leaves each function's default False.
''' </summary>
Public Class clsVerify_Lic

#Region "Main Module License"
    ''' <summary>
    ''' Reads Ver_Sett_MN. Unlike the facility checks below, this one does not write a marker back
    ''' here. When the value decrypts to an empty string, or its flag is "N", it hands off to
    ''' ModLicense.Remove_Licence_Key. Exceptions are caught and dropped with no message, so a
    ''' failure to read or decrypt silently gives False.
    ''' </summary>
    Public Function Verify_Lic_Main() As Boolean
        ' This is the default result. Every path that does not reach the "Y" branch returns False,
        ' including the empty Catch.
        Verify_Lic_Main = False
        Try
            Dim clsApp_setting As New clsApplicationSetting

            Dim stringDecrypted As String = clsEncript_Descript.Decrypt(clsApp_setting.INIRead("", sSection_Name, "Ver_Sett_MN", ""), "ENCRYPTION_KEY_PLACEHOLDER")
            If stringDecrypted = "" Then
                Call ModLicense.Remove_Licence_Key()
            Else
                ' Example: "Main_Lic~Y" splits into two parts and part 1 is "Y", so the function
                ' returns True. A value with no "~" gives one part and fails the length test. It
                ' then returns False without removing the key or showing a message.
                Dim result2() As String = stringDecrypted.Split(New Char() {"~"c})
                If result2.Length > 1 Then
                    If result2(1) = "N" Then
                        MsgBox("Your Software License is Not Verify By Your Software Provider.")
                        Call ModLicense.Remove_Licence_Key()
                    ElseIf result2(1) = "Y" Then
                        Verify_Lic_Main = True
                    End If
                End If
            End If
            clsApp_setting = Nothing
        Catch ex As Exception
        End Try
    End Function
#End Region

#Region "CCTV Module License"
    ''' <summary>
    ''' Runs the same check on Ver_Sett_C, but resets state itself on an empty or "N" result. It
    ''' clears CCTV_Lie_Key_6_15 and stores the encrypted "CCTV_Lic_Verify_Test~N" marker in
    ''' Ver_Sett_C. As in Verify_Lic_Main, exceptions are swallowed with no message.
    ''' </summary>
    Public Function Verify_Lic_CAM() As Boolean
        Verify_Lic_CAM = False
        Try
            Dim clsApp_setting As New clsApplicationSetting

            Dim stringDecrypted As String = clsEncript_Descript.Decrypt(clsApp_setting.INIRead("", sSection_Name, "Ver_Sett_C", ""), "ENCRYPTION_KEY_PLACEHOLDER")
            If stringDecrypted = "" Then
                clsApp_setting.INIWrite("", sSection_Name, "CCTV_Lie_Key_6_15", "")
                ' Suppose Decrypt reverses Encrypt. Then the next call reads
                ' "CCTV_Lic_Verify_Test~N", whose part 1 is "N", so it takes the message branch
                ' instead of this silent one. That repeats until the stored value carries "~Y".
                clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_C", clsEncript_Descript.Encrypt("CCTV_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
            Else
                Dim result2() As String = stringDecrypted.Split(New Char() {"~"c})
                If result2.Length > 1 Then
                    If result2(1) = "N" Then
                        MsgBox("Your Software CCTV Facility is Not Verify By Your Software Provider.")
                        ' The key is cleared before the marker is rewritten, so on the N path both
                        ' settings are reset together to their not-verified form.
                        clsApp_setting.INIWrite("", sSection_Name, "CCTV_Lie_Key_6_15", "")
                        clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_C", clsEncript_Descript.Encrypt("CCTV_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
                    ElseIf result2(1) = "Y" Then
                        Verify_Lic_CAM = True
                    End If
                End If
            End If
            clsApp_setting = Nothing
        Catch ex As Exception
        End Try
    End Function

#End Region

#Region "Email-SMS Module License"
    ''' <summary>
    ''' Checks Ver_Sett_ES. When the value is empty or flagged "N", it clears SMS_Lie_Key and stores
    ''' the encrypted "SMS_Email_Lic_Verify_Test~N" marker. This and each later check show exception
    ''' messages to the user instead of discarding them, and still return False.
    ''' </summary>
    Public Function Verify_Lic_Email_SMS() As Boolean
        Verify_Lic_Email_SMS = False
        Try
            Dim clsApp_setting As New clsApplicationSetting

            Dim stringDecrypted As String = clsEncript_Descript.Decrypt(clsApp_setting.INIRead("", sSection_Name, "Ver_Sett_ES", ""), "ENCRYPTION_KEY_PLACEHOLDER")
            If stringDecrypted = "" Then
                clsApp_setting.INIWrite("", sSection_Name, "SMS_Lie_Key", "")
                clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_ES", clsEncript_Descript.Encrypt("SMS_Email_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
            Else
                Dim result2() As String = stringDecrypted.Split(New Char() {"~"c})
                If result2.Length > 1 Then
                    If result2(1) = "N" Then
                        MsgBox("Your Software Email-SMS Facility is Not Verify By Your Software Provider.")
                        clsApp_setting.INIWrite("", sSection_Name, "SMS_Lie_Key", "")
                        clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_ES", clsEncript_Descript.Encrypt("SMS_Email_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
                    ElseIf result2(1) = "Y" Then
                        Verify_Lic_Email_SMS = True
                    End If
                End If
            End If
            clsApp_setting = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

#End Region

#Region "GST Module License"
    ''' <summary>
    ''' Checks Ver_Sett_G. There is no companion key to clear, so the empty path and the "N" path
    ''' only rewrite the "GST_Lic_Verify_Test~N" marker. The N path also shows the message first.
    ''' </summary>
    Public Function Verify_Lic_GST() As Boolean
        Verify_Lic_GST = False
        Try
            Dim clsApp_setting As New clsApplicationSetting

            Dim stringDecrypted As String = clsEncript_Descript.Decrypt(clsApp_setting.INIRead("", sSection_Name, "Ver_Sett_G", ""), "ENCRYPTION_KEY_PLACEHOLDER")
            If stringDecrypted = "" Then

                ' On a first run the value is absent, so the marker is stored silently and False
                ' is returned. The message appears only on a later call whose value decrypts to
                ' text ending in "~N".
                clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_G", clsEncript_Descript.Encrypt("GST_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
            Else
                Dim result2() As String = stringDecrypted.Split(New Char() {"~"c})
                If result2.Length > 1 Then
                    If result2(1) = "N" Then
                        MsgBox("Your Software GST Facility is Not Verify By Your Software Provider.")

                        clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_G", clsEncript_Descript.Encrypt("GST_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
                    ElseIf result2(1) = "Y" Then
                        Verify_Lic_GST = True
                    End If
                End If
            End If
            clsApp_setting = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

#End Region

#Region "Batch Module License"
    ''' <summary>
    ''' Checks Ver_Sett_B with the same empty, N and Y rules as Verify_Lic_GST, using the
    ''' "Batch_Lic_Verify_Test~N" marker.
    ''' </summary>
    Public Function Verify_Lic_Batch() As Boolean
        Verify_Lic_Batch = False
        Try
            Dim clsApp_setting As New clsApplicationSetting

            Dim stringDecrypted As String = clsEncript_Descript.Decrypt(clsApp_setting.INIRead("", sSection_Name, "Ver_Sett_B", ""), "ENCRYPTION_KEY_PLACEHOLDER")
            If stringDecrypted = "" Then
                clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_B", clsEncript_Descript.Encrypt("Batch_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
            Else
                ' Only part 1 is examined. Part 0 and any parts after a second "~" are ignored, so
                ' "X~Y~Z" still returns True.
                Dim result2() As String = stringDecrypted.Split(New Char() {"~"c})
                If result2.Length > 1 Then
                    If result2(1) = "N" Then
                        MsgBox("Your Software Batch Facility is Not Verify By Your Software Provider.")
                        clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_B", clsEncript_Descript.Encrypt("Batch_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
                    ElseIf result2(1) = "Y" Then
                        Verify_Lic_Batch = True
                    End If
                End If
            End If
            clsApp_setting = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

#End Region

#Region "Multi WB Module License"
    ''' <summary>
    ''' Checks Ver_Sett_M with the "Multi_Lic_Verify_Test~N" marker, following the same empty, N and
    ''' Y rules.
    ''' </summary>
    Public Function Verify_Lic_Multi_WB() As Boolean
        Verify_Lic_Multi_WB = False
        Try
            Dim clsApp_setting As New clsApplicationSetting

            Dim stringDecrypted As String = clsEncript_Descript.Decrypt(clsApp_setting.INIRead("", sSection_Name, "Ver_Sett_M", ""), "ENCRYPTION_KEY_PLACEHOLDER")
            If stringDecrypted = "" Then
                clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_M", clsEncript_Descript.Encrypt("Multi_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
            Else
                Dim result2() As String = stringDecrypted.Split(New Char() {"~"c})
                If result2.Length > 1 Then
                    If result2(1) = "N" Then
                        MsgBox("Your Software Multi WB Facility is Not Verify By Your Software Provider.")

                        clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_M", clsEncript_Descript.Encrypt("Multi_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
                    ElseIf result2(1) = "Y" Then
                        Verify_Lic_Multi_WB = True
                    End If
                End If
            End If
            clsApp_setting = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
#End Region

#Region "In_Out Module License"
    ''' <summary>
    ''' Checks Ver_Sett_IO with the "In_Out_Lic_Verify_Test~N" marker, following the same rules.
    ''' </summary>
    Public Function Verify_Lic_InOut() As Boolean
        Verify_Lic_InOut = False
        Try
            Dim clsApp_setting As New clsApplicationSetting

            Dim stringDecrypted As String = clsEncript_Descript.Decrypt(clsApp_setting.INIRead("", sSection_Name, "Ver_Sett_IO", ""), "ENCRYPTION_KEY_PLACEHOLDER")
            If stringDecrypted = "" Then
                clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_IO", clsEncript_Descript.Encrypt("In_Out_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
            Else
                Dim result2() As String = stringDecrypted.Split(New Char() {"~"c})
                ' A value that decrypts to non-empty text without "~" has length 1 and falls
                ' through every branch. It shows no message, rewrites nothing and returns False.
                If result2.Length > 1 Then
                    If result2(1) = "N" Then
                        MsgBox("Your Software Inward/Outward Facility is Not Verify By Your Software Provider.")
                        clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_IO", clsEncript_Descript.Encrypt("In_Out_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
                    ElseIf result2(1) = "Y" Then
                        Verify_Lic_InOut = True
                    End If
                End If
            End If
            clsApp_setting = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

#End Region

#Region "Customize Software License"
    ''' <summary>
    ''' Checks Ver_Sett_CU with the "Cust_Lic_Verify_Test~N" marker.
    ''' </summary>
    Public Function Verify_Lic_Cust() As Boolean
        Verify_Lic_Cust = False
        Try
            Dim clsApp_setting As New clsApplicationSetting

            Dim stringDecrypted As String = clsEncript_Descript.Decrypt(clsApp_setting.INIRead("", sSection_Name, "Ver_Sett_CU", ""), "ENCRYPTION_KEY_PLACEHOLDER")
            If stringDecrypted = "" Then
                clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_CU", clsEncript_Descript.Encrypt("Cust_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
            Else
                Dim result2() As String = stringDecrypted.Split(New Char() {"~"c})
                If result2.Length > 1 Then
                    ' A second part other than "Y" or "N", such as "X", leaves the stored value
                    ' unchanged and returns False.
                    If result2(1) = "N" Then
                        MsgBox("Your Customize Software Facility is Not Verify By Your Software Provider.")
                        clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_CU", clsEncript_Descript.Encrypt("Cust_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
                    ElseIf result2(1) = "Y" Then
                        Verify_Lic_Cust = True
                    End If
                End If
            End If
            clsApp_setting = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

#End Region

#Region "Axel Weighing Software License"
    ''' <summary>
    ''' Checks Ver_Sett_AX with the "Axel_WB_Lic_Verify_Test~N" marker, following the same empty, N
    ''' and Y rules.
    ''' </summary>
    Public Function Verify_Lic_Axel_WB() As Boolean
        Verify_Lic_Axel_WB = False
        Try
            Dim clsApp_setting As New clsApplicationSetting

            Dim stringDecrypted As String = clsEncript_Descript.Decrypt(clsApp_setting.INIRead("", sSection_Name, "Ver_Sett_AX", ""), "ENCRYPTION_KEY_PLACEHOLDER")
            If stringDecrypted = "" Then
                clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_AX", clsEncript_Descript.Encrypt("Axel_WB_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
            Else
                Dim result2() As String = stringDecrypted.Split(New Char() {"~"c})
                If result2.Length > 1 Then
                    If result2(1) = "N" Then
                        MsgBox("Your Software Axle Weighing Facility is Not Verify By Your Software Provider.")
                        clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_AX", clsEncript_Descript.Encrypt("Axel_WB_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
                    ElseIf result2(1) = "Y" Then
                        Verify_Lic_Axel_WB = True
                    End If
                End If
            End If
            clsApp_setting = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

#End Region

#Region "Multi Product Software License"
    ''' <summary>
    ''' Checks Ver_Sett_MP with the "Multi_Product_Lic_Verify_Test~N" marker.
    ''' </summary>
    Public Function Verify_Lic_Multi_Product() As Boolean
        Verify_Lic_Multi_Product = False
        Try
            Dim clsApp_setting As New clsApplicationSetting

            Dim stringDecrypted As String = clsEncript_Descript.Decrypt(clsApp_setting.INIRead("", sSection_Name, "Ver_Sett_MP", ""), "ENCRYPTION_KEY_PLACEHOLDER")
            If stringDecrypted = "" Then
                clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_MP", clsEncript_Descript.Encrypt("Multi_Product_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
            Else
                Dim result2() As String = stringDecrypted.Split(New Char() {"~"c})
                If result2.Length > 1 Then
                    If result2(1) = "N" Then
                        MsgBox("Your Software Multi Product Weighing Facility is Not Verify By Your Software Provider.")
                        clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_MP", clsEncript_Descript.Encrypt("Multi_Product_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
                    ElseIf result2(1) = "Y" Then
                        Verify_Lic_Multi_Product = True
                    End If
                End If
            End If
            clsApp_setting = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

#End Region

#Region "VPS Software License"
    ''' <summary>
    ''' Checks Ver_Sett_VP with the "VPS_Lic_Verify_Test~N" marker.
    ''' </summary>
    Public Function Verify_Lic_VPS() As Boolean
        Verify_Lic_VPS = False
        Try
            Dim clsApp_setting As New clsApplicationSetting

            Dim stringDecrypted As String = clsEncript_Descript.Decrypt(clsApp_setting.INIRead("", sSection_Name, "Ver_Sett_VP", ""), "ENCRYPTION_KEY_PLACEHOLDER")
            If stringDecrypted = "" Then
                clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_VP", clsEncript_Descript.Encrypt("VPS_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
            Else
                Dim result2() As String = stringDecrypted.Split(New Char() {"~"c})
                If result2.Length > 1 Then
                    If result2(1) = "N" Then
                        MsgBox("Your Software VPS Facility is Not Verify By Your Software Provider.")
                        clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_VP", clsEncript_Descript.Encrypt("VPS_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
                    ElseIf result2(1) = "Y" Then
                        Verify_Lic_VPS = True
                    End If
                End If
            End If
            clsApp_setting = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

#End Region

#Region "Web Reporting Software License"
    ''' <summary>
    ''' Checks Ver_Sett_WBR with the "Web_Rep_Lic_Verify_Test~N" marker.
    ''' </summary>
    Public Function Verify_Lic_Web_Rep() As Boolean
        Verify_Lic_Web_Rep = False
        Try
            Dim clsApp_setting As New clsApplicationSetting

            Dim stringDecrypted As String = clsEncript_Descript.Decrypt(clsApp_setting.INIRead("", sSection_Name, "Ver_Sett_WBR", ""), "ENCRYPTION_KEY_PLACEHOLDER")
            If stringDecrypted = "" Then
                ' Each marker keeps the "name~N" shape, so the split in a later call finds the
                ' flag at index 1.
                clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_WBR", clsEncript_Descript.Encrypt("Web_Rep_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
            Else
                Dim result2() As String = stringDecrypted.Split(New Char() {"~"c})
                If result2.Length > 1 Then
                    If result2(1) = "N" Then
                        MsgBox("Your Software Web Reporting Facility is Not Verify By Your Software Provider.")
                        clsApp_setting.INIWrite("", sSection_Name, "Ver_Sett_WBR", clsEncript_Descript.Encrypt("Web_Rep_Lic_Verify_Test~N", "ENCRYPTION_KEY_PLACEHOLDER"))
                    ElseIf result2(1) = "Y" Then
                        Verify_Lic_Web_Rep = True
                    End If
                End If
            End If
            clsApp_setting = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

#End Region


End Class
