Option Compare Text
Namespace ZenmeVo
''' <summary>
''' The PCs registered as clients of a multi-client weighbridge licence. The software provider
''' registers them: the list is the encrypted INI entry Ver_Sett_Client (client IDs joined by "~",
''' each the MAC address or, with none read, the IP address), read like the other Ver_Sett_ keys of
''' clsVerify_Lic. With no entry there is no client and every PC is refused. The dialog shows
''' this PC's details to give to the provider; it registers nothing itself.
''' </summary>
Public Class FrmVerify_Lic
    Inherits Form

    Private Function Get_Client_List() As String()
        Dim clsApp_setting As New clsApplicationSetting
        Dim stringDecrypted As String = clsEncript_Descript.Decrypt(clsApp_setting.INIRead("", sSection_Name, "Ver_Sett_Client", ""), "ENCRYPTION_KEY_PLACEHOLDER")
        clsApp_setting = Nothing
        If stringDecrypted = "" Then Return New String() {}
        Return stringDecrypted.Split(New Char() {"~"c}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Public Function Get_No_Of_Client() As Integer
        Try
            Return Get_Client_List().Length
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' True when this PC's MAC address (or, with none, its IP address) is a registered client.
    ''' </summary>
    Public Function Verify_Client_Detail(ByVal sPC_Name As String, ByVal sMac_ID As String, ByVal sIP_Add As String, Optional ByVal blnShow_Msg As Boolean = False) As Boolean
        Try
            Dim sId As String = IIf(sMac_ID = "", sIP_Add, sMac_ID) & ""
            If sId <> "" AndAlso Array.IndexOf(Get_Client_List(), sId) >= 0 Then Return True
            If blnShow_Msg Then MsgBox("This PC (" & sPC_Name & ", " & sId & ") Is Not Registered As A Client Of Your Weighbridge License.")
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
        Return False
    End Function

    Private Sub FrmVerify_Lic_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Text = "Verify Client"
        Dim lbl As New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(10)}
        lbl.Text = "PC Name :- " & PC_Name & vbCrLf & "MAC ID :- " & PC_Mac_ID & vbCrLf & "IP Address :- " & PC_IP_Add & vbCrLf & vbCrLf &
                   "Registered :- " & IIf(Verify_Client_Detail(PC_Name, PC_Mac_ID, PC_IP_Add), "Yes", "No") & ", Clients :- " & Get_No_Of_Client() & vbCrLf &
                   "Give These Details To Your Software Provider To Register This PC."
        Controls.Add(lbl)
    End Sub

End Class
End Namespace
