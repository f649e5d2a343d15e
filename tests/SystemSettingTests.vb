Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' System settings (ZenmeVo.FrmSystemSetting) and CCTV settings (ZenmeVo.FrmCCTV_Setting,
''' ModCCTV, clsCCTV) through the forms' own routines: a control the user changed is marked by its
''' handler, Save_Setting / Setting_Save write it, and a new form shows it again through
''' Refresh_Setting / Setting_Refresh. Needs the company database the program's own start makes
''' (ProgramDb) on the SQL Server stand-in (stubs/SqlServer) on 127.0.0.1, with the
''' company schema made by ModDataBase (tblCompany_Setting, tblCCTV_Setting), the kernel32 INI
''' stand-in, MONO_IOMAP=all, and for the snapshot test stubs/Camera started on WB_CAMERA_PORT
''' (8000, as .ci/standins starts it) with the HCNetSDK stand-in mapped by the App's dllmap.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class SystemSettingTests
    Private sRoot As String
    Private ReadOnly iCamera_Port As Integer = CInt(If(Environment.GetEnvironmentVariable("WB_CAMERA_PORT"), "8000"))

    <SetUp>
    Public Sub Clean_Settings()
        ProgramDb.Start_Program_Database()
        sRoot = Path.Combine(Path.GetTempPath(), "systemsetting_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sRoot)
        UsrRegister.ModVariable.Setting_Folder_Path = Path.Combine(sRoot, "ini")
        UsrRegister.ModVariable.sSection_Name = "WB_Test"
        UsrRegister.clsConnection.ExicuteNoneQuery(" Delete From tblCompany_Setting ", 3, True)
        UsrRegister.clsConnection.ExicuteNoneQuery(" Delete From tblCCTV_Setting ", 3, True)
    End Sub

    <TearDown>
    Public Sub Remove_Settings()
        Directory.Delete(sRoot, True)
    End Sub

    Private Shared Function Ctl(ByVal frm As Form, ByVal sName As String) As Control
        Return frm.Controls.Find(sName, True)(0)
    End Function

    Private Shared Function CallPrivate(ByVal frm As Object, ByVal sName As String, ParamArray args() As Object) As Object
        Return frm.GetType().GetMethod(sName, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, args)
    End Function

    ''' <summary>Checks a box the way the user does: its Click handler marks it changed.</summary>
    Private Shared Sub Click_Check(ByVal frm As Form, ByVal sName As String, ByVal blnChecked As Boolean)
        Dim chk As CheckBox = Ctl(frm, sName)
        chk.Checked = blnChecked
        CallPrivate(frm, "All_CheckBox_Click", chk, EventArgs.Empty)
    End Sub

    Private Shared Sub Type_Text(ByVal frm As Form, ByVal sName As String, ByVal sText As String)
        Dim txt As Control = Ctl(frm, sName)
        txt.Text = sText
        CallPrivate(frm, "AllTextbox_Validated", txt, EventArgs.Empty)
    End Sub

    Private Shared Function Stored(ByVal sTable As String, ByVal sName As String) As String
        Dim Ds As New DataSet
        Ds = UsrRegister.clsConnection.FillDataTable(" Select SettingValue From " & sTable & " Where SettingName = '" & sName & "' ", "tbl", Ds, 3, True)
        If Ds.Tables(0).Rows.Count = 0 Then Return Nothing
        Return Ds.Tables(0).Rows(0)(0).ToString
    End Function

    Private Shared Function Saved_And_Reopened(ByVal frm As ZenmeVo.FrmSystemSetting) As ZenmeVo.FrmSystemSetting
        CallPrivate(frm, "Save_Setting")
        frm.Dispose()
        Dim frm2 As New ZenmeVo.FrmSystemSetting
        CallPrivate(frm2, "Refresh_Setting")
        Return frm2
    End Function

