Imports System.Reflection

Namespace ZenmeVo
''' <summary>
''' Database backup config (key 617): the auto-backup settings System Setting's Auto Backup group
''' reads and writes, in this PC's INI section (Auto_Backup_Database_Facility,
''' Auto_Backup_Source_Path, Auto_Backup_Destination_Path), shown and saved.
''' </summary>
Public Class FrmDatabase_Bakup_Config
    ''' <summary>
    ''' Settings go through this private UsrRegister.clsApplicationSetting instance, and each key
    ''' sits under this PC's sSection_Name section.
    ''' </summary>
    Private clsApp As New UsrRegister.clsApplicationSetting

    Private Sub FrmDatabase_Bakup_Config_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Val turns the stored text into a number, and any nonzero value ticks the box. A
            ' missing key falls back to "0", and non-numeric text gives 0, so both leave the box
            ' unticked.
            chk_Auto_Backup_Database_Facility.Checked = Val(clsApp.INIRead("", sSection_Name, "Auto_Backup_Database_Facility", "0")) <> 0
            txt_Auto_Backup_Source_Path.Text = clsApp.INIRead("", sSection_Name, "Auto_Backup_Source_Path", "")
            txt_Auto_Backup_Destination_Path.Text = clsApp.INIRead("", sSection_Name, "Auto_Backup_Destination_Path", "")
        Catch ex As Exception
            ' If a read throws, later fields keep their designer values.
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            ' CheckState is written as its enum number: 0 unchecked, 1 checked, 2 indeterminate.
            ' Load treats every nonzero value as ticked.
            clsApp.INIWrite("", sSection_Name, "Auto_Backup_Database_Facility", chk_Auto_Backup_Database_Facility.CheckState)
            clsApp.INIWrite("", sSection_Name, "Auto_Backup_Source_Path", txt_Auto_Backup_Source_Path.Text)
            clsApp.INIWrite("", sSection_Name, "Auto_Backup_Destination_Path", txt_Auto_Backup_Destination_Path.Text)
            ' This shows only if all three writes return without an exception. A failure partway
            ' leaves the earlier keys already written.
            MsgBox("Setting Saved.")
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btn_Destination_Path_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Destination_Path.Click
        Dim Fdlig As New FolderBrowserDialog
        ' The browser opens at the typed path only when one exists. A blank box leaves the
        ' dialog's own starting folder.
        If txt_Auto_Backup_Destination_Path.Text <> "" Then Fdlig.SelectedPath = txt_Auto_Backup_Destination_Path.Text
        ' Cancel leaves the text box unchanged.
        If Fdlig.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txt_Auto_Backup_Destination_Path.Text = Fdlig.SelectedPath
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
