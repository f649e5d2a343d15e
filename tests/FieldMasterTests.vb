Imports System.Reflection
Imports System.Windows.Forms
Imports ZenmeVo

''' <summary>
''' J21: the Field2 master (the Field1 screen on tblField02) through the toolbar after logging in:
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
            tmr.Dispose()
            ' Closing the main window would end the test process: it is only hidden.
            frmMDI.Hide()
        End Try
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