#Region "System setting"
    <Test>
    Public Sub Setting_Is_Saved_And_Shown_Again()
        Dim frm As New ZenmeVo.FrmSystemSetting
        Click_Check(frm, "chkActive_Auto_Save_Entry", True)
        Type_Text(frm, "txtWB_Max_Capacity", "80000")
        Using frm2 As ZenmeVo.FrmSystemSetting = Saved_And_Reopened(frm)
            Assert.That(Stored("tblCompany_Setting", "Active_Auto_Save_Entry"), [Is].EqualTo("1"))
            Assert.That(CType(Ctl(frm2, "chkActive_Auto_Save_Entry"), CheckBox).Checked, [Is].True)
            Assert.That(Ctl(frm2, "txtWB_Max_Capacity").Text, [Is].EqualTo("80000"))
        End Using
    End Sub

    ''' <summary>
    ''' The second-weight print and ticket PDF export options are saved under the names the form, the
    ''' net printing and the weighment entry read.
    ''' </summary>
    <Test>
    Public Sub Print_Options_Reach_The_Printing()
        Dim frm As New ZenmeVo.FrmSystemSetting
        Click_Check(frm, "chkActive_Second_Weight_Print_in_Same_Paper_Dordarel", True)
        Click_Check(frm, "chkActive_Ticket_Export_In_PDF", True)
        Type_Text(frm, "txtExport_PDF_File_Path", "/tmp/tickets")
        Using frm2 As ZenmeVo.FrmSystemSetting = Saved_And_Reopened(frm)
            Assert.That(ZenmeVo.ModNet_Printing.blnActive_Second_Weight_Print_in_Same_Paper_Dordarel, [Is].True)
            ' The export options are read by the start's loader.
            ZenmeVo.ModFunction.FillDsGlobalMaster()
            Assert.That(ZenmeVo.ModSMS_Email.blnActive_Ticket_Export_In_PDF, [Is].True)
            Assert.That(ZenmeVo.ModSMS_Email.sExport_PDF_File_Path, [Is].EqualTo("/tmp/tickets"))
            Assert.That(CType(Ctl(frm2, "chkActive_Second_Weight_Print_in_Same_Paper_Dordarel"), CheckBox).Checked, [Is].True)
        End Using
    End Sub

    ''' <summary>
    ''' The options the weighment entry, printing and reports read only through ModVariable are saved
    ''' by the form (the accounting facility on its click, the second weighbridge in this PC's INI as
    ''' its Save writes it) and loaded by the start's loader into the variables those readers use.
    ''' </summary>
    <Test>
    Public Sub Saved_Options_Reach_The_Variables_The_Weighment_Reads()
        Dim frm As New ZenmeVo.FrmSystemSetting
        For Each sName As String In {"chkActive_Delete_Weighment_Entry_Permanently", "chkActive_Add_Other_Charges_In_Amount", "chkActive_Generate_Ticket_Referance_No",
                                     "chkActive_LxBxH_SFT_Calculation", "chkActive_Per_For_Bardan_Weight_Deduction_Facility", "chkActive_Round_Deduction",
                                     "chkActive_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges", "chkActive_Tea_Leaf_Deduction_Rain_Red_Long",
                                     "chkActive_Weighbridge_Capacity", "chkDisable_Charge_Field"}
            Click_Check(frm, sName, True)
        Next
        Type_Text(frm, "txtReferance_Ticket_No_Perfix", "WB")
        Type_Text(frm, "txtReferance_Ticket_No_Padding_Digit", "4")
        Type_Text(frm, "txtWB_Max_Capacity", "80000")
        Type_Text(frm, "txtDed_Default_Per", "2.5")
        Type_Text(frm, "txtLable_On_Duplicate_Print", "COPY")
        For Each oPick As Object() In {New Object() {"cmbReferance_Ticket_No_Generate_On", 1}, New Object() {"cmbRound_Deduction_Weight", 4}}
            Dim cmb As ComboBox = Ctl(frm, oPick(0))
            cmb.SelectedIndex = oPick(1)
            CallPrivate(frm, "AllComboBox_SelectionChangeCommitted", cmb, EventArgs.Empty)
        Next
        Dim chkAccount As CheckBox = Ctl(frm, "chkActive_Accounting_Facility")
        chkAccount.Checked = True
        CallPrivate(frm, "Facility_CheckBox_Click", chkAccount, EventArgs.Empty)
        CallPrivate(frm, "Save_Setting")
        frm.Dispose()
        Call New UsrRegister.clsApplicationSetting().INIWrite("", "WB_Test", "Active_Second_Weighbridge_Facility", "1")
        ZenmeVo.ModFunction.FillDsGlobalMaster()
        Assert.That({ZenmeVo.ModVariable.blnActive_Delete_Weighment_Entry_Permanently, ZenmeVo.ModVariable.blnActive_Add_Other_Charges_In_Amount,
                     ZenmeVo.ModVariable.blnActive_Generate_Ticket_Referance_No, ZenmeVo.ModVariable.blnActive_LxBxH_SFT_Calculation,
                     ZenmeVo.ModVariable.blnActive_Per_For_Bardan_Weight_Deduction_Facility, ZenmeVo.ModVariable.blnActive_Round_Deduction,
                     ZenmeVo.ModVariable.blnActive_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges,
                     ZenmeVo.ModVariable.blnActive_Tea_Leaf_Deduction_Rain_Red_Long, ZenmeVo.ModVariable.blnActive_Weighbridge_Capacity,
                     ZenmeVo.ModVariable.blnDisable_Charge_Field, ZenmeVo.ModVariable.blnActive_Account_Facility,
                     ZenmeVo.ModVariable.blnActive_Second_Weighbridge_Facility}, Has.All.True)
        Assert.That(New Object() {ZenmeVo.ModVariable.sReferance_Ticket_No_Perfix, ZenmeVo.ModVariable.iReferance_Ticket_No_Padding_Digit,
                                  ZenmeVo.ModVariable.iReferance_Ticket_No_Generate_On, ZenmeVo.ModVariable.iRound_Deduction_Weight,
                                  ZenmeVo.ModVariable.iWB_Max_Capacity, ZenmeVo.ModVariable.iDed_Default_Per, ZenmeVo.ModVariable.sLable_On_Duplicate_Print},
                    [Is].EqualTo(New Object() {"WB", 4, 1, 10, 80000, 2.5, "COPY"}))
    End Sub

    ''' <summary>
    ''' Once the company has settings, only the controls the user changed are written again.
    ''' </summary>
    <Test>
    Public Sub Unchanged_Control_Keeps_Its_Stored_Value()
        Dim frm As New ZenmeVo.FrmSystemSetting
        Type_Text(frm, "txt_Gross_Label", "Loaded")
        CallPrivate(frm, "Save_Setting")
        frm.Dispose()
        Dim frm2 As New ZenmeVo.FrmSystemSetting
        CallPrivate(frm2, "Refresh_Setting")
        Ctl(frm2, "txt_Gross_Label").Text = "Not Marked"
        Type_Text(frm2, "txt_Tare_Label", "Empty")
        CallPrivate(frm2, "Save_Setting")
        frm2.Dispose()
        Assert.That(Stored("tblCompany_Setting", "Gross_Label"), [Is].EqualTo("Loaded"))
        Assert.That(Stored("tblCompany_Setting", "Tare_Label"), [Is].EqualTo("Empty"))
    End Sub

    ''' <summary>
    ''' A changed setting is saved for the company alone: another company's row of that setting keeps its
    ''' value, and the company's own row, stored in an earlier year, takes the new one.
    ''' </summary>
    <Test>
    Public Sub Setting_Is_Saved_For_The_Own_Company_Only()
        ProgramDb.Execute(" Insert Into tblCompany_Setting (SettingName, SettingValue, CoCode, YearID) Values ('Active_Auto_Save_Entry', '0', 1, 0) ")
        ProgramDb.Execute(" Insert Into tblCompany_Setting (SettingName, SettingValue, CoCode, YearID) Values ('Active_Auto_Save_Entry', '0', 2, 1) ")
        Dim frm As New ZenmeVo.FrmSystemSetting
        Click_Check(frm, "chkActive_Auto_Save_Entry", True)
        CallPrivate(frm, "Save_Setting")
        frm.Dispose()
        Assert.That(ProgramDb.Scalar(" Select SettingValue From tblCompany_Setting Where SettingName = 'Active_Auto_Save_Entry' And CoCode = 1 "), [Is].EqualTo("1"))
        Assert.That(ProgramDb.Scalar(" Select SettingValue From tblCompany_Setting Where SettingName = 'Active_Auto_Save_Entry' And CoCode = 2 "), [Is].EqualTo("0"))
    End Sub

    ''' <summary>
    ''' The print/edit/delete passwords are written only while their option is checked.
    ''' </summary>
    <Test>
    Public Sub Passwords_Are_Written_Only_With_Their_Option()
        Dim frm As New ZenmeVo.FrmSystemSetting
        Click_Check(frm, "chk_Set_New_Pass_For_Edit_Delete_Option", False)
        Type_Text(frm, "txtPassword_For_Edit", "edit1")
        CallPrivate(frm, "Save_Setting")
        Assert.That(Stored("tblCompany_Setting", "Password_For_Edit"), [Is].Null)
        Click_Check(frm, "chk_Set_New_Pass_For_Edit_Delete_Option", True)
        CallPrivate(frm, "Save_Setting")
        frm.Dispose()
        Assert.That(Stored("tblCompany_Setting", "Password_For_Edit"), [Is].EqualTo("edit1"))
    End Sub

    ''' <summary>
    ''' A company with no stored settings yet: the setting saved through SaveSettingValues (as the
    ''' net print setting's OK saves the ticket type) is written.
    ''' </summary>
    <Test>
    Public Sub Setting_Is_Saved_For_A_Company_Without_Settings()
        ZenmeVo.ModFunction.FillDsGlobalMaster()
        Assert.That(ZenmeVo.ModFunction.SaveSettingValues("Net_Print_Ticket_Type", "1", 1), [Is].True)
        Assert.That(Stored("tblCompany_Setting", "Net_Print_Ticket_Type"), [Is].EqualTo("1"))
    End Sub

    ''' <summary>
    ''' A quote is stored as "~" and shown as a quote again.
    ''' </summary>
    <Test>
    Public Sub Quote_In_A_Label_Survives_The_Round_Trip()
        Dim frm As New ZenmeVo.FrmSystemSetting
        Type_Text(frm, "txtLable_On_Duplicate_Print", "Driver's Copy")
        Using frm2 As ZenmeVo.FrmSystemSetting = Saved_And_Reopened(frm)
            Assert.That(Stored("tblCompany_Setting", "Lable_On_Duplicate_Print"), [Is].EqualTo("Driver~s Copy"))
            Assert.That(Ctl(frm2, "txtLable_On_Duplicate_Print").Text, [Is].EqualTo("Driver's Copy"))
        End Using
    End Sub

    ''' <summary>
    ''' The per-PC settings Save_Local_Setting writes to this PC's INI section come back through
    ''' Refresh_Local_Setting.
    ''' </summary>
    <Test>
    Public Sub Local_Setting_Is_Saved_In_The_Ini_And_Shown_Again()
        Dim sBackup As String = Path.Combine(sRoot, "backup")
        Dim frm As New ZenmeVo.FrmSystemSetting
        Click_Check(frm, "chk_Auto_Backup_Database_Facility", True)
        Type_Text(frm, "txt_Auto_Backup_Destination_Path", sBackup)
        CallPrivate(frm, "Save_Local_Setting")
        frm.Dispose()
        Using frm2 As New ZenmeVo.FrmSystemSetting
            CallPrivate(frm2, "Refresh_Local_Setting")
            Assert.That(CType(Ctl(frm2, "chk_Auto_Backup_Database_Facility"), CheckBox).Checked, [Is].True)
            Assert.That(Ctl(frm2, "txt_Auto_Backup_Destination_Path").Text, [Is].EqualTo(sBackup))
        End Using
    End Sub

    ''' <summary>
    ''' The LED display test frame: the line text is cut to 25 characters and framed with the board's
    ''' address (stubs/LedDisplay on the PTY .ci/standins opens); an empty address sends nothing.
    ''' </summary>
    <Test>
    Public Sub Led_Frame_Reaches_The_Display_Cut_To_25_Characters()
        Dim sRun As String = If(Environment.GetEnvironmentVariable("WB_RUN"), "/tmp/wb_run")
        Dim sState As String = Path.Combine(sRun, "led_display.txt.state")
        Dim objLED As New ZenmeVo.clsLED_Dislay
        Assert.That(objLED.OpenComPort(Path.Combine(sRun, "led_app"), False), [Is].True)
        Try
            objLED.sL2 = "WT:12340 KG  GROSS  VEHICLE MH12"
            Assert.That(objLED.Send_Line_2(""), [Is].False)
            Assert.That(objLED.Send_Line_2("T8"), [Is].True)
        Finally
            objLED.ClosePort(False)
        End Try
        Dim sExpected As String = "T8 L2 |WT:12340 KG  GROSS  VEHIC|"
        For i As Integer = 1 To 30
            If File.Exists(sState) AndAlso File.ReadAllText(sState).Contains(sExpected) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.That(File.ReadAllText(sState), Does.Contain(sExpected))
    End Sub
