Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Cameras. The CCTV setting's IP cameras as ModCCTV / clsCCTV take their pictures (camera
''' stand-in on WB_CAMERA_PORT and the next port, 8000 / 8001), the snapshots' way into the ticket's
''' folder, and the CCTV licence, which keeps the cameras off with no key. The snapshot tests begin
''' behind the licence: they set the connection type that Get_CCTV_Loading_Setting sets after it.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class CctvTests
    Private sRoot As String
    Private ReadOnly iCamera_Port As Integer = CInt(If(Environment.GetEnvironmentVariable("WB_CAMERA_PORT"), "8000"))

    <SetUp>
    Public Sub Clean_Settings()
        ProgramDb.Start_Program_Database()
        sRoot = Path.Combine(Path.GetTempPath(), "cctv_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sRoot)
        UsrRegister.ModVariable.Setting_Folder_Path = Path.Combine(sRoot, "ini")
        UsrRegister.ModVariable.sSection_Name = "WB_Cctv"
        UsrRegister.clsConnection.ExicuteNoneQuery(" Delete From tblCCTV_Setting ", 3, True)
    End Sub

    <TearDown>
    Public Sub Remove_Settings()
        Directory.Delete(sRoot, True)
    End Sub

    Private Shared Function CallPrivate(ByVal frm As Object, ByVal sName As String, ParamArray args() As Object) As Object
        Return frm.GetType().GetMethod(sName, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, args)
    End Function

    Private Shared Sub Type_Text(ByVal frm As Form, ByVal sName As String, ByVal sText As String)
        Dim txt As Control = frm.Controls.Find(sName, True)(0)
        txt.Text = sText
        CallPrivate(frm, "AllTextbox_Validated", txt, EventArgs.Empty)
    End Sub

    Private Function Two_Ip_Cameras_Saved(ByVal sPassword As String) As Boolean
        Using frm As New ZenmeVo.FrmCCTV_Setting
            CallPrivate(frm, "Setting_Refresh")
            CType(frm.Controls.Find("OpsIP_Camera", True)(0), RadioButton).Checked = True
            Type_Text(frm, "txtIPCamera_IP1", "127.0.0.1")
            Type_Text(frm, "txtIPCamera_Port1", iCamera_Port.ToString)
            Type_Text(frm, "txtIPCamera_IP2", "127.0.0.1")
            Type_Text(frm, "txtIPCamera_Port2", (iCamera_Port + 1).ToString)
            Type_Text(frm, "txtIPCamera_Pass2", sPassword)
            Return CallPrivate(frm, "Setting_Save")
        End Using
    End Function

    ''' <summary>
    ''' Two IP cameras saved on the setting form give their pictures from their own addresses, and
    ''' the form shows the second camera's port again.
    ''' </summary>
    <Test>
    Public Sub Two_Ip_Cameras_Saved_On_The_Form_Give_Their_Pictures()
        Assert.That(Two_Ip_Cameras_Saved("12345"), [Is].True, "saved")
        ZenmeVo.ModCCTV.iCCTV_Connectivity_Type = ZenmeVo.ModCCTV.CCTV_Connectivity_Type.IP_Camera
        Dim sFile1 As String = Path.Combine(sRoot, "t1.jpg"), sFile2 As String = Path.Combine(sRoot, "t2.jpg")
        Assert.That(ZenmeVo.clsCCTV.Capture_Picture(1, -1, sFile1), [Is].True, "camera 1")
        Assert.That(ZenmeVo.clsCCTV.Capture_Picture(2, -1, sFile2), [Is].True, "camera 2")
        Assert.That(File.ReadAllBytes(sFile1).Take(2).ToArray(), [Is].EqualTo(New Byte() {&HFF, &HD8}))
        Assert.That(File.ReadAllBytes(sFile2), [Is].Not.EqualTo(File.ReadAllBytes(sFile1)))
        Using frm2 As New ZenmeVo.FrmCCTV_Setting
            CallPrivate(frm2, "Setting_Refresh")
            Assert.That(frm2.Controls.Find("txtIPCamera_Port2", True)(0).Text, [Is].EqualTo((iCamera_Port + 1).ToString))
            Assert.That(CType(frm2.Controls.Find("OpsIP_Camera", True)(0), RadioButton).Checked, [Is].True, "IP camera option")
        End Using
    End Sub

    ''' <summary>
    ''' A camera that refuses the stored password gives no picture.
    ''' </summary>
    <Test>
    Public Sub Ip_Camera_Refusing_The_Password_Gives_No_Picture()
        Two_Ip_Cameras_Saved("wrong")
        ZenmeVo.ModCCTV.iCCTV_Connectivity_Type = ZenmeVo.ModCCTV.CCTV_Connectivity_Type.IP_Camera
        Dim sFile As String = Path.Combine(sRoot, "t2.jpg")
        Assert.That(ZenmeVo.clsCCTV.Capture_Picture(2, -1, sFile), [Is].False)
    End Sub

    ''' <summary>
    ''' An IP camera logs in again when the camera library was started before (a second Start).
    ''' </summary>
    <Test>
    Public Sub Ip_Camera_Logs_In_Again_Once_The_Library_Is_Started()
        Dim oApp As New UsrRegister.clsApplicationSetting
        oApp.INIWrite("", "WB_Cctv", "IPCamera_IP1", "127.0.0.1")
        oApp.INIWrite("", "WB_Cctv", "IPCamera_Port1", iCamera_Port.ToString)
        ZenmeVo.ModCCTV.bln_Active_First_Camera = True
        Try
            ZenmeVo.ModCCTV.Login_DVR_IP()
            Assert.That(ZenmeVo.ModCCTV.Login_DVR_IP(), Does.Contain("IP Cam-1 Connected"))
        Finally
            ZenmeVo.ModCCTV.bln_Active_First_Camera = False
        End Try
    End Sub

    ''' <summary>
    ''' The finished snapshots of the temp folder go to the image folder under the ticket's file
    ''' name, [Cam1] made [Cam n] for camera n: the names the weighment entry records.
    ''' </summary>
    <Test>
    Public Sub Snapshots_Go_To_The_Image_Folder_Under_Their_Camera_Names()
        Dim sTemp As String = Path.Combine(sRoot, "temp") & Path.DirectorySeparatorChar
        Dim sImages As String = Path.Combine(sRoot, "images") & Path.DirectorySeparatorChar
        Directory.CreateDirectory(sTemp) : Directory.CreateDirectory(sImages)
        File.WriteAllText(sTemp & "tmp1.jpg", "cam 1") : File.WriteAllText(sTemp & "tmp2.jpg", "cam 2")
        ZenmeVo.ModVariable.sCCTV_Folder_Path_Temp = sTemp
        ZenmeVo.ModVariable.sCCTV_Folder_Path = sImages
        Assert.That(ZenmeVo.ModFunction.Get_Image_Path("7_[14-12-2026_10-00-00]_[Cam1]_1.jpg"), [Is].True)
        Assert.That(File.ReadAllText(sImages & "7_[14-12-2026_10-00-00]_[Cam1]_1.jpg"), [Is].EqualTo("cam 1"))
        Assert.That(File.ReadAllText(sImages & "7_[14-12-2026_10-00-00]_[Cam2]_1.jpg"), [Is].EqualTo("cam 2"))
        Assert.That(Directory.GetFiles(sTemp), [Is].Empty)
    End Sub

    ''' <summary>
    ''' With CCTV switched on in the setting and in the facility file but no CCTV key, the loaded
    ''' setting keeps the cameras off.
    ''' </summary>
    <Test>
    Public Sub Without_The_Cctv_Key_The_Cameras_Stay_Off()
        ZenmeVo.ModVariable.sIni_xFacility = Path.Combine(ProgramDb.Start_Program_Database(), "XFacility.xml")
        Assert.That(File.Exists(ZenmeVo.ModVariable.sIni_xFacility), [Is].True)
        Dim oApp As New UsrRegister.clsApplicationSetting
        oApp.INIWrite("", "WB_Cctv", "Is_CCTV_Enable", "1")
        UsrRegister.ModVariable.Is_CCTV_Enable = True
        ZenmeVo.ModCCTV.Get_CCTV_Loading_Setting()
        Assert.That(UsrRegister.ModVariable.Is_CCTV_Enable, [Is].False)
    End Sub
End Class
