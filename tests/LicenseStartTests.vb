Imports System.Windows.Forms
Imports UsrRegister
Imports ZenmeVo

''' <summary>
''' The start's licence step (FrmLicense_Type.Check_Start_License, which the main window's Load
''' runs after the login) on a clean Application_Info.ini: the user takes a serial key licence and
''' leaves the key box, which shows this PC's serial no., empty. The licence is refused and nothing
''' is stored. The forms are answered by a timer.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class LicenseStartTests

    <Test>
    Public Sub No_Key_Leaves_The_Licence_Refused_And_Stores_Nothing()
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "licstart_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        UsrRegister.ModVariable.Setting_Folder_Path = sDir
        UsrRegister.ModVariable.Setting_Folder_Path_Dev = sDir
        UsrRegister.ModVariable.sSection_Name = "WB_2_11"
        UsrRegister.ModVariable.blnLic_Function_Called_From_Software = True
        Dim sSerial_Shown As String = Nothing
        Using tmr As New Timer With {.Interval = 200}
            AddHandler tmr.Tick, Sub()
                                     For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                         If TypeOf f Is FrmLicense_Type Then
                                             CType(f, FrmLicense_Type).btnOK.PerformClick()
                                         ElseIf TypeOf f Is FrmLicense_Imput_Box Then
                                             sSerial_Shown = CType(f, FrmLicense_Imput_Box).txtSerial_Key.Text
                                             CType(f, FrmLicense_Imput_Box).btnOK.PerformClick()
                                         End If
                                     Next
                                 End Sub
            tmr.Start()
            FrmLicense_Type.Check_Start_License()
        End Using
        Try
            Assert.That(ModLicense.iLicense_Type, [Is].EqualTo(CShort(ModLicense.License_Type.Serial_Key_Licnese)))
            Assert.That(sSerial_Shown, [Is].EqualTo(ModLicense.Get_License_Serial_No()).And.Not.Empty)
            Assert.That(ModLicense.Check_Validity(), [Is].True)
            Dim oIni As New clsApplicationSetting
            Assert.That(oIni.INIRead("", "WB_2_11", "License_Type", ""), [Is].Empty)
            Assert.That(oIni.INIRead("", "WB_2_11", "WB_Lie_Key_11", ""), [Is].Empty)
        Finally
            Directory.Delete(sDir, True)
        End Try
    End Sub
End Class
