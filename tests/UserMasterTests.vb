Imports System.Windows.Forms
Imports ZenmeVo

''' <summary>
''' A user made in the user master (FrmUserMaster, key 104) through the toolbar, with a password,
''' a ticket flag, rights on one form and one analysis report, logs in (FrmSplashScreen, after Log
''' Out) with that password; what the program then reads for it through clsUser is only what was
''' ticked: the menu (clsMenu.Menu_Enable) and the toolbar rights (GetUserRight).
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class UserMasterTests
    Private ReadOnly lMsg As New List(Of String)

    <OneTimeSetUp>
    Public Sub Program_Database()
        ' Before any test method names ModMain, whose start needs the program's set-up.
        ProgramDb.Start_Program_Database()
    End Sub

    <Test>
    Public Sub New_User_Logs_In_With_Its_Password_And_Only_The_Rights_Ticked()
        Using tmr As New Timer With {.Interval = 200}
            AddHandler tmr.Tick, AddressOf Close_Message_Boxes
            tmr.Start()
            Assert.That(Login("Admin", ""), [Is].True)
            Dim frmMDI As MDI = CType(Application.OpenForms("MDI"), MDI)
            ' As FormShow opens it: an MDI child with FormKey set.
            Dim frm As New FrmUserMaster With {.MdiParent = frmMDI}
            ModMain.FormKey = 104
            frm.Show()
            Application.DoEvents()
            frm.txtUsrName.Text = "op1"
            frm.txtUsrPassword.Text = "op-pass"
            frm.chkActive_Print.Checked = True
            Dim row As DataGridViewRow = frm.dgvRights.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("FormKey").Value) = 201)
            row.Cells("RightAdd").Value = True
            row.Cells("RightView").Value = True
            frm.trvReport_Right.Nodes.Find("Slip Register", True)(0).Checked = True
            ModMain.ToolClickHandel("TLSave")
            Assert.That(lMsg, Does.Contain("Data Saved"))
            frm.Close()

            ModFunction.LogInOut()
            Assert.That(Login("op1", "wrong"), [Is].False)
            Assert.That(Login("op1", "op-pass"), [Is].True)
            Assert.That(UsrRegister.ModVariable.iUserType, [Is].EqualTo(1))
            Assert.That(ModVariable.Active_Print_TK And Not ModVariable.Active_Edit_Tk, [Is].True)
            ModMain.clsMn.GetUserRight(201)
            Assert.That({UsrRegister.ModVariable.RightAdd, UsrRegister.ModVariable.RightEdit, UsrRegister.ModVariable.RightDelete, UsrRegister.ModVariable.RightView}, [Is].EqualTo({True, False, False, True}))
            ModMain.clsMn.GetUserRight(202)
            Assert.That(UsrRegister.ModVariable.RightAdd Or UsrRegister.ModVariable.RightView, [Is].False)
            Dim lItems = frmMDI.MN.Items.OfType(Of ToolStripMenuItem)().SelectMany(Function(m) m.DropDownItems.OfType(Of ToolStripMenuItem)())
            Assert.That(lItems.Where(Function(m) m.Enabled).Select(Function(m) CInt(m.Tag)), [Is].EquivalentTo({201, 107, 108}))
            Assert.That(ProgramDb.Scalar(" Select Count(*) From tblUser_Report_Right Where User_Code = " & UsrRegister.ModVariable.UserID & " And Reports_Name = 'Slip Register' And Parent_Reports = 'Register Reports' "), [Is].EqualTo(1))
            ' Back as Admin, the menu items this user did not see are shown again.
            ModFunction.LogInOut()
            Assert.That(Login("Admin", ""), [Is].True)
            Assert.That(lItems.All(Function(m) m.Available And m.Enabled), [Is].True)
            ' Closing the main window would end the test process: it is only hidden.
            frmMDI.Hide()
        End Using
    End Sub

    ''' <summary>
    ''' With Hindi captions (the shipped Resource-Hindi.resx, as get_Literals loads it), the menu's
    ''' Exit asks to close the program, and it stays usable after Log Out.
    ''' </summary>
    <Test>
    Public Sub Translated_Exit_Asks_To_Close_And_Stays_Usable_After_Log_Out()
        Using tmr As New Timer With {.Interval = 200}
            AddHandler tmr.Tick, AddressOf Close_Message_Boxes
            tmr.Start()
            Assert.That(Login("Admin", ""), [Is].True)
            Dim frmMDI As MDI = CType(Application.OpenForms("MDI"), MDI)
            Dim fRes As Reflection.FieldInfo = GetType(MDI).Assembly.GetType("ZenmeVo.ModLanguage").GetField("gRm_Screen", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic)
            fRes.SetValue(Nothing, New Resources.ResXResourceSet(Path.Combine(TestContext.CurrentContext.TestDirectory, "Resource", "Resource-Hindi.resx")))
            ModLanguage.iLanguage_Type = ModLanguage.Language_Type.Hindi
            Try
                ModMain.clsMn.CreateMn(frmMDI.MN)
                ModMain.clsMn.Menu_Enable()
                Dim itmExit As ToolStripMenuItem = frmMDI.MN.Items.OfType(Of ToolStripMenuItem)().SelectMany(Function(m) m.DropDownItems.OfType(Of ToolStripMenuItem)()).First(Function(m) CInt(m.Tag) = 108)
                Assert.That(itmExit.Text, [Is].Not.EqualTo("&Exit"))
                lMsg.Clear()
                itmExit.PerformClick()
                Assert.That(lMsg, [Is].EqualTo({"Are You Sure To close Application"}))
                ModFunction.LogInOut()
                Assert.That(itmExit.Enabled, [Is].True)
                ModFunction.LogInOut()
            Finally
                ModLanguage.iLanguage_Type = ModLanguage.Language_Type.English
                fRes.SetValue(Nothing, Nothing)
                ModMain.clsMn.CreateMn(frmMDI.MN)
                ModMain.clsMn.Menu_Enable()
            End Try
            frmMDI.Hide()
        End Using
    End Sub

    ''' <summary>
    ''' The query report rights of a user (FrmQuery_Reports_Rights, from the user master's button):
    ''' the saved rights show ticked; unticking them all and saving leaves the user none.
    ''' </summary>
    <Test>
    Public Sub Query_Report_Rights_All_Unticked_And_Saved_Are_Taken_Away()
        ProgramDb.Execute("Insert Into tblQuery_Report (Report_Name, Rep_SrNo) Values ('Net By Date', 1)")
        ProgramDb.Execute("Insert Into tblUser_Query_Report_Right (User_Query_Report_Right_Code, User_Code, Reports_Name, Parent_Reports, CoCode, YearID, UserID) Values (901, 5, 'Reports List', 'Reports List', 1, 1, 1)")
        ProgramDb.Execute("Insert Into tblUser_Query_Report_Right (User_Query_Report_Right_Code, User_Code, Reports_Name, Parent_Reports, CoCode, YearID, UserID) Values (902, 5, 'Net By Date', 'Reports List', 1, 1, 1)")
        ModVariable.bln_Is_Reports_Require = True
        Try
            Using frm As New FrmQuery_Reports_Rights With {.iRep_User_Code = 5}
                frm.Show()
                Application.DoEvents()
                Assert.That(frm.TrvRight.Nodes(0).Checked And frm.TrvRight.Nodes(0).Nodes(0).Checked, [Is].True)
                frm.TrvRight.Nodes(0).Nodes(0).Checked = False
                frm.TrvRight.Nodes(0).Checked = False
                frm.btnSave.PerformClick()
            End Using
        Finally
            ModVariable.bln_Is_Reports_Require = False
        End Try
        Assert.That(ProgramDb.Scalar("Select Count(*) From tblUser_Query_Report_Right Where User_Code = 5"), [Is].EqualTo(0))
    End Sub

    ''' <summary>Logs in through the login form (the main window it shows is hidden at the end of the test).</summary>
    Private Function Login(ByVal sUser As String, ByVal sPassword As String) As Boolean
        Dim frm As New FrmSplashScreen
        frm.Show()
        Application.DoEvents()
        frm.txtUserName.Text = sUser
        frm.txtPassword.Text = sPassword
        frm.btnOK.PerformClick()
        Application.DoEvents()
        Dim blnIn As Boolean = frm.iLogn_Status
        frm.Close()
        Return blnIn
    End Function

    ''' <summary>Records the text of each message box (Mono's MessageBox form) and closes it; the start's
    ''' licence forms are closed unanswered (no licence).</summary>
    Private Sub Close_Message_Boxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) TypeOf x Is FrmLicense_Type OrElse TypeOf x Is FrmLicense_Imput_Box).ToList()
            f.Close()
        Next
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().DeclaringType Is GetType(MessageBox)).ToList()
            Dim fi As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            lMsg.Add(If(fi Is Nothing, f.Text, CStr(fi.GetValue(f))))
            f.Close()
        Next
    End Sub
End Class
