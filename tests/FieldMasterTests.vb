Imports System.Reflection
Imports System.Windows.Forms
Imports ZenmeVo

''' <summary>
''' The Field2 master (the Field1 screen on tblField02) through the toolbar after logging in:
''' opened as FormShow opens it (an MDI child with FormKey set), typed into, and saved twice with
''' the same name by ModMain.ToolClickHandel through clsMain on the program's own database
''' (ProgramDb). Message boxes are recorded and closed by a timer.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class FieldMasterTests
    Private ReadOnly lMsg As New List(Of String)
    Private frmMDI As MDI
    Private ReadOnly tmr As New Timer With {.Interval = 200}

    ''' <summary>The start and login come first: the program's modules read what they set up.</summary>
    <OneTimeSetUp>
    Public Sub Login()
        ProgramDb.Start_Program_Database()
        AddHandler tmr.Tick, AddressOf Answer_Message_Boxes
        tmr.Start()
        Dim frm As New FrmSplashScreen
        frm.Show()
        Application.DoEvents()
        frm.btnOK.PerformClick()
        Application.DoEvents()
        frmMDI = CType(Application.OpenForms("MDI"), MDI)
    End Sub

    <Test>
    Public Sub Field02_Is_Saved_In_Its_Table_And_A_Duplicate_Name_Is_Refused()
        lMsg.Clear()
        Try
            Dim frm As New FrmField02 With {.MdiParent = frmMDI}
            ModMain.FormKey = 210
            frm.Show()
            Application.DoEvents()
            For Each sCode As String In {"P1", "P2"}
                frm.txtCode_No.Text = sCode
                frm.txtField_Name.Text = "Paddy"
                ModMain.ToolClickHandel("TLSave")
            Next
            Assert.That(lMsg, [Is].EqualTo(New String() {"Data Saved", "Field02_Name Duplicate Value Not Allowed"}))
            Assert.That(UsrRegister.clsConnection.RecordExist(" Select Count(*) From tblField02 Where Field02_Name = 'Paddy' And Code_No = 'P1' ", 3, True), [Is].EqualTo(1))
            Assert.That(UsrRegister.clsConnection.RecordExist(" Select Count(*) From tblField02 ", 3, True), [Is].EqualTo(1))
        Finally
            ' Closing the main window would end the test process: it is only hidden.
            frmMDI.Hide()
        End Try
    End Sub

    ''' <summary>
    ''' Field Setting (FrmFiledSetting, 208): a save rewrites every tblField_Setting row, and the label
    ''' loader of the next start (ModField_Label.Get_Lable_Text) reads them all, a row's master check
    ''' kept. Save_Data ends the process once it has written, so it is stopped before it writes (no
    ''' clsComp) and the statement it built is run as it runs it.
    ''' </summary>
    <Test>
    Public Sub Field_Setting_Save_Is_Read_By_The_Label_Loader()
        ProgramDb.Execute(" Update tblField_Setting Set IsCheck_From_Master = 1 Where Field_Name = 'Item_Name' ")
        Dim frm As New FrmFiledSetting
        frm.Show()
        Application.DoEvents()
        For Each r As DataGridViewRow In frm.GrdFld.Rows
            If CStr(r.Cells(1).Value) = "Field01_Name" Then r.Cells(2).Value = "Material"
        Next
        Dim oComp As UsrRegister.clsCompanyVariable = ModMain.clsComp
        ModMain.clsComp = Nothing
        Try
            frm.GetType().GetMethod("Save_Data", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, Nothing)
        Catch ex As TargetInvocationException
        Finally
            ModMain.clsComp = oComp
        End Try
        UsrRegister.clsConnection.ExicuteNoneQuery(CStr(frm.GetType().GetField("sQry", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm)), 3)
        frm.Close()
        ModField_Label.Get_Lable_Text()
        Assert.That(ModField_Label.sField01_Text, [Is].EqualTo("Material"))
        Assert.That(ModField_Label.bln_Item_IsCheck_From_Master, [Is].True)
        Assert.That(ModField_Label.bln_Party_IsCheck_From_Master, [Is].False)
    End Sub

    ''' <summary>
    ''' A user defined field named with a space or a reserved word becomes a column of View_UDF,
    ''' and the slip views built on it follow (ModDataBase.Create_UDF_View).
    ''' </summary>
    <Test>
    Public Sub Udf_View_Is_Built_For_A_Name_With_A_Space_Or_A_Reserved_Word()
        lMsg.Clear()
        ProgramDb.Execute(" Insert Into tblUDF_Master (UDF_Code, UDF_ID, UDF_Name, Seq_No) Values (1, 1, 'Gate Pass', 1), (2, 2, 'Order', 2) ")
        ProgramDb.Execute(" Insert Into tblSlip_UDF (UDF_Ticket_No, UDF_ID, UDF_Name, UDF_Value) Values (901, 1, 'Gate Pass', 'GP7'), (901, 2, 'Order', 'PO3') ")
        ModDataBase.Create_UDF_View()
        Assert.That(lMsg, [Is].Empty)
        Assert.That(ProgramDb.Scalar(" Select [Gate Pass] From View_UDF Where UDF_Ticket_No = 901 "), [Is].EqualTo("GP7"))
        Assert.That(ProgramDb.Scalar(" Select [Order] From View_UDF Where UDF_Ticket_No = 901 "), [Is].EqualTo("PO3"))
        Assert.That(UsrRegister.clsConnection.RecordExist(" Select Count(*) From View_Slip_ALL_UDF_SMS ", 3, False), [Is].EqualTo(0))
    End Sub

    <OneTimeTearDown>
    Public Sub Stop_Timer()
        tmr.Dispose()
    End Sub

    Private Sub Answer_Message_Boxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().DeclaringType Is GetType(MessageBox) Then
                Dim fi As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                lMsg.Add(If(fi Is Nothing, f.Text, CStr(fi.GetValue(f))))
                f.Close()
            ElseIf TypeOf f Is FrmLicense_Type OrElse TypeOf f Is FrmLicense_Imput_Box Then
                ' The start's licence forms, closed unanswered: no licence.
                f.Close()
            End If
        Next
    End Sub
End Class
