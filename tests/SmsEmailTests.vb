Imports System.Reflection
Imports System.Windows.Forms
Imports System.Data.SqlClient

''' <summary>
''' SMS / e-mail. Message building through FrmSMS_Email_Setting's own sample routine, and the
''' sending path of the queue rows the weighment entry writes (tblSlip_SMS) to the SMTP and web SMS
''' stand-ins. The tries begin behind the SMS licence: the module settings Get_SMS_Email_Setting
''' loads after the licence check are set here. Needs the SQL Server stand-in with the company
''' database the program's own start makes (ProgramDb), and stubs/Smtp and stubs/SmsGateway started on WB_SMTP_PORT / WB_SMS_PORT (2525 / 8089) storing in
''' $WB_RUN/mail and $WB_RUN/sms.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class SmsEmailTests
    Private ReadOnly sRun As String = If(Environment.GetEnvironmentVariable("WB_RUN"), "/tmp/wb_run")
    Private ReadOnly sSmtpPort As String = If(Environment.GetEnvironmentVariable("WB_SMTP_PORT"), "2525")
    Private ReadOnly sSmsPort As String = If(Environment.GetEnvironmentVariable("WB_SMS_PORT"), "8089")

    ''' <summary>
    ''' One completed ticket of today on the program's database, for the queue and the summary.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub One_Completed_Ticket()
        ProgramDb.Start_Program_Database()
        Dim Cmd As New SqlCommand(" Insert Into tblSlip (SlipCode, WeighType, Vehicle_No, GrossWt, TareWt, NetWt, GrossDate, GrossTime, TareDate, TareTime, " &
            " Net_Date, Net_Time, Weighment_No, Is_Ticket_Complate, Is_Deleted, CoCode, YearID) " &
            " Values (1, 1, 'GJ01AB1234', 20000, 8000, 12000, @Date, '10:00:00', @Date, '11:00:00', @Date, '11:00:00', 2, 1, 0, @CoCode, @YearID) ")
        Cmd.Parameters.AddWithValue("@Date", Now.Date)
        Cmd.Parameters.AddWithValue("@CoCode", UsrRegister.ModVariable.CoCode)
        Cmd.Parameters.AddWithValue("@YearID", UsrRegister.ModVariable.YearID)
        UsrRegister.clsConnection.Excute_SP(Cmd, 3, True)
    End Sub

    <SetUp>
    Public Sub Settings_Behind_The_Licence()
        ProgramDb.Start_Program_Database()
        ZenmeVo.ModSMS_Email.sFrom_Email = "weighbridge@example.com"
        ZenmeVo.ModSMS_Email.sSMTP = "127.0.0.1"
        ZenmeVo.ModSMS_Email.sPort = sSmtpPort
        ZenmeVo.ModSMS_Email.sUser_Name = "user"
        ZenmeVo.ModSMS_Email.sPass = "pass"
        ZenmeVo.ModSMS_Email.sEnableSsl = False
        ZenmeVo.ModSMS_Email.sTo_Email_ID_List_Ticket = "office@example.com"
        ZenmeVo.ModSMS_Email.sTo_Email_ID_List_Daily = "owner@example.com"
        ZenmeVo.ModSMS_Email.sMobile_No_Global = "9800000001"
        ZenmeVo.ModSMS_Email.iSend_SMS_By_Dongle_Or_Web = ZenmeVo.ModSMS_Email.Send_SMS_With_Dongle_Or_Web.WEB_Based_SMS
        ZenmeVo.ModSMS_Email.sAPI_URL_For_WEB_SMS = "http://127.0.0.1:" & sSmsPort & "/send?mobile=Rec_Mob&msg=Rec_Msg"
        ZenmeVo.ModSMS_Email.sSMS_Format = "Ticket {#Ticket_No#} Net {#NetWt#}"
        ZenmeVo.ModSMS_Email.blnActive_Email_Sending_Facility = True
        ZenmeVo.ModSMS_Email.blnActive_SMS_Sending_Facility = True
    End Sub

    Private Shared Function Files_After(ByVal sFolder As String, ByVal dStart As Date) As String
        Dim sAll As String = ""
        For i As Integer = 1 To 50
            For Each sFile As String In Directory.GetFiles(sFolder)
                If File.GetLastWriteTime(sFile) >= dStart AndAlso Not sFile.EndsWith(".tmp") Then sAll &= File.ReadAllText(sFile)
            Next
            If sAll <> "" Then Return sAll
            Threading.Thread.Sleep(100)
        Next
        Return sAll
    End Function

    Private Shared Function Run(ByVal sQry As String) As DataTable
        Dim Ds As New DataSet
        Ds = UsrRegister.clsConnection.FillDataTable(sQry, "tbl", Ds, 3, True)
        Return Ds.Tables(0)
    End Function

    ''' <summary>
    ''' The setting form's SMS sample fills each {#Column#} from the first row; unknown ones stay.
    ''' </summary>
    <Test>
    Public Sub Sms_Sample_Fills_Columns_From_The_First_Row()
        Using frm As New ZenmeVo.FrmSMS_Email_Setting
            Dim txtQuery As TextBox = frm.Controls.Find("txtSMS_Query", True)(0)
            Dim txtFormat As TextBox = frm.Controls.Find("txtSMS_Format", True)(0)
            txtQuery.Text = "Select ~GJ01AB1234~ As Vehicle_No, 1200 As NetWt"
            txtFormat.Text = "Vehicle {#Vehicle_No#} Net {#NetWt#} {#Party_Name#}"
            GetType(ZenmeVo.FrmSMS_Email_Setting).GetMethod("btnGenerate_SMS_Sample_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, New Object() {frm, EventArgs.Empty})
            Assert.That(frm.Controls.Find("txtSMS_Format_Result", True)(0).Text, [Is].EqualTo("Vehicle GJ01AB1234 Net 1200 {#Party_Name#}"))
            Assert.That(frm.Controls.Find("lblSMS_Formt_Result", True)(0).Text, Does.EndWith("(42)"))
        End Using
    End Sub

    ''' <summary>
    ''' A queued row is mailed to the SMTP stand-in and sent to the SMS gateway, and both of its
    ''' statuses are set, so the next pass sends nothing again.
    ''' </summary>
    <Test>
    Public Sub Queued_Ticket_Is_Mailed_And_Sent_Once()
        UsrRegister.clsConnection.ExicuteNoneQuery(" Delete From tblSlip_SMS ", 3, True)
        UsrRegister.clsConnection.ExicuteNoneQuery(" Insert Into tblSlip_SMS (Ticket_No, Vehicle_No, GrossWt, TareWt, NetWt, Sending_Status, Sending_Status_SMS, CoCode) " &
                                                   " Select Ticket_No, Vehicle_No, GrossWt, TareWt, NetWt, 0, 0, CoCode From View_Slip_ALL Where NetWt > 0 ", 3, True)
        Dim oRow As DataRow = Run(" Select Top 1 * From View_Slip_ALL_UDF_SMS ").Rows(0)
        Dim dStart As Date = Now.AddSeconds(-1)

        Dim oWorker As New ZenmeVo.clsSMS_Email_Background_Worker(Nothing, 60000UI, True)
        oWorker.Send_Pending_SMS_Email()

        Assert.That(Files_After(Path.Combine(sRun, "mail"), dStart), Does.Contain("Ticket No.: " & oRow("Ticket_No").ToString))
        Assert.That(Files_After(Path.Combine(sRun, "sms"), dStart), Does.Contain("msg = Ticket " & oRow("Ticket_No").ToString & " Net "))
        Assert.That(Run(" Select * From tblSlip_SMS Where Sending_Status = 0 Or Sending_Status_SMS = 0 ").Rows.Count, [Is].EqualTo(0))
        Assert.That(Run(" Select * From View_Slip_ALL_UDF_SMS ").Rows.Count, [Is].EqualTo(0))
    End Sub

    ''' <summary>
    ''' A gateway that cannot be reached leaves the row queued.
    ''' </summary>
    <Test>
    Public Sub Sms_Stays_Queued_When_The_Gateway_Fails()
        UsrRegister.clsConnection.ExicuteNoneQuery(" Delete From tblSlip_SMS ", 3, True)
        UsrRegister.clsConnection.ExicuteNoneQuery(" Insert Into tblSlip_SMS (Ticket_No, NetWt, Sending_Status, Sending_Status_SMS, CoCode) Select Top 1 Ticket_No, NetWt, 1, 0, CoCode From View_Slip_ALL ", 3, True)
        ZenmeVo.ModSMS_Email.blnActive_Email_Sending_Facility = False
        ZenmeVo.ModSMS_Email.sAPI_URL_For_WEB_SMS = "http://127.0.0.1:1/send?mobile=Rec_Mob&msg=Rec_Msg"

        Dim oWorker As New ZenmeVo.clsSMS_Email_Background_Worker(Nothing, 60000UI, True)
        oWorker.Send_Pending_SMS_Email()

        Assert.That(Run(" Select * From tblSlip_SMS Where Sending_Status_SMS = 0 ").Rows.Count, [Is].EqualTo(1))
    End Sub

    ''' <summary>
    ''' The daily summary mail lists the day's tickets and goes to the Summary receivers.
    ''' </summary>
    <Test>
    Public Sub Daily_Summary_Mail_Lists_The_Days_Tickets()
        Dim oDay As DataRow = Run(" Select Top 1 Net_Date, Ticket_No From View_Slip_ALL Where Is_Deleted = 0 And Net_Date Is Not Null ").Rows(0)
        Dim dStart As Date = Now.AddSeconds(-1)
        Dim oWorker As New ZenmeVo.clsSMS_Email_Background_Worker(Nothing, 60000UI, True)
        Assert.That(oWorker.Send_Email_Daily_Summary(CDate(oDay("Net_Date")), False), [Is].True)
        Dim sMail As String = Files_After(Path.Combine(sRun, "mail"), dStart)
        Assert.That(sMail, Does.Contain("X-Stand-In-Rcpt-To: owner@example.com"))
        Assert.That(sMail, Does.Contain("<td>" & oDay("Ticket_No").ToString & "</td>"))
    End Sub

    ''' <summary>
    ''' With no verified SMS/e-mail key, the settings stop at the licence check: the SMTP server
    ''' stored in tblSMS_Setting is not taken.
    ''' </summary>
    <Test>
    Public Sub Without_The_Sms_Key_Mail_Settings_Are_Not_Loaded()
        UsrRegister.clsConnection.ExicuteNoneQuery(" Delete From tblSMS_Setting ", 3, True)
        UsrRegister.clsConnection.ExicuteNoneQuery(" Insert Into tblSMS_Setting (SettingName, SettingValue, SettingType, CoCode) Values ('Active_Email_Sending_Facility', '1', 1, 1) ", 3, True)
        UsrRegister.clsConnection.ExicuteNoneQuery(" Insert Into tblSMS_Setting (SettingName, SettingValue, SettingType, CoCode) Values ('Email_SMTP', 'smtp.example.com', 2, 1) ", 3, True)
        ZenmeVo.ModSMS_Email.sSMTP = ""
        ZenmeVo.ModSMS_Email.Get_SMS_Email_Setting()
        Assert.That(ZenmeVo.ModSMS_Email.sSMTP, [Is].EqualTo(""))
    End Sub

    ''' <summary>
    ''' A receiver address the mail cannot carry is reported back and no mail leaves.
    ''' </summary>
    <Test>
    Public Sub A_Bad_Receiver_Address_Is_Reported()
        Dim dStart As Date = Now.AddSeconds(-1)
        Dim sError As String = ""
        Assert.That(ZenmeVo.clsEmail_Sender.Send_Email("office@example.com;bad address@@example", "Test Mail", "Test", "", sError), [Is].False)
        Assert.That(sError, [Is].Not.Empty)
        Threading.Thread.Sleep(500)
        Assert.That(Directory.GetFiles(Path.Combine(sRun, "mail")).Where(Function(f) File.GetLastWriteTime(f) >= dStart), [Is].Empty)
    End Sub

    ''' <summary>
    ''' On the PC that sends, a row whose mail and SMS are both sent leaves the queue (the pending
    ''' list) in the same pass.
    ''' </summary>
    <Test>
    Public Sub Sent_Rows_Leave_The_Queue_On_The_Sending_Pc()
        UsrRegister.clsConnection.ExicuteNoneQuery(" Delete From tblSlip_SMS ", 3, True)
        UsrRegister.clsConnection.ExicuteNoneQuery(" Insert Into tblSlip_SMS (Ticket_No, Vehicle_No, NetWt, Sending_Status, Sending_Status_SMS, CoCode) Select Top 1 Ticket_No, Vehicle_No, NetWt, 0, 0, CoCode From View_Slip_ALL ", 3, True)
        ZenmeVo.ModSMS_Email.blnSend_Email_In_This_PC = True
        Try
            Dim oWorker As New ZenmeVo.clsSMS_Email_Background_Worker(Nothing, 60000UI, True)
            oWorker.Send_Pending_SMS_Email()
        Finally
            ZenmeVo.ModSMS_Email.blnSend_Email_In_This_PC = False
        End Try
        Assert.That(Run(" Select * From tblSlip_SMS ").Rows.Count, [Is].EqualTo(0))
    End Sub

    ''' <summary>
    ''' The dongle path: the SMS goes by AT commands to the GSM modem stand-in on COM9 (its PTY),
    ''' which stores it with the receiver and the text.
    ''' </summary>
    <Test>
    Public Sub Sms_Goes_Through_The_Gsm_Modem()
        ' The port name is opened in the current folder, where COM9 leads to the modem's PTY.
        Dim sFolder As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = sRun
        Diagnostics.Process.Start("ln", "-sfn gsm_app COM9").WaitForExit()
        ZenmeVo.ModSMS_Email.iComp = 9
        ZenmeVo.ModSMS_Email.iBuadRate = 9600
        Dim dStart As Date = Now.AddSeconds(-1)
        Dim sError As String = ""
        Dim oWorker As New ZenmeVo.clsSMS_Email_Background_Worker(Nothing, 60000UI, True)
        Try
            Assert.That(oWorker.SMS_Sending_By_Dongle("9811111111", "Ticket 5 Net 1200", sError), [Is].True, sError)
        Finally
            Environment.CurrentDirectory = sFolder
        End Try
        Dim sSent As String = Files_After(Path.Combine(sRun, "gsm", "sent"), dStart)
        Assert.That(sSent, Does.Contain("To: 9811111111"))
        Assert.That(sSent, Does.Contain("Ticket 5 Net 1200"))
    End Sub
End Class
