' Toggles masking of the four IP camera password boxes together when the view-password button is
' clicked, using the first box's current mask character to decide which way to switch.
Imports UsrRegister

Namespace ZenmeVo
Partial Public Class FrmCCTV_Setting
    Inherits System.Windows.Forms.Form

    Private Enum SettingType
        GeneralSettin = 1
        OtherSetting = 2
    End Enum

    Private Sub btnView_Password_Click(sender As Object, e As System.EventArgs) Handles btnView_Password.Click
        Try
            ' Only the first box is checked, so all four end up in the same state even if they
            ' differed before.
            If txtIPCamera_Pass1.PasswordChar = "*" Then
                txtIPCamera_Pass1.PasswordChar = ""
                txtIPCamera_Pass2.PasswordChar = ""
                txtIPCamera_Pass3.PasswordChar = ""
                txtIPCamera_Pass4.PasswordChar = ""
            Else
                txtIPCamera_Pass1.PasswordChar = "*"
                txtIPCamera_Pass2.PasswordChar = "*"
                txtIPCamera_Pass3.PasswordChar = "*"
                txtIPCamera_Pass4.PasswordChar = "*"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
End Namespace
