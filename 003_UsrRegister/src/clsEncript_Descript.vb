Option Compare Text
Imports System.Security
Imports System.Security.Cryptography
Imports System.Text

Public Class clsEncript_Descript

    ''' <summary>
    ''' Both providers are Shared, so every call reuses and reconfigures the same instances; Key and
    ''' Mode are set again on each call before use.
    ''' </summary>
    Private Shared DES As New TripleDESCryptoServiceProvider
    Private Shared MD5 As New MD5CryptoServiceProvider

    ''' <summary>
    ''' ASCII encoding turns each non-ASCII character into '?', so keys differing only in such
    ''' characters give the same 16-byte hash, which becomes the TripleDES key.
    ''' </summary>
    Public Shared Function MD5Hash(ByVal value As String) As Byte()
        Return MD5.ComputeHash((New ASCIIEncoding).GetBytes(value))
    End Function

    ''' <summary>
    ''' Empty input returns an empty string without touching DES; any encryption failure is caught
    ''' and also yields an empty string.
    ''' </summary>
    Public Shared Function Encrypt(ByVal stringToEncrypt As String, Optional ByVal key As String = "WB-KEY-PLACEHOLDER") As String
        Dim sRes As String = ""
        If stringToEncrypt = "" Then
            sRes = ""
            Return sRes
        End If
        ' An empty key falls back to the same default as the optional parameter.
        If key = "" Then key = "WB-KEY-PLACEHOLDER"
        DES.Key = MD5Hash(key)
        DES.Mode = CipherMode.ECB
        Try
            Dim buffer As Byte() = System.Text.ASCIIEncoding.ASCII.GetBytes(stringToEncrypt)
            Return Convert.ToBase64String(DES.CreateEncryptor().TransformFinalBlock(buffer, 0, buffer.Length))
        Catch ex As Exception
        End Try
        Return sRes
    End Function

    ''' <summary>
    ''' Mirrors Encrypt: Base64 decode, decrypt, then ASCII decode; bad Base64 or a padding failure
    ''' is caught by the inner handler and returns an empty string.
    ''' </summary>
    Public Shared Function Decrypt(ByVal encryptedString As String, Optional ByVal key As String = "WB-KEY-PLACEHOLDER") As String
        Dim sTmp As String = ""
        Try
            If encryptedString = "" Then
                sTmp = ""
                Return sTmp
            End If
            If key = "" Then key = "WB-KEY-PLACEHOLDER"
            DES.Key = MD5Hash(key)
            DES.Mode = CipherMode.ECB
            Try
                Dim buffer As Byte() = Convert.FromBase64String(encryptedString)
                Return System.Text.ASCIIEncoding.ASCII.GetString(DES.CreateDecryptor().TransformFinalBlock(buffer, 0, buffer.Length))
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
        Return sTmp
    End Function

End Class
