Namespace ZenmeVo
''' <summary>
''' Checks a user name and password against tblUser_Master and leaves the outcome in blPassAuthorise
''' for the caller to read after the form closes. OK counts the matching rows: exactly one match
''' sets the flag and closes the form, anything else shows a message, clears the password and keeps
''' the form open. Cancel or Escape clears the flag and closes. Enter in the password box submits,
''' while the form-level Enter handler sends a Tab instead.
''' </summary>
Public Class FrmAskPassword
    Public blPassAuthorise As Boolean



    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            Dim stQuery As String
            ' Doubling single quotes keeps a name such as O'Neil inside the literal as O''Neil.
            stQuery = " Select Count(*) as cnt From tblUser_Master Where UsrName ='" & Replace(txtUserName.Text, "'", "''") & "' And UsrPassWord = '" & Replace(txtPassword.Text, "'", "''") & "' "
            Dim count As Integer = ExecuteScalar(stQuery, 3)

            ' Both zero and several matching rows count as a failed login.
            If count = 1 Then
                blPassAuthorise = True
            Else
                MsgBox("Wrong Password, Try Again")
                txtPassword.Clear()
                ' Leaving here skips Me.Close, so the user can retry.
                Exit Sub
            End If
            Me.Close()
        Catch ex As Exception
            ' After an error the form stays open and blPassAuthorise keeps its previous value.
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Reset explicitly, so a success from an earlier showing of this instance does not
            ' carry over.
            blPassAuthorise = False
            txtPassword.Clear()
            Me.Close()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)

        End Try
    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' The OK handler ignores its sender and arguments, so placeholder values are
                ' passed.
                btnOK_Click(0, EventArgs.Empty)
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub FrmAskPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                btnCancel_Click(0, EventArgs.Empty)
            ElseIf e.KeyCode = Keys.Enter Then
                SendKeys.Send(vbTab)
            End If


        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
End Class
End Namespace
