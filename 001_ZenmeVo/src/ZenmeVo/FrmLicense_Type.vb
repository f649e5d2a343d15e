' Lets the user choose between a serial-key licence and a dongle licence, and runs the licence
' check at startup. Check_Start_License reads the stored licence type and shows this form only
' when none is stored. It then reads back the public iType after ShowDialog returns and passes the
' result on to Check_License. Choosing the dongle option reveals a panel whose buttons install or
' uninstall the dongle driver through SoftDogSetup.dll.
Imports UsrRegister.ModErrorHand
Imports UsrRegister.ModLicense
Imports UsrRegister.clsDog
Imports ZenmeVo.ModFunction
Namespace ZenmeVo
Public Class FrmLicense_Type
    ''' <summary>
    ''' Zero means no choice was made. If the dialog is closed without pressing OK, the value stays
    ''' 0 and the caller reads it as is.
    ''' </summary>
    Public iType As Short = 0
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Try
            ' IIf returns Object, which is converted to Short on assignment. Any state other than
            ' the serial option being checked, including neither option checked, yields the dongle
            ' type.
            iType = IIf(opsSerial_Key_Licnese.Checked = True, License_Type.Serial_Key_Licnese, License_Type.Dongle_Key_Licnese)
            ' Reuses the close handler, so ShowDialog returns to Check_Start_License with iType
            ' already set.
            btnCancel_Click(0, EventArgs.Empty)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, UsrRegister.BtMsgType.OkOnly, True)
        End Try
    End Sub
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, UsrRegister.BtMsgType.OkOnly, True)
        End Try
    End Sub
    Private Sub FrmLicense_Type_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                btnCancel_Click(0, EventArgs.Empty)
            ElseIf e.KeyCode = Keys.Enter Then
                ' Enter is turned into a Tab keystroke, moving focus to the next control instead
                ' of confirming the dialog.
                SendKeys.Send(Chr(Keys.Tab))
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, UsrRegister.BtMsgType.OkOnly, True)
        End Try
    End Sub
    Private Sub FrmLicense_Type_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Makes the serial key the default choice, so OK without any change returns the serial
        ' type.
        opsSerial_Key_Licnese.Checked = True
    End Sub

    Private Sub opsSerial_Key_Licnese_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles opsSerial_Key_Licnese.CheckedChanged
        ' Only the serial option's CheckedChanged is handled. Unchecking it when the dongle option
        ' is picked still raises this event, which is why the dongle option's state is tested
        ' here.
        If opsDongle_Key_Licnese.Checked = True Then
            PnlInstall_Driver.Visible = True
            PnlInstall_Driver.BringToFront()
        Else
            PnlInstall_Driver.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The start's licence step, after the login: this PC's details (Main_Usr_Sett), the licence type
    ''' from this form when none is stored, then Check_License, which asks for a serial key with
    ''' FrmLicense_Imput_Box while the stored one does not pass. Refused, the program goes on and the
    ''' screens behind the licence refuse.
    ''' </summary>
    Public Shared Sub Check_Start_License()
        Main_Usr_Sett()
        ' The prompt delegate must be set before Check_License runs, because that is where a
        ' serial key is asked for.
        Ask_License_Key = AddressOf FrmLicense_Imput_Box.Ask_License_Key
        Dim clsApp As New clsApplicationSetting
        ' A missing key returns the default "0", and Val of non-numeric text is also 0. Both cases
        ' lead to the selection dialog, while a stored "2" gives 2 and skips it.
        iLicense_Type = CShort(Val(clsApp.INIRead("", sSection_Name, "License_Type", "0")))
        If iLicense_Type = 0 Then
            Using frm As New FrmLicense_Type
                frm.ShowDialog()
                iLicense_Type = frm.iType
            End Using
        End If
        Check_License()
    End Sub
    '-------------------INSTALL DRIVER------------------
    Public Declare Function InstDrv Lib "SoftDogSetup.dll" Alias "InstDriver" (ByVal a As Integer) As Integer
    Public Declare Function UninstDrv Lib "SoftDogSetup.dll" Alias "UninstallDriver" (ByVal a As Integer) As Integer
    Public Declare Function GetDogDriverInfo Lib "SoftDogSetup.dll" () As Long
    Public Declare Function DriverDialog Lib "SoftDogSetup.dll" () As Object
    Private Sub btnInstall_Driver_Click(sender As System.Object, e As System.EventArgs) Handles btnInstall_Driver.Click
        Try
            Pr.Visible = True
            Wait(10000)
            ' The setup library reports success as 0. Any other value is shown with its
            ' Dongle_Error text.
            Dim result As Integer = InstDrv(1)
            If result = 0 Then
                MsgBox("The driver has been installed successfully.", MsgBoxStyle.Information, "Contoso Systems [info@contoso.example]")
            Else
                ' CShort throws OverflowException for codes outside the Short range. The Catch
                ' below then shows that exception message instead of the error code.
                MsgBox(Dongle_Error(CShort(result)) + vbNewLine + " The driver's installation failed. Error code: " + Str(result), MsgBoxStyle.Information, "Contoso Systems [info@contoso.example]")
            End If
            Pr.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Contoso Systems [info@contoso.example]")
        End Try
    End Sub
    Private Sub btnUnInstall_Driver_Click(sender As System.Object, e As System.EventArgs) Handles btnUnInstall_Driver.Click
        Try
            Pr.Visible = True
            Wait(10000)
            ' Mirrors the install handler, calling the uninstall entry point with the same
            ' argument and the same 0-means-success rule.
            Dim result As Integer = UninstDrv(1)
            If result = 0 Then
                MsgBox("The driver has been uninstall successfully.", MsgBoxStyle.Information, "Contoso Systems [info@contoso.example]")
            Else
                MsgBox(Dongle_Error(CShort(result)) + vbNewLine + " The driver's uninstallation failed. Error code: " + Str(result), MsgBoxStyle.Information, "Contoso Systems [info@contoso.example]")
            End If
            Pr.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Contoso Systems [info@contoso.example]")
        End Try
    End Sub
End Class
End Namespace
