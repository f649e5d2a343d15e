Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports ZenmeVo

''' <summary>
''' The password rule of FrmChange_User_Password (key 608) and the login that follows
''' (FrmSplashScreen): the old password must be the one logged in with, the new one typed twice
''' alike (spaces around it do not count); then the new one logs in and the old one is refused.
''' Like AppStartTests, the fixture works on a copy of the program with a database of its own on the
''' SQL Server stand-in (127.0.0.1:14330), made by the program's first-run code at the first login.
''' Message boxes are recorded and closed by a timer.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class UserPasswordTests
    Private sDir As String
    Private ReadOnly lMsg As New List(Of String)
    Private tmr As Timer

    <OneTimeSetUp>
    Public Sub Program_Copy()
        Dim sDataBase As String = "WB_Pwd_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        sDir = Path.Combine(Path.GetTempPath(), sDataBase)
        Directory.CreateDirectory(Path.Combine(sDir, "Script"))
        For Each f As String In Directory.GetFiles(TestContext.CurrentContext.TestDirectory)
            File.Copy(f, Path.Combine(sDir, Path.GetFileName(f)))
        Next
        For Each f As String In Directory.GetFiles(Path.Combine(TestContext.CurrentContext.TestDirectory, "Script"))
            File.Copy(f, Path.Combine(sDir, "Script", Path.GetFileName(f)))
        Next
        Dim sIni As String = Path.Combine(sDir, "IniAsset.xml")
        File.WriteAllText(sIni, File.ReadAllText(sIni).Replace("<DataBase>WeighingDB</DataBase>", "<DataBase>" & sDataBase & "</DataBase>"))
        ' What My.Application's Startup sets before the login form.
        UsrRegister.ModVariable.blnLic_Function_Called_From_Software = True
        UsrRegister.ModVariable.Setting_Folder_Path = sDir
        UsrRegister.ModVariable.Setting_Folder_Path_Dev = sDir
        UsrRegister.ModVariable.sSection_Name = "WB_2_11"
        UsrRegister.ModVariable.sSection_Name_DEV = "WB_2_11"
        UsrRegister.ModVariable.CoCode = 1
        UsrRegister.ModVariable.YearID = 1
        ModVariable.sIniPath = sIni
    End Sub

    <OneTimeTearDown>
    Public Sub Remove_Program_Copy()
        Try
            Directory.Delete(sDir, True)
        Catch ex As IOException
        End Try
    End Sub

    <SetUp>
    Public Sub Admin_Logged_In_With_Old_Password()
        lMsg.Clear()
        tmr = New Timer With {.Interval = 200}
        AddHandler tmr.Tick, AddressOf Close_Message_Boxes
        tmr.Start()
        ' The start the login form runs (first run: schema, Admin with an empty password); each test
        ' then begins with Admin logged in with "old-pass".
        ModLoad.Load_Starter()
        Using Con As New SqlConnection(UsrRegister.clsConnection.ConStrComp)
            Con.Open()
            Using Cmd As New SqlCommand("Update tblUser_Master Set UsrPassword = @Pass Where UsrName = 'Admin'", Con)
                Cmd.Parameters.AddWithValue("@Pass", "old-pass")
                Cmd.ExecuteNonQuery()
            End Using
        End Using
        Assert.That(Login("old-pass"), [Is].True)
        lMsg.Clear()
    End Sub

    <TearDown>
    Public Sub Stop_Timer()
        tmr.Dispose()
    End Sub

    <Test>
    Public Sub New_Password_Logs_In_And_The_Old_One_Is_Refused()
        Assert.That(Change("old-pass", " new-pass ", "new-pass"), [Is].EqualTo("Password Change"))
        ' A second change in the same session takes the new password as the old one.
        Assert.That(Change("new-pass", "new-pass", "new-pass"), [Is].EqualTo("Password Change"))
        Assert.That(Login("old-pass"), [Is].False)
        Assert.That(lMsg.Last(), [Is].EqualTo("Try Again..."))
        Assert.That(Login("new-pass"), [Is].True)
    End Sub

    <Test>
    Public Sub Wrong_Old_Password_Changes_Nothing()
        Assert.That(Change("guess", "new-pass", "new-pass"), [Is].EqualTo("Please Enter True Password."))
        Assert.That(Login("new-pass"), [Is].False)
        Assert.That(Login("old-pass"), [Is].True)
    End Sub

    <Test>
    Public Sub New_And_Confirm_Must_Be_Alike()
        Assert.That(Change("old-pass", "new-pass", "new-pas"), [Is].EqualTo("Password And Repeat Password Are not Same"))
        Assert.That(Login("new-pass"), [Is].False)
        Assert.That(Login("old-pass"), [Is].True)
    End Sub

    <Test>
    Public Sub Enter_In_The_Password_Box_Of_A_Password_Prompt_Checks_The_Password()
        ' Enter as the box receives it.
        Dim Press_Enter As Action(Of Control) = Sub(c) GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, New Object() {New KeyEventArgs(Keys.Enter)})
        Using frm As New FrmAskPassword
            frm.Show()
            Application.DoEvents()
            frm.txtPassword.Text = "old-pass"
            Press_Enter(frm.txtPassword)
            Assert.That(frm.blPassAuthorise, [Is].True)
        End Using
        Using frm As New FrmAskPassword_Only With {.sPassword = "day-pass"}
            frm.Show()
            Application.DoEvents()
            frm.txtPassword.Text = "day-pass"
            Press_Enter(frm.txtPassword)
            Assert.That(frm.blPassAuthorise, [Is].True)
        End Using
    End Sub

    ''' <summary>Types the three passwords, presses OK and gives the message shown.</summary>
    Private Function Change(ByVal sOld As String, ByVal sNew As String, ByVal sRepeat As String) As String
        Using frm As New FrmChange_User_Password
            frm.Show()
            Application.DoEvents()
            frm.txtOld_Pass.Text = sOld
            frm.txtPassword.Text = sNew
            frm.txtRepeat_Pass.Text = sRepeat
            frm.btnOK.PerformClick()
        End Using
        Return lMsg.Last()
    End Function

    ''' <summary>Logs in as Admin through the login form; the main window it opens is hidden again.</summary>
    Private Function Login(ByVal sPassword As String) As Boolean
        Dim frm As New FrmSplashScreen
        frm.Show()
        Application.DoEvents()
        frm.txtUserName.Text = "Admin"
        frm.txtPassword.Text = sPassword
        frm.btnOK.PerformClick()
        Application.DoEvents()
        Dim blnIn As Boolean = frm.iLogn_Status
        ' Closing the main window would end the program: it is only hidden.
        If Application.OpenForms("MDI") IsNot Nothing Then Application.OpenForms("MDI").Hide()
        frm.Close()
        Return blnIn
    End Function

    ''' <summary>
    ''' Records the text of each message box (Mono's MessageBox form) and closes it; the start's
    ''' licence forms are closed unanswered too (no licence).
    ''' </summary>
    Private Sub Close_Message_Boxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().DeclaringType Is GetType(MessageBox) OrElse TypeOf x Is FrmLicense_Type OrElse TypeOf x Is FrmLicense_Imput_Box).ToList()
            Dim fi As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            lMsg.Add(If(fi Is Nothing, f.Text, CStr(fi.GetValue(f))))
            f.Close()
        Next
    End Sub
End Class
