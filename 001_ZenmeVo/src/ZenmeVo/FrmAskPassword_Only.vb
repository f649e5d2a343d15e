' Shows a modal password prompt: the caller sets sPassword, shows the form and reads
' blPassAuthorise once it closes. Enter in the text box runs the OK check, and Escape on the form
' cancels. OK accepts the trimmed entry when it equals sPassword or, under license type 2, an
' alternative password chosen by the dongle license's third entry. A wrong entry clears the box
' and leaves the form open for another try.
Imports UsrRegister

Namespace ZenmeVo
Public Class FrmAskPassword_Only

#Region "BO Variables"

    ''' <summary>
    ''' Only a matching OK sets this True, and Cancel resets it to False, so the caller can read it
    ''' after the form closes.
    ''' </summary>
    Public blPassAuthorise As Boolean
    Public sPassword As String = String.Empty

#End Region

#Region "Methods"

    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Reuses the OK handler so Enter and clicking OK run the same check.
                btnOK_Click(0, EventArgs.Empty)
            End If
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.OkOnly, True)
        End Try
    End Sub

    Private Sub FrmAskPassword_Only_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                btnCancel_Click(0, EventArgs.Empty)
            ElseIf e.KeyCode = Keys.Enter Then
                ' Enter outside the password box moves focus to the next control instead of
                ' submitting.
                SendKeys.Send(vbTab)
            End If
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.OkOnly, True)
        End Try
    End Sub

    Private Sub FrmAskPassword_Only_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPassword.Clear() : txtPassword.Select()

        ' Labels are only reloaded for a non-zero language setting.
        If iLanguage_Type <> 0 Then get_Literals(Me, True, "0")
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' Starting from sPassword means that when no license name below matches, the second
            ' comparison just repeats the first.
            Dim sPass As String = sPassword

            If iLicense_Type = 2 Then
                ' The license name is compared case-insensitively, but the typed password is
                ' compared case-sensitively after trimming.
                If UCase(Arr_Dongle_License(2)) = UCase("APICAL") Then
                    sPass = "PLACEHOLDER_MASTER_PASSWORD_1"
                ElseIf UCase(Arr_Dongle_License(2)) = UCase("PERFECT") Then
                    sPass = "PLACEHOLDER_MASTER_PASSWORD_2"
                ElseIf UCase(Arr_Dongle_License(2)) = UCase("ELDATEC") Then
                    sPass = "PLACEHOLDER_MASTER_PASSWORD_3"
                ElseIf UCase(Arr_Dongle_License(2)) = UCase("GALNOVEL") Then
                    sPass = "PLACEHOLDER_MASTER_PASSWORD_4"

                End If
            End If
            If (sPassword = txtPassword.Text.Trim) Or (sPass = txtPassword.Text.Trim) Then
                blPassAuthorise = True
            Else
                MsgBox("Wrong Password, Try Again")
                txtPassword.Clear()
                txtPassword.Select()
                ' Exits before Close, so the form stays open and blPassAuthorise keeps its
                ' previous value.
                Exit Sub
            End If

            ' Closed, not disposed: ShowDialog ends on the hidden box, and the caller disposes it after
            ' reading blPassAuthorise.
            Me.Close()
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.OkOnly, True)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            blPassAuthorise = False
            txtPassword.Clear()
            Me.Close()
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.OkOnly, True)
        End Try
    End Sub

#End Region

End Class
End Namespace
