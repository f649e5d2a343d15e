Imports System.Reflection
Imports System.Windows.Forms
Imports ZenmeVo

''' <summary>
''' The master forms through the toolbar machinery, as the user drives them after logging in:
''' the form is opened as FormShow opens it (an MDI child with FormKey set), fields are typed and
''' ModMain.ToolClickHandel runs the toolbar command (TLSave, TLSearch, TLFirst, TLNext, TLDelete,
''' TLExit) through clsMain on the company database the program's own start makes (ProgramDb) on
''' the SQL Server stand-in. Message boxes are recorded and answered (Yes) by a timer; the search
''' dialog (FrmFormHelp) is filtered and picked the way Enter on its grid picks. The company master,
''' whose Load stops at the licence check (no key here), is tried behind it with its own routines.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class MasterDataTests
    ''' <summary>
    ''' Holds the message box texts in the order the timer found them. Tests mostly check Last() for
    ''' the reply to the latest toolbar command.
    ''' </summary>
    Private ReadOnly lMsg As New List(Of String)
    ''' <summary>
    ''' A new timer is made in each SetUp and disposed in each TearDown. Login makes its own and
    ''' disposes it once the main window is found.
    ''' </summary>
    Private tmr As Timer
    ''' <summary>
    ''' The main window found after login. Open uses it as the parent of each form, and the tests
    ''' read its status bar and toolbar.
    ''' </summary>
    Private frmMDI As MDI
    ''' <summary>
    ''' The text the timer types into the search dialog. The timer clears it after one pick, so the
    ''' dialog is answered only once per setting.
    ''' </summary>
    Private sPick As String = ""

    <OneTimeSetUp>
    Public Sub Login()
        ProgramDb.Start_Program_Database()
        ' Started before the splash screen so that licence forms and message boxes raised during
        ' login are closed instead of blocking the test.
        Start_Timer()
        Dim frm As New FrmSplashScreen
        frm.Show()
        Application.DoEvents()
        frm.txtUserName.Text = "Admin"
        frm.txtPassword.Text = ""
        frm.btnOK.PerformClick()
        Application.DoEvents()
        ' The main window is looked up by its name in OpenForms, because the login creates it.
        frmMDI = CType(Application.OpenForms("MDI"), MDI)
        tmr.Dispose()
    End Sub

    <OneTimeTearDown>
    Public Sub Hide_Main_Window()
        ' Closing the main window would end the test process: it is only hidden.
        If frmMDI IsNot Nothing Then frmMDI.Hide()
    End Sub

    <SetUp>
    Public Sub Start_Timer()
        lMsg.Clear()
        tmr = New Timer With {.Interval = 200}
        AddHandler tmr.Tick, AddressOf Answer_Dialogs
        tmr.Start()
    End Sub

    <TearDown>
    Public Sub Stop_Timer()
        tmr.Dispose()
        ' Every child form left open is closed, so the next test's Open finds its own form as the
        ' active child.
        For Each f As Form In frmMDI.MdiChildren
            f.Close()
        Next
    End Sub

    <Test>
    Public Sub Item_Save_Inserts_And_Refuses_A_Duplicate_Then_An_Empty_Name()
        Dim frm As FrmItemMaster = Open(New FrmItemMaster, 201)
        Save_Item(frm, "IT01", "Sugar")
        Save_Item(frm, "IT02", "Rice")
        Assert.That(Count("tblItem_Master", "Item_Name = 'Sugar'"), [Is].EqualTo(1))
        Assert.That(Count("tblItem_Master", "Item_Name = 'Rice'"), [Is].EqualTo(1))

        ' A third save reuses an existing name under a new code. It must be refused and leave no
        ' IT03 row.
        Save_Item(frm, "IT03", "Sugar")
        Assert.That(lMsg.Last(), [Is].EqualTo("Item_Name Duplicate Value Not Allowed"))
        Assert.That(Count("tblItem_Master", "Item_Code_No = 'IT03'"), [Is].EqualTo(0))
        ' The refused save leaves nothing behind: the very next save is checked again.
        Save_Item(frm, "IT03", "")
        Assert.That(lMsg.Last(), [Is].EqualTo("Item_Name Blank Field Not Allowed"))
        Assert.That(Count("tblItem_Master", "Item_Code_No = 'IT03'"), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub Party_Found_By_Search_Is_Updated_And_A_Duplicate_Name_Is_Refused()
        Dim frm As FrmPartyMaster = Open(New FrmPartyMaster, 202)
        ' Both parties are typed into the same form and each is saved with its own TLSave.
        For Each s As String() In {New String() {"PA01", "Ramesh Traders"}, New String() {"PA02", "Suresh Agro"}}
            frm.txtParty_Code_No.Text = s(0)
            frm.txtParty_Name.Text = s(1)
            ModMain.ToolClickHandel("TLSave")
        Next
        Assert.That(Count("tblParty_Master", "Party_Code_No In ('PA01', 'PA02')"), [Is].EqualTo(2))

        ' Set before TLSearch, so the timer types this text into the search dialog and picks the
        ' matching row the way Enter on the grid does.
        sPick = "Suresh"
        ModMain.ToolClickHandel("TLSearch")
        Assert.That(frm.txtParty_Name.Text, [Is].EqualTo("Suresh Agro"))
        ' After the pick the record mode is Edit Record, so the following TLSave updates the row
        ' instead of inserting a new one.
        Assert.That(frmMDI.StatusBar.Items("RecordMode").Text, [Is].EqualTo("Edit Record"))
        frm.txtCity.Text = "Nashik"
        ModMain.ToolClickHandel("TLSave")
        Assert.That(lMsg.Last(), [Is].EqualTo("Data Updated"))
        Assert.That(Count("tblParty_Master", "Party_Name = 'Suresh Agro' And Party_City = 'Nashik'"), [Is].EqualTo(1))

        ' The record in edit is renamed to a name another party already holds. The save is refused
        ' and both rows keep their names.
        frm.txtParty_Name.Text = "Ramesh Traders"
        ModMain.ToolClickHandel("TLSave")
        Assert.That(lMsg.Last(), [Is].EqualTo("Party_Name Duplicate Value Not Allowed"))
        Assert.That(Count("tblParty_Master", "Party_Name = 'Ramesh Traders'"), [Is].EqualTo(1))
        Assert.That(Count("tblParty_Master", "Party_Name = 'Suresh Agro'"), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub Search_Dialog_Not_Equal_To_A_Name_Leaves_Out_That_Name()
        Dim frm As FrmPartyMaster = Open(New FrmPartyMaster, 202)
        For Each s As String() In {New String() {"PA21", "Anand Transport"}, New String() {"PA22", "Balaji Roadways"}}
            frm.txtParty_Code_No.Text = s(0)
            frm.txtParty_Name.Text = s(1)
            ModMain.ToolClickHandel("TLSave")
        Next
        ' The search dialog is opened directly rather than through TLSearch. sPick is empty here,
        ' so the timer does not pick a row in it.
        Dim frmHelp As New FrmFormHelp With {.iFormKey = 202, .iConType = 3}
        frmHelp.Show()
        Application.DoEvents()
        frmHelp.cmdField.Text = "Party_Name"
        frmHelp.cmbCondition.Text = "<>"
        frmHelp.txtFieldValue.Text = "Anand Transport"
        frmHelp.btnSearch.PerformClick()
        ' After the "<>" search the grid's source is a DataView, and its Party_Name values are
        ' collected before the dialog is closed.
        Dim lNames As List(Of String) = CType(frmHelp.Grd.DataSource, DataView).Cast(Of DataRowView)().Select(Function(r) CStr(r("Party_Name"))).ToList()
        frmHelp.Close()
        Assert.That(lNames, Has.Member("Balaji Roadways").And.No.Member("Anand Transport"))
    End Sub

    <Test>
    Public Sub Vehicle_Steps_Is_Updated_With_Audit_Refuses_An_Empty_Number_Deletes_And_Exits()
        Dim frm As FrmVehicleMaster = Open(New FrmVehicleMaster, 205)
        For Each s As String In {"MH12AB1234", "MH14CD5678"}
            frm.txtVehicle_No.Text = s
            frm.txtTareWt.Text = "8500"
            ModMain.ToolClickHandel("TLSave")
        Next
        ' TLFirst and TLNext step through the records in the order they were saved.
        ModMain.ToolClickHandel("TLFirst")
        Assert.That(frm.txtVehicle_No.Text, [Is].EqualTo("MH12AB1234"))
        ModMain.ToolClickHandel("TLNext")
        Assert.That(frm.txtVehicle_No.Text, [Is].EqualTo("MH14CD5678"))
        ' PkVal in the status bar holds the key of the record shown, and Val reads its leading
        ' number.
        Dim iKey As Integer = CInt(Val(frmMDI.StatusBar.Items("PkVal").Text))

        ' With the audit setting on, an update writes what changed.
        ModVariable.bln_Is_Audit_Require = True
        frm.txtTareWt.Text = "9000"
        ModMain.ToolClickHandel("TLSave")
        ModVariable.bln_Is_Audit_Require = False
        Assert.That(lMsg.Last(), [Is].EqualTo("Data Updated"))
        Assert.That(Count("tblVehicle_Master", "Vehicle_Code = " & iKey & " And TareWeight = 9000"), [Is].EqualTo(1))
        ' The join expects exactly one 'Edited' audit row for this key whose detail records 8500
        ' as old and 9000 as new.
        Assert.That(Count("tblAudit_Main A Inner Join tblAudit_Detail D On A.Audit_Code = D.Audit_Code", "A.Audit_Type = 'Edited' And A.Key_Code = " & iKey & " And D.Old_Value = '8500' And D.New_Value = '9000'"), [Is].EqualTo(1))

        frm.txtVehicle_No.Text = ""
        ModMain.ToolClickHandel("TLSave")
        Assert.That(lMsg.Last(), [Is].EqualTo("Vehicle_No Field Not Allowed"))
        ' The blank number is refused, and the stored row still holds its old number.
        Assert.That(Count("tblVehicle_Master", "Vehicle_No = 'MH14CD5678'"), [Is].EqualTo(1))

        ModMain.ToolClickHandel("TLDelete")
        Assert.That(lMsg.Last(), [Is].EqualTo("Record Delete Successfully"))
        Assert.That(Count("tblVehicle_Master", "Vehicle_Code = " & iKey), [Is].EqualTo(0))
        ' The delete also writes a 'Deleted' audit row, even though the audit setting was switched
        ' back off.
        Assert.That(Count("tblAudit_Main", "Audit_Type = 'Deleted' And Key_Code = " & iKey), [Is].EqualTo(1))

        ' Exit closes the form: its FormClosing and the toolbar both let go of its entry.
        lMsg.Clear()
        ' The close question is answered Yes by the timer. DoEvents lets the close finish before
        ' IsDisposed is checked.
        ModMain.ToolClickHandel("TLExit")
        Application.DoEvents()
        Assert.That(frm.IsDisposed, [Is].True)
        Assert.That(lMsg, [Is].EqualTo(New String() {"Do You Want to Close " & frm.Text}))
    End Sub

    <Test>
    Public Sub Weighbridge_Name_Is_Saved_Once_And_Exit_Gives_Back_The_Main_Toolbar()
        Dim frm As FrmWB = Open(New FrmWB, 213)
        ' The same name is saved twice. The second save must be refused.
        For i As Integer = 1 To 2
            frm.txtWB_Name.Text = "WB-East"
            ModMain.ToolClickHandel("TLSave")
        Next
        Assert.That(lMsg, [Is].EqualTo(New String() {"Data Saved", "WB_Name Duplicate Value Not Allowed"}))
        Assert.That(Count("tblWB", "WB_Name = 'WB-East'"), [Is].EqualTo(1))
        ' The form has its own toolbar: the main one is off while it is open and on again after.
        Assert.That(frmMDI.TL.Items("TLSave").Enabled, [Is].False)
        ModMain.ToolClickHandel("TLExit")
        Assert.That(frm.IsDisposed, [Is].True)
        Assert.That(frmMDI.TL.Items("TLSave").Enabled, [Is].True)
    End Sub

    <Test>
    Public Sub Field_Text_Names_The_Party_Form()
        ' Renames the party label in the field settings. Finally puts the old text back so other
        ' tests see the usual label.
        UsrRegister.clsConnection.ExicuteNoneQuery(" Update tblField_Setting Set Field_Text = 'Customer' Where Field_Name = 'Party_Name' ", 3, True)
        Try
            Dim frm As FrmPartyMaster = Open(New FrmPartyMaster, 202)
            Assert.That(frm.lblParty_Name.Text, [Is].EqualTo("Customer :"))
            ' The window title is the field text followed by "(Party Name)".
            Assert.That(frm.Text, [Is].EqualTo("Customer(Party Name)"))
        Finally
            UsrRegister.clsConnection.ExicuteNoneQuery(" Update tblField_Setting Set Field_Text = 'Party_Name' Where Field_Name = 'Party_Name' ", 3, True)
        End Try
    End Sub

    <Test>
    Public Sub With_Rights_Applied_Each_Master_Form_Checks_The_Users_Own_Rights_On_It()
        ' A user (type 1, code 7) who may add items but not parties, and the setting that applies
        ' the rights.
        For Each s As String In {"(1, 7, 'FrmItemMaster', 201, 1)", "(2, 7, 'FrmPartyMaster', 202, 0)"}
            ' Each tuple holds right code, user code, form name, form key and RightAdd: 1 for the
            ' item master, 0 for the party master.
            UsrRegister.clsConnection.ExicuteNoneQuery(" Insert Into tblUser_Right (UsrRightCode, UsrRightUsrCode, UsrRightFormName, FormKey, RightAdd) Values " & s, 3, True)
        Next
        UsrRegister.clsConnection.ExicuteNoneQuery(" Insert Into tblCompany_Setting (SettingName, SettingValue, CoCode) Values ('ChkApplyUserRightAddEditDelete', '1', 1) ", 3, True)
        ' Reloaded so the newly inserted company setting that applies user rights is read.
        ModFunction.FillDsGlobalMaster()
        UsrRegister.ModVariable.iUserType = 1
        UsrRegister.ModVariable.UserID = 7
        ModMain.clsMn.Fill_User_Right_Data_Set()
        ' The rights data is filled after the user is switched to code 7, so it holds this user's
        ' rows before GetUserRight runs on it.
        ModMain.clsMn.GetUserRight(0)
        Try
            Save_Item(Open(New FrmItemMaster, 201), "IT09", "Jaggery")
            Assert.That(Count("tblItem_Master", "Item_Code_No = 'IT09'"), [Is].EqualTo(1))
            Dim frm As FrmPartyMaster = Open(New FrmPartyMaster, 202)
            frm.txtParty_Code_No.Text = "PA09"
            frm.txtParty_Name.Text = "Kale Transport"
            ModMain.ToolClickHandel("TLSave")
            ' The refusal text ends with a space, and no party row is written.
            Assert.That(lMsg.Last(), [Is].EqualTo("You Have No Right to Add "))
            Assert.That(Count("tblParty_Master", "Party_Code_No = 'PA09'"), [Is].EqualTo(0))
        Finally
            ' Puts back the administrator, user 1 and the settings without the rights switch, so
            ' later tests save without checks.
            UsrRegister.ModVariable.iUserType = UserType.Administrator
            UsrRegister.ModVariable.UserID = 1
            UsrRegister.clsConnection.ExicuteNoneQuery(" Delete From tblCompany_Setting Where SettingName = 'ChkApplyUserRightAddEditDelete' ", 3, True)
            ModFunction.FillDsGlobalMaster()
        End Try
    End Sub

    <Test>
    Public Sub Company_Details_Are_Saved_And_Written_To_The_Detail_File()
        ' The form's Load ends the program at the licence check (no key here): the test begins
        ' behind it, with the routines Load runs after the check.
        Using frm As New FrmCompanyMaster
            ' The company form's private routines are called by reflection. TLFirst loads the
            ' record with CoCode 1.
            CallPrivate(frm, "FillDs")
            CallPrivate(frm, "Navigatore", "TLFirst")
            Assert.That(frm.txtCoCode.Text, [Is].EqualTo("1"))
            frm.txtCompanyName.Text = "Patil Sugar Works"
            frm.txtPlantID.Text = "PL-7"
            frm.txtCity.Text = "Satara"
            CallPrivate(frm, "Navigatore", "TLSave")
            Assert.That(lMsg.Last(), [Is].EqualTo("Data Save"))
            ' Queries on tblCompany pass 2 where the other masters pass 3, the same as the insert
            ' of the second company below.
            Assert.That(UsrRegister.clsConnection.RecordExist(" Select Count(*) From tblCompany Where CoCode = 1 And CompName = 'Patil Sugar Works' And PlantID = 'PL-7' ", 2, True), [Is].EqualTo(1))

            ' The expected file is named after today's date as yyyyMMdd, a dash and the company
            ' name, in the start-up folder. It is deleted afterwards.
            Dim sFile As String = Path.Combine(Application.StartupPath, Now.Date.ToString("yyyyMMdd") & "-Patil Sugar Works.txt")
            CallPrivate(frm, "btnGenerate_File_Click", frm.btnGenerate_File, EventArgs.Empty)
            Try
                Assert.That(File.ReadAllText(sFile), Does.Contain("Company Name = Patil Sugar Works").And.Contain("PlantID = PL-7").And.Contain("City = Satara"))
            Finally
                File.Delete(sFile)
            End Try
        End Using
    End Sub

    <Test>
    Public Sub Second_Company_Picked_In_The_Search_Is_Shown_And_Saved_Under_Its_Own_Name()
        ' A second company with code 2 is added for the search. Finally removes it and sets CoCode
        ' back to 1 in case picking it changed the current company.
        UsrRegister.clsConnection.ExicuteNoneQuery(" Insert Into tblCompany (CoCode1, CoCode, CompShortName, CompName, PlantID, No_Of_WB) Values (2, 2, 'KS', 'Kale Sugars', 'PL-2', 1) ", 2, True)
        Try
            Using frm As New FrmCompanyMaster
                CallPrivate(frm, "FillDs")
                CallPrivate(frm, "Navigatore", "TLFirst")
                sPick = "Kale Sugars"
                CallPrivate(frm, "Navigatore", "TLSearch")
                Assert.That(frm.txtCompanyName.Text, [Is].EqualTo("Kale Sugars"))
                frm.txtCity.Text = "Sangli"
                CallPrivate(frm, "Navigatore", "TLSave")
                Assert.That(lMsg.Last(), [Is].EqualTo("Data Save"))
                Assert.That(UsrRegister.clsConnection.RecordExist(" Select Count(*) From tblCompany Where CoCode = 2 And CompCity = 'Sangli' ", 2, True), [Is].EqualTo(1))
            End Using
        Finally
            UsrRegister.ModVariable.CoCode = 1
            UsrRegister.clsConnection.ExicuteNoneQuery(" Delete From tblCompany Where CoCode = 2 ", 2, True)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a private instance method by name. If the name is not found, GetMethod returns
    ''' Nothing and the call fails with an exception.
    ''' </summary>
    Private Shared Function CallPrivate(ByVal frm As Object, ByVal sName As String, ParamArray args() As Object) As Object
        Return frm.GetType().GetMethod(sName, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, args)
    End Function

    ''' <summary>What FormShow does with the form GetForm makes: an MDI child, FormKey set, shown.</summary>
    Private Function Open(Of T As Form)(ByVal frm As T, ByVal iKey As Integer) As T
        ' The parent and FormKey are set before Show, so both are in place when the form's Load
        ' runs.
        frm.MdiParent = frmMDI
        ModMain.FormKey = iKey
        frm.Show()
        Application.DoEvents()
        ' Checks the form became the active child before any toolbar command is sent.
        Assert.That(frmMDI.ActiveMdiChild, [Is].SameAs(frm))
        Return frm
    End Function

    Private Sub Save_Item(ByVal frm As FrmItemMaster, ByVal sCode As String, ByVal sName As String)
        frm.txtItem_Code_No.Text = sCode
        frm.txtItem_Name.Text = sName
        ModMain.ToolClickHandel("TLSave")
    End Sub

    Private Shared Function Count(ByVal sTable As String, ByVal sWhere As String) As Integer
        ' Counts rows through RecordExist, which gives -1 rather than raising when the query
        ' fails.
        Return UsrRegister.clsConnection.RecordExist(" Select Count(*) From " & sTable & " Where " & sWhere, 3, True)
    End Function

    ''' <summary>
    ''' Records each message box's text and answers it (Yes where it asks); picks the row holding
    ''' sPick in the search dialog.
    ''' </summary>
    Private Sub Answer_Dialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            ' Message boxes are found as nested types of MessageBox. The private msgbox_text field
            ' is read when it exists, otherwise the window title is used.
            If f.GetType().DeclaringType Is GetType(MessageBox) Then
                Dim fi As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                lMsg.Add(If(fi Is Nothing, f.Text, CStr(fi.GetValue(f))))
                ' The Yes button is matched with the "&" removed from its text. Boxes without a
                ' Yes button are just closed.
                Dim btnYes As Button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                If btnYes IsNot Nothing Then btnYes.PerformClick() Else f.Close()
            ElseIf TypeOf f Is FrmLicense_Type OrElse TypeOf f Is FrmLicense_Imput_Box Then
                ' The start's licence forms, closed unanswered: no licence.
                f.Close()
            ElseIf TypeOf f Is FrmFormHelp AndAlso f.Visible AndAlso sPick <> "" Then
                Dim frmHelp As FrmFormHelp = CType(f, FrmFormHelp)
                frmHelp.txtSearchValue.Text = sPick
                ' Cleared before the pick, so later ticks leave the dialog alone while it closes.
                sPick = ""
                frmHelp.Grd.Select()
                ' Grd_KeyDown is invoked with Enter, as a key press on the grid would invoke it,
                ' to pick the filtered row.
                frmHelp.GetType().GetMethod("Grd_KeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frmHelp, New Object() {frmHelp.Grd, New KeyEventArgs(Keys.Enter)})
            End If
        Next
    End Sub
End Class
