Imports System.Data.Odbc
Imports System.Reflection
Imports System.Windows.Forms
Imports ZenmeVo

''' <summary>
''' FrmInsert_Query, the ERP statements kept in the INI (section sSection_Name of the program
''' copy's Application_Info.ini) and tested over ODBC. The ERP stand-in is unixODBC with the SQLite
''' ODBC driver behind the DSN "ODBC" that .ci/standins writes (ODBCINI). The form is opened as the
''' System Setting's API Interface button opens it (behind its today-password), with the
''' Weight_Transfer_In setting 3 (MS SQL over a DSN). Message boxes are recorded and closed by a timer.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class InsertQueryTests
    Private ReadOnly lMsg As New List(Of String)
    Private tmr As Timer

    <OneTimeSetUp>
    Public Sub Program_Database()
        ProgramDb.Start_Program_Database()
    End Sub

    <SetUp>
    Public Sub Start_Timer()
        lMsg.Clear()
        tmr = New Timer With {.Interval = 200}
        AddHandler tmr.Tick, AddressOf Close_Message_Boxes
        tmr.Start()
    End Sub

    <TearDown>
    Public Sub Stop_Timer()
        tmr.Dispose()
    End Sub

    <Test>
    Public Sub Default_Statements_Create_Insert_Update_And_Delete_In_The_Erp_Database()
        Using frm As FrmInsert_Query = Open_Form(3)
            Assert.That(ModConnection_ERP.ConStrComp_ERP, [Is].EqualTo("DSN=ODBC;UID=Test;PWD=;"))
            frm.btnTest_Drop_Table_Query.PerformClick()
            lMsg.Clear()
            frm.btnTest_Create_Query.PerformClick()
            Assert.That(lMsg, [Is].EqualTo({"Table Created Successfully."}))
            frm.btnTest_Insert_Query.PerformClick()
            Assert.That(lMsg.Last(), [Is].EqualTo("Data Insert Successfully."))
            Assert.That(frm.txtResult.Text, Does.StartWith("INSERT INTO WSCALES(W_IPADDR,W_DATE,W_KG,W_FLAG) VALUES ('192.168.1.53',  '" & Format(Now, "yyyy")))
            Assert.That(Erp_Scalar("Select W_KG From WSCALES Where W_IPADDR = '192.168.1.53'"), [Is].EqualTo(100))
            frm.txtUpdate_Query.Text = "Update WSCALES Set W_KG = [#?WT#] + 1 Where W_IPADDR = '192.168.1.53' ;"
            frm.btnTest_Update_Query.PerformClick()
            Assert.That(lMsg.Last(), [Is].EqualTo("Data Updated Successfully."))
            Assert.That(Erp_Scalar("Select W_KG From WSCALES Where W_IPADDR = '192.168.1.53'"), [Is].EqualTo(101))
            frm.btnTest_Delete_Query.PerformClick()
            Assert.That(lMsg.Last(), [Is].EqualTo("Data Deleted Successfully."))
            Assert.That(Erp_Scalar("Select Count(*) From WSCALES"), [Is].EqualTo(0))
        End Using
    End Sub

    <Test>
    Public Sub Saved_Statements_Are_Kept_In_The_Ini_And_Loaded_Again()
        Using frm As FrmInsert_Query = Open_Form(3)
            frm.txtInsert_Query.Text = "INSERT INTO WSCALES(W_IPADDR, W_KG) VALUES ('WB-2', [#?WT#]);"
            frm.btnSave_Setting.PerformClick()
        End Using
        Dim oIni As New UsrRegister.clsApplicationSetting
        Assert.That(oIni.INIRead("", UsrRegister.ModVariable.sSection_Name, "Insert_Query", ""), [Is].EqualTo("INSERT INTO WSCALES(W_IPADDR, W_KG) VALUES ('WB-2', [#?WT#]);"))
        Using frm As FrmInsert_Query = Open_Form(3)
            Assert.That(frm.txtInsert_Query.Text, [Is].EqualTo("INSERT INTO WSCALES(W_IPADDR, W_KG) VALUES ('WB-2', [#?WT#]);"))
            frm.btnSave_Setting.PerformClick()
        End Using
        oIni.INIWrite("", UsrRegister.ModVariable.sSection_Name, "Insert_Query", "")
    End Sub

    <Test>
    Public Sub A_Failing_Statement_Reports_No_Success()
        Using frm As FrmInsert_Query = Open_Form(3)
            frm.txtDelete_Query.Text = "Delete From NO_SUCH_TABLE ;"
            frm.btnTest_Delete_Query.PerformClick()
        End Using
        Assert.That(lMsg, Has.No.Member("Data Deleted Successfully."))
    End Sub

    ''' <summary>The form as btnAPI_Interface opens it, shown (Load runs) without blocking.</summary>
    Private Function Open_Form(ByVal iWeight_Transfer_In As Short) As FrmInsert_Query
        Dim frm As New FrmInsert_Query
        frm.iWeight_Transfer_In = iWeight_Transfer_In
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Private Function Erp_Scalar(ByVal sQry As String) As Integer
        Using Con As New OdbcConnection("DSN=ODBC"), Cmd As New OdbcCommand(sQry, Con)
            Con.Open()
            Return CInt(Cmd.ExecuteScalar())
        End Using
    End Function

    ''' <summary>Records the text of each message box (Mono's MessageBox form) and closes it.</summary>
    Private Sub Close_Message_Boxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().DeclaringType Is GetType(MessageBox)).ToList()
            Dim fi As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            lMsg.Add(If(fi Is Nothing, f.Text, CStr(fi.GetValue(f))))
            f.Close()
        Next
    End Sub
End Class
