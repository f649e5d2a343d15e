Imports System.Reflection

Namespace ZenmeVo
''' <summary>
''' Server setting (key 101): the connection values the start (ModLoad.Load_Starter) reads from
''' IniAsset.xml (sIniPath), shown and written back to that file; the next start connects with
''' them. The Access paths and Application_Initialize are written back as they were read.
''' </summary>
Public Class FrmServerSetting
    Private clsIni As New UsrRegister.clsIniFile

    Private Sub FrmServerSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            If clsIni.iniFileRead(sIniPath) = False Then
                MsgBox(" Datbase Path No Found ")
                Exit Sub
            End If
            cmbDataBase_Type.SelectedIndex = clsIni.DataBase_Type
            txtServer.Text = clsIni.Server_Name
            txtDataBase.Text = clsIni.Main_DataBase
            ' Mode 0 connects with the Windows login, 1 with the user and password (GetConnectionString).
            If clsIni.Mode = "0" Or clsIni.Mode = "1" Then cmbMode.SelectedIndex = CInt(clsIni.Mode)
            txtUser.Text = clsIni.User_Name
            txtPass.Text = clsIni.Password
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            Dim sMode As String = IIf(cmbMode.SelectedIndex >= 0, CStr(cmbMode.SelectedIndex), clsIni.Mode)
            If clsIni.IniFileCreate(txtServer.Text.Trim, txtUser.Text.Trim, txtPass.Text, sMode, sIniPath, txtDataBase.Text.Trim,
                                    clsIni.Access_Main_Db_Path, clsIni.Access_Db_Path, clsIni.Application_Initialize, cmbDataBase_Type.SelectedIndex) Then
                MsgBox("Setting Saved. Restart the software to connect with it.")
                Me.Close()
            Else
                MsgBox("Setting Not Saved.")
            End If
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub FrmServerSetting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            SendKeys.Send(vbTab)
        End If
    End Sub
End Class
End Namespace