#End Region

#Region "CCTV setting"
    Private Shared Function Cctv_Saved_And_Reopened(ByVal frm As ZenmeVo.FrmCCTV_Setting) As ZenmeVo.FrmCCTV_Setting
        Assert.That(CallPrivate(frm, "Setting_Save"), [Is].True)
        frm.Dispose()
        Dim frm2 As New ZenmeVo.FrmCCTV_Setting
        Assert.That(CallPrivate(frm2, "Setting_Refresh"), [Is].True)
        Return frm2
    End Function

    <Test>
    Public Sub Cctv_Setting_Is_Saved_And_Shown_Again()
        Dim frm As New ZenmeVo.FrmCCTV_Setting
        CType(Ctl(frm, "OpsIP_Camera"), RadioButton).Checked = True
        Type_Text(frm, "txtIPCamera_IP1", "127.0.0.1")
        Type_Text(frm, "txtSnap_Delay", "5000")
        Click_Check(frm, "chkActive_Image_Capture_Mandatory_CAM2", True)
        Using frm2 As ZenmeVo.FrmCCTV_Setting = Cctv_Saved_And_Reopened(frm)
            Assert.That(CType(Ctl(frm2, "OpsIP_Camera"), RadioButton).Checked, [Is].True)
            Assert.That(Ctl(frm2, "txtIPCamera_IP1").Text, [Is].EqualTo("127.0.0.1"))
            Assert.That(Ctl(frm2, "txtSnap_Delay").Text, [Is].EqualTo("5000"))
            Assert.That(Stored("tblCCTV_Setting", "Active_Image_Capture_Mandatory_CAM2"), [Is].EqualTo("1"))
            Assert.That(CType(Ctl(frm2, "chkActive_Image_Capture_Mandatory_CAM2"), CheckBox).Checked, [Is].True)
        End Using
    End Sub

    ''' <summary>
    ''' The crop area the setting stores ("x,y~x,y~...") is read back as points in that order.
    ''' </summary>
    <Test>
    Public Sub Crop_Area_Is_Read_As_Points()
        Dim lst As List(Of Drawing.Point) = ZenmeVo.ModCCTV.LoadImageCropingAreaLocation("120,421~121,731~398,731~398,418")
        Assert.That(lst.Count, [Is].EqualTo(4))
        Assert.That(lst(2), [Is].EqualTo(New Drawing.Point(398, 731)))
        Assert.That(ZenmeVo.ModCCTV.LoadImageCropingAreaLocation("").Count, [Is].EqualTo(0))
    End Sub

    ''' <summary>
    ''' Images are stored under the set folder in MMyyyy\ddMMyyyy when the date-wise option is on.
    ''' </summary>
    <Test>
    Public Sub Images_Go_To_The_Date_Folder_Under_The_Set_Path()
        Dim sBase As String = Path.Combine(sRoot, "cctv")
        Dim frm As New ZenmeVo.FrmCCTV_Setting
        Type_Text(frm, "txtCCTV_File_Path", sBase)
        Click_Check(frm, "chkActive_Auto_Store_Image_File_In_Date_Wise_Folder", True)
        CallPrivate(frm, "Setting_Save")
        frm.Dispose()
        ZenmeVo.ModCCTV.bln_Active_Auto_Store_Image_File_In_Date_Wise_Folder = True
        Using frmSlip As New ZenmeVo.FrmSlipEntry
            CallPrivate(frmSlip, "Check_CCTV_Image_Path")
        End Using
        Dim sExpected As String = sBase & "\" & Now.ToString("MMyyyy") & "\" & Now.ToString("ddMMyyyy") & "\"
        Assert.That(ZenmeVo.ModVariable.sCCTV_Folder_Path, [Is].EqualTo(sExpected))
        Assert.That(Directory.Exists(Path.Combine(sBase, Now.ToString("MMyyyy"), Now.ToString("ddMMyyyy"))), [Is].True)
    End Sub

    ''' <summary>
    ''' A DVR channel snapshot is taken through the SDK after ModCCTV's own login (camera stand-in).
    ''' </summary>
    <Test>
    Public Sub Dvr_Snapshot_Is_Written_After_Login()
        Dim oApp As New UsrRegister.clsApplicationSetting
        oApp.INIWrite("", "WB_Test", "DVR_IP", "127.0.0.1")
        oApp.INIWrite("", "WB_Test", "DVR_Port", iCamera_Port)
        oApp.INIWrite("", "WB_Test", "DVR_User_Name", "admin")
        oApp.INIWrite("", "WB_Test", "DVR_Password", "12345")
        ZenmeVo.ModCCTV.iCCTV_Connectivity_Type = ZenmeVo.ModCCTV.CCTV_Connectivity_Type.DVR
        ZenmeVo.ModCCTV.iChanel_No_1 = 2
        Assert.That(ZenmeVo.ModCCTV.Login_DVR(), Does.Contain("Connected Successfully"))
        Dim sFile As String = Path.Combine(sRoot, "t1.jpg")
        Assert.That(ZenmeVo.clsCCTV.Capture_Picture(1, -1, sFile), [Is].True)
        Dim arrHead() As Byte = File.ReadAllBytes(sFile).Take(2).ToArray()
        Assert.That(arrHead, [Is].EqualTo(New Byte() {&HFF, &HD8}))
    End Sub

    ''' <summary>
    ''' A wrong DVR password is refused with the SDK's password error text.
    ''' </summary>
    <Test>
    Public Sub Dvr_Login_With_Wrong_Password_Is_Refused()
        Dim oApp As New UsrRegister.clsApplicationSetting
        oApp.INIWrite("", "WB_Test", "DVR_IP", "127.0.0.1")
        oApp.INIWrite("", "WB_Test", "DVR_Port", iCamera_Port)
        oApp.INIWrite("", "WB_Test", "DVR_User_Name", "admin")
        oApp.INIWrite("", "WB_Test", "DVR_Password", "wrong")
        Assert.That(ZenmeVo.ModCCTV.Login_DVR(), Does.Contain("User name or password error."))
        Assert.That(ZenmeVo.ModCCTV.bln_Login, [Is].False)
    End Sub
#End Region

End Class
