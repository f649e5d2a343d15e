Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.Windows.Forms
Imports ZenmeVo

''' <summary>
''' The program's start. Each fixture works on a database of its own on the SQL Server
''' stand-in (127.0.0.1:14330, as IniAsset.xml ships), so the first-run schema code runs each time.
''' The login tests run FrmSplashScreen in this process; the menu test starts the program itself
''' and drives it with the keyboard (xdotool) under the tests' X display.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class AppStartTests
    Private sDir As String
    Private sDataBase As String
    Private iMsgBoxes As Integer

    <OneTimeSetUp>
    Public Sub Program_Copy()
        ' The program reads IniAsset.xml and Application_Info.ini beside itself; a copy of it gets
        ' its own database name.
        sDataBase = "WB_Test_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        sDir = Path.Combine(Path.GetTempPath(), sDataBase)
        Directory.CreateDirectory(sDir)
        For Each f As String In Directory.GetFiles(TestContext.CurrentContext.TestDirectory)
            File.Copy(f, Path.Combine(sDir, Path.GetFileName(f)))
        Next
        Directory.CreateDirectory(Path.Combine(sDir, "Script"))
        For Each f As String In Directory.GetFiles(Path.Combine(TestContext.CurrentContext.TestDirectory, "Script"))
            File.Copy(f, Path.Combine(sDir, "Script", Path.GetFileName(f)))
        Next
        Dim sIni As String = Path.Combine(sDir, "IniAsset.xml")
        File.WriteAllText(sIni, File.ReadAllText(sIni).Replace("<DataBase>WeighingDB</DataBase>", "<DataBase>" & sDataBase & "</DataBase>"))
    End Sub

    <OneTimeTearDown>
    Public Sub Remove_Program_Copy()
        Try
            Directory.Delete(sDir, True)
        Catch ex As IOException
        End Try
    End Sub

    ''' <summary>
    ''' What My.Application's Startup sets before the login form, for the forms run in this process.
    ''' </summary>
    Private Sub Start_Values()
        UsrRegister.ModVariable.blnLic_Function_Called_From_Software = True
        UsrRegister.ModVariable.Setting_Folder_Path = sDir
        UsrRegister.ModVariable.Setting_Folder_Path_Dev = sDir
        UsrRegister.ModVariable.sSection_Name = "WB_2_11"
        UsrRegister.ModVariable.sSection_Name_DEV = "WB_2_11"
        UsrRegister.ModVariable.CoCode = 1
        UsrRegister.ModVariable.YearID = 1
        ModVariable.sIniPath = Path.Combine(sDir, "IniAsset.xml")
    End Sub

    <Test, Order(1)>
    Public Sub Wrong_Password_Is_Refused()
        Start_Values()
        Dim frm As New FrmSplashScreen
        Using tmr As New Timer With {.Interval = 300}
            AddHandler tmr.Tick, Sub() Close_Message_Boxes()
            tmr.Start()
            frm.Show()
            Application.DoEvents()
            frm.txtUserName.Text = "Admin"
            frm.txtPassword.Text = "not-the-password"
            iMsgBoxes = 0
            frm.btnOK.PerformClick()
        End Using
        Assert.That(frm.iLogn_Status, [Is].False)
        Assert.That(iMsgBoxes, [Is].EqualTo(1))
        Assert.That(frm.Visible, [Is].True)
        frm.Close()
    End Sub

    <Test, Order(2)>
    Public Sub Admin_Logs_In_To_The_Main_Window_With_Menu_And_Toolbar()
        Start_Values()
        Dim frm As New FrmSplashScreen
        Using tmr As New Timer With {.Interval = 300}
            AddHandler tmr.Tick, Sub() Close_Message_Boxes()
            tmr.Start()
            frm.Show()
            Application.DoEvents()
            ' The first-run code made the Admin user with an empty password.
            frm.txtUserName.Text = "Admin"
            frm.txtPassword.Text = ""
            iMsgBoxes = 0
            frm.btnOK.PerformClick()
            Application.DoEvents()
        End Using
        Assert.That(iMsgBoxes, [Is].EqualTo(0))
        Assert.That(frm.iLogn_Status, [Is].True)
        Assert.That(ModVariable.UserName, [Is].EqualTo("Admin"))
        Dim frmMDI As MDI = CType(Application.OpenForms("MDI"), MDI)
        Assert.That(frmMDI, [Is].Not.Null)
        ' The menu comes from tblMenu (7 top menus of InsertDefaultMenu), the toolbar from Tool.
        Assert.That(frmMDI.MN.Items.Count, [Is].EqualTo(7))
        Assert.That(frmMDI.TL.Items.ContainsKey("TLSave"), [Is].True)
        Assert.That(ModMain.GetForm(9999), [Is].Null)
        frmMDI.Hide()
        frm.Close()
    End Sub

    <Test, Order(3)>
    Public Sub Menu_Opens_The_Vehicle_Master_And_F10_Saves_A_Vehicle()
        ' The program as its user runs it: login, Master menu, Vehicle master, type, F10.
        Dim p As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(sDir, "Weighing Management.exe") & """") With {.UseShellExecute = False, .WorkingDirectory = sDir})
        Try
            ' Mono names each window after its text: the login form's OK button, the main window's
            ' title, the vehicle master's caption.
            Assert.That(Wait_Window("^&OK$", 120), [Is].True, "login form")
            Keys_To_Program("Tab", "Tab", "space")
            ' The start asks for the licence: a serial key licence, then no key (refused, it goes on).
            Assert.That(Wait_Window("^License Type$", 60), [Is].True, "licence type")
            Keys_To_Program("alt+o")
            Assert.That(Wait_Window("^Activate Weighbridge Software License$", 30), [Is].True, "licence key")
            Keys_To_Program("alt+o")
            Assert.That(Wait_Window("Provide By", 60), [Is].True, "main window")
            Keys_To_Program("alt+m", "Down", "Down", "Down", "Return")
            Assert.That(Wait_Window("^Vehicle", 30), [Is].True, "vehicle master")
            Shell_Run("xdotool", "type KA01X9")
            Keys_To_Program("F10")
            Assert.That(Wait_For(Function() Scalar("Select Count(*) From tblVehicle_Master Where Vehicle_No = 'KA01X9'") = 1, 30), [Is].True, "vehicle saved")
        Finally
            If Not p.HasExited Then p.Kill()
        End Try
    End Sub

    Private Sub Keys_To_Program(ParamArray sKeys() As String)
        For Each k As String In sKeys
            Shell_Run("xdotool", "key " & k)
            Threading.Thread.Sleep(700)
        Next
    End Sub

    Private Function Wait_Window(ByVal sName As String, ByVal iSeconds As Integer) As Boolean
        Using p As Process = Process.Start(New ProcessStartInfo("xdotool", "search --sync --onlyvisible --name """ & sName & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            If p.WaitForExit(iSeconds * 1000) Then Threading.Thread.Sleep(1500) : Return True
            p.Kill()
            Return False
        End Using
    End Function

    Private Sub Shell_Run(ByVal sFile As String, ByVal sArgs As String)
        Using p As Process = Process.Start(New ProcessStartInfo(sFile, sArgs) With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
    End Sub

    Private Function Wait_For(ByVal fn As Func(Of Boolean), ByVal iSeconds As Integer) As Boolean
        Dim tEnd As Date = Now.AddSeconds(iSeconds)
        While Now < tEnd
            Try
                If fn() Then Return True
            Catch ex As SqlException
            End Try
            Threading.Thread.Sleep(1000)
        End While
        Return False
    End Function

    Private Function Scalar(ByVal sQry As String) As Integer
        Dim oIni As New UsrRegister.clsIniFile
        oIni.iniFileRead(Path.Combine(sDir, "IniAsset.xml"))
        Using Con As New SqlConnection("SERVER=" & oIni.Server_Name & ";UID=" & oIni.User_Name & ";PWD=" & oIni.Password & ";DATABASE=" & sDataBase)
            Con.Open()
            Using Cmd As New SqlCommand(sQry, Con)
                Return CInt(Cmd.ExecuteScalar())
            End Using
        End Using
    End Function

    Private Sub Close_Message_Boxes()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' The start's licence forms are closed unanswered (no licence), not counted.
            If TypeOf f Is FrmLicense_Type OrElse TypeOf f Is FrmLicense_Imput_Box Then f.Close() : Continue For
            If f.GetType().Namespace = "ZenmeVo" Then Continue For
            iMsgBoxes += 1
            f.Close()
        Next
    End Sub
End Class
