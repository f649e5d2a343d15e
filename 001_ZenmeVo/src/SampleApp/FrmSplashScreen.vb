Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Namespace ZenmeVo
''' <summary>
''' Serves as the startup login screen. The Load handler reads the current company's rows from
''' tblUser_Master once into a DataView, and btnOK_Click later filters that view with the typed name
''' and password, so it depends on DwLogin being set during Load. On a match, the user's name, code,
''' type and rights flags are copied into shared globals and clsComp, and the form hides itself and
''' shows MDI. Escape or the Close button ends the whole application through RunApplicationEnd.
''' </summary>
Public Class FrmSplashScreen
    Dim clsIni As New UsrRegister.clsIniFile
    Dim sAuto_Backup_Destination_Path, sAuto_Backup_Source_Path As String
    Dim bln_Auto_Backup As Boolean
    Private TmpDs As DataSet
    Private DwLogin As DataView
    Private sQry As String
    Public iLogn_Status As Boolean = False

    Private Sub FrmSplashScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click

    End Sub

    Private Sub SplashScreen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
        Catch Ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, Ex.Message, Ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub frmSplash_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape reuses the Close button's handler, so it ends the application rather than
            ' only closing this form.
            btnClose_Click(0, EventArgs.Empty)
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter is turned into a Tab keystroke, which moves focus to the next control.
            System.Windows.Forms.SendKeys.Send(vbTab)
        Else
        End If
    End Sub

   
    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' ServerStatus becomes True only after the user table has loaded, so any exception
            ' before then leaves it False.
            ServerStatus = False
            System.Windows.Forms.Application.DoEvents()
            System.Windows.Forms.Application.DoEvents()

            lblProvider.Text = " Provide By : " & My.Application.Info.CompanyName & "           [Version :- 2011]"
            lblVersion.Text = "Visit:- http://www.vendor.example "

            ' Whatever Load_Starter leaves in txtUserName decides the branch below: an empty box
            ' gets "Admin", and otherwise both boxes are cleared.
            Load_Starter()
            If txtUserName.Text = "" Then
                txtUserName.Text = "Admin"
            Else
                txtUserName.Clear()
                txtPassword.Clear()
                txtUserName.Select()
            End If

            TmpDs = New System.Data.DataSet
            TmpDs.Tables.Clear()
            ' The login check filters this cached set of users, so users added after Load are not
            ' seen until the form loads again.
            sQry = " Select * From tblUser_Master  Where CoCode = " & CoCode
            TmpDs = FillDataTable(sQry, "tblUserMaster", TmpDs, 3)
            DwLogin = New DataView(TmpDs.Tables("tblUserMaster"))
            ServerStatus = True
        Catch Ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, Ex.Message, Ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        TmpDs = Nothing
        DwLogin = Nothing
        clsIni = Nothing
        RunApplicationEnd()

        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Each OK click counts the company's slips first, even before an empty user name is
        ' rejected; for example, 100 rows gives the message, stores 100 and stops the process with
        ' End, while 42 rows stores 42.
        sQry = " Select * From tblSlip Where CoCode = " & CoCode
        TmpDs = FillDataTable(sQry, "tbl", TmpDs, 3)

        If TmpDs.Tables("TBL").Rows.Count >= 100 Then
            General_Massage("You Run Demo Version, Please Buy Full Versin Software.")
            SaveSetting("WB", "WB_No", "EntNo", 100)
            End
        Else
            SaveSetting("WB", "WB_No", "EntNo", Val(TmpDs.Tables("TBL").Rows.Count))
        End If
        If txtUserName.Text = "" Then
            txtUserName.Select()
            Exit Sub
        End If

        ' Doubling single quotes keeps a name such as O'Neil valid inside the filter expression;
        ' both inputs are trimmed first.
        DwLogin.RowFilter = " UsrName = '" & txtUserName.Text.Trim.Replace("'", "''") & "'" & " And UsrPassword = '" & txtPassword.Text.Trim.Replace("'", "''") & "' "
        ' When several rows match, only the first one supplies the user's details.
        If DwLogin.Count > 0 Then

            clsComp.pUserNM = DwLogin.Item(0)("UsrName")
            clsComp.pPass = DwLogin.Item(0)("UsrPassword")
            clsComp.pUserId = DwLogin.Item(0)("UsrCode")

            UserName = DwLogin.Item(0)("UsrName")
            iUserType = DwLogin.Item(0)("UsrType")
            UserID = DwLogin.Item(0)("UsrCode")
            ' The ticket actions and manual weight this user may take in the weighment entry (tblUser_Master).
            Active_Edit_Tk = CBool(If(IsDBNull(DwLogin.Item(0)("Active_Edit")), False, DwLogin.Item(0)("Active_Edit")))
            ' A DBNull rights column counts as False.
            Active_Delete_TK = CBool(If(IsDBNull(DwLogin.Item(0)("Active_Delete")), False, DwLogin.Item(0)("Active_Delete")))
            Active_Print_TK = CBool(If(IsDBNull(DwLogin.Item(0)("Active_Print")), False, DwLogin.Item(0)("Active_Print")))
            blnUser_Active_Manual_Weight_Entry = CBool(If(IsDBNull(DwLogin.Item(0)("Active_Manual_Weight_Entry")), False, DwLogin.Item(0)("Active_Manual_Weight_Entry")))

            ' The public flag tells whoever opened this form that a login succeeded.
            iLogn_Status = True
            ' A password older than the auto-expire period is replaced by a temporary one.
            Get_General_Setting()
            ' The form is hidden rather than closed, so it stays available to its caller.
            Me.Hide()
            ' A login after Log Out opens the menu again by the new user's rights.
            If LoginStatus = LoginStatusType.LogOut Then LogInOut()
            MDI.Show()
            ' The Log In menu shows this form modally; its result ends the dialog (Mono keeps a
            ' hidden modal form's loop running).
            If Me.Modal Then Me.DialogResult = DialogResult.OK
        Else
            ' After a failed attempt, the user name stays selected for retyping and the password
            ' is cleared.
            MsgBox("Try Again...")
            Me.txtUserName.SelectAll()
            txtPassword.Clear()
            txtUserName.Select()
            Exit Sub
        End If
        ' This line is reached only after a successful login, because both failure paths exit
        ' earlier.
        LoginStatus = 0
    End Sub
End Class
End Namespace
