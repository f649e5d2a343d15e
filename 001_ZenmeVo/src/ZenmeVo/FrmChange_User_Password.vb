' A dialog where the signed-in user replaces their own password. The three text boxes are cleared
' on load, and the form key and user rights are set again each time the form is activated. OK
' checks the typed old password against the session's copy, then requires the new and repeat
' entries to match before updating the row for the current UserID. Escape closes the form and
' Enter moves focus onward.
Imports UsrRegister
Namespace ZenmeVo
Public Class FrmChange_User_Password
    ''' <summary>
    ''' Held as Object and converted with CInt wherever it is used.
    ''' </summary>
    Private iFormKey As Object = 608
    Private WithEvents MainTool As New clsMain
    Private sQry As String
    Public blPassAuthorise As Boolean

    Private Sub FrmChange_User_Password_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        FormKey = CInt(iFormKey)
        ' Runs on every activation, so rights are reloaded whenever the form regains focus.
        clsMn.GetUserRight(CInt(iFormKey))
    End Sub

    Private Sub FrmChange_User_Password_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Call btnClose_Click(0, EventArgs.Empty)
            ElseIf e.KeyCode = Keys.Enter Then
                ' Enter does not submit; it moves focus to the next control, so OK must be
                ' clicked.
                SendKeys.Send(vbTab)
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.OkOnly, True)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            ' Every comparison is made on trimmed text, so surrounding spaces are ignored. If both
            ' new boxes are empty they count as a match.
            If clsComp.pPass = txtOld_Pass.Text.Trim Then
                If txtPassword.Text.Trim = txtRepeat_Pass.Text.Trim Then
                    ' Stored as typed, the form the login (FrmSplashScreen) and every other
                    ' password check compare with. Single quotes are doubled so it stays inside
                    ' the SQL string literal. Val turns UserID into a number before it is joined
                    ' into the query.
                    clsConnection.ExicuteNoneQuery(" Update tblUser_Master Set UsrPassword = '" & Replace(txtPassword.Text.Trim, "'", "''") & "' Where UsrCode =" & Val(UserID) & " ", 3, True)
                    ' The session's password follows, so a second change takes the new one as old.
                    clsComp.pPass = txtPassword.Text.Trim
                    MsgBox("Password Change")
                    Me.Close()
                Else
                    MsgBox("Password And Repeat Password Are not Same")
                End If
            Else
                ' The old password did not match, so nothing is written and the form stays open.
                MsgBox("Please Enter True Password.")
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.OkOnly, True)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.OkOnly, True)
        End Try
    End Sub

    ''' <summary>
    ''' Behaves the same as the form's own KeyDown handler.
    ''' </summary>
    Private Sub FrmAskPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.KeyCode = Keys.Escape Then
                Call btnClose_Click(0, EventArgs.Empty)
            ElseIf e.KeyCode = Keys.Enter Then
                SendKeys.Send(vbTab)
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.OkOnly, True)
        End Try
    End Sub

    Private Sub FrmChange_User_Password_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            txtPassword.Clear()
            txtOld_Pass.Clear()
            txtRepeat_Pass.Clear()

            ' Literals are swapped only when iLanguage_Type is nonzero. Unlike the other handlers,
            ' a failure here is not logged.
            If iLanguage_Type <> 0 Then Call get_Literals(Me, False, "0")

        Catch ex As Exception

        End Try

    End Sub
End Class
End Namespace
