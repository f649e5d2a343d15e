Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports UsrRegister

''' <summary>
''' UsrRegister's own code. Weight frames reach clsComPort the way the program sends them:
''' OpenComPort with a tblComPort_Setup row, the indicator writing to a serial port (a socat PTY
''' pair) or to a TCP socket on 127.0.0.1, and the class's timer reading them into iNewWeigh.
''' Licence checks run on a clean Application_Info.ini (kernel32 stand-in) and must refuse.
''' The tests begin behind Check_Developer_License as the program does, with
''' blnLic_Function_Called_From_Software set. Message boxes are counted and closed by a timer.
''' Needs, as .ci/standins provides: the PTY modem-line stand-in loaded into the test process
''' (LD_PRELOAD=stubs/PtySerial/bin/libptyserial.so) and the SQL Server stand-in on 127.0.0.1
''' (port WB_SQL_PORT, else 14330) for the variable-length indicator.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class UsrRegisterTests
    Private sRoot As String
    Private iMsgBoxes As Integer

    <SetUp>
    Public Sub Clean_Settings()
        sRoot = Path.Combine(Path.GetTempPath(), "usrregister_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sRoot)
        ModVariable.Setting_Folder_Path = Path.Combine(sRoot, "ini")
        ModVariable.Setting_Folder_Path_Dev = Path.Combine(sRoot, "ini_dev")
        ModVariable.sSection_Name = "WB_Test"
        ModVariable.sSection_Name_DEV = "WB_Test_Dev"
        ModVariable.sMSG_Title = "UsrRegister Tests"
        ModVariable.blnLic_Function_Called_From_Software = True
        ModVariable.blnActive_Essay_Indicator = False
        ModLicense.iLicense_Type = 0
        ModLicense.sReg_Key_WB = ""
        iMsgBoxes = 0
    End Sub

    <TearDown>
    Public Sub Remove_Settings()
        ModVariable.blnLic_Function_Called_From_Software = True
        Directory.Delete(sRoot, True)
    End Sub

#Region "Weight frames"
    <Test>
    Public Sub Fixed_Length_Frames_Give_The_Last_Weight()
        ' Noise before the first STX is skipped; each 10-character frame overwrites the weight.
        Dim ds As DataSet = Setup_Row("STX", 10, 2, 7)
        Dim s As String = "x1" & Chr(2) & "+001250k" & vbCr & Chr(2) & "+001260k" & vbCr
        Assert.That(Serial_Weight(ds, s), [Is].EqualTo("1260.00"))
    End Sub

    <Test>
    Public Sub Minus_Sign_Makes_The_Weight_Negative()
        Dim ds As DataSet = Setup_Row("STX", 10, 2, 7)
        Assert.That(Serial_Weight(ds, Chr(2) & "-000350k" & vbCr), [Is].EqualTo("-350.00"))
    End Sub

    <Test>
    Public Sub Decimal_Point_Is_Set_From_The_Right()
        Dim ds As DataSet = Setup_Row("STX", 10, 2, 7)
        ds.Tables("tbl").Rows(0)("Is_Decimal_Point") = "True"
        ds.Tables("tbl").Rows(0)("Decimal_Point_In_String") = "2"
        ds.Tables("tbl").Rows(0)("sChar_Format") = "0.00"
        Assert.That(Serial_Weight(ds, Chr(2) & "+012345k" & vbCr), [Is].EqualTo("123.45"))
    End Sub

    <Test>
    Public Sub Decimal_Point_Reading_Keeps_Its_Value_Where_The_Decimal_Separator_Is_A_Comma()
        Dim ciOld As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Dim ds As DataSet = Setup_Row("STX", 10, 2, 7)
            ds.Tables("tbl").Rows(0)("Is_Decimal_Point") = "True"
            ds.Tables("tbl").Rows(0)("Decimal_Point_In_String") = "2"
            ds.Tables("tbl").Rows(0)("sChar_Format") = "0.00"
            Assert.That(Serial_Weight(ds, Chr(2) & "+012345k" & vbCr), [Is].EqualTo("123,45"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = ciOld
        End Try
    End Sub

    <Test>
    Public Sub Essay_Frames_Are_Read_Line_By_Line()
        ModVariable.blnActive_Essay_Indicator = True
        Dim ds As DataSet = Setup_Row("S", 10, 2, 7)
        Dim s As String = vbLf & "S+001234" & vbCr & vbLf & "S-000040" & vbCr & vbLf & "S+0009"
        Assert.That(Serial_Weight(ds, s), [Is].EqualTo("-40.00"))
    End Sub

    <Test>
    Public Sub Variable_Length_Frames_End_At_The_End_Char()
        ' The end character comes from tblComPort_Setup_Flexy, read through clsConnection from the
        ' SQL Server stand-in (stubs/SqlServer, port WB_SQL_PORT or 14330).
        Dim sDb As String = New_Test_Database()
        Try
            Assert.That(clsConnection.ExicuteNoneQuery("Create Table tblComPort_Setup_Flexy (Comp_Description nvarchar(50), End_Char nvarchar(20), Indicator_Type int)", 3, False), [Is].True)
            Dim cmd As New SqlClient.SqlCommand("Insert Into tblComPort_Setup_Flexy (Comp_Description, End_Char, Indicator_Type) Values (@Name, @End, @Type)")
            cmd.Parameters.AddWithValue("@Name", "Test Indicator")
            cmd.Parameters.AddWithValue("@End", "New_Cr")
            cmd.Parameters.AddWithValue("@Type", 0)
            Assert.That(clsConnection.Excute_SP(cmd, 3, False), [Is].True)

            Dim ds As DataSet = Setup_Row("STX", 10, 1, 7)
            ds.Tables("tbl").Rows(0)("Weighing_Type") = "1"
            Dim s As String = Chr(2) & "-1250" & vbCr & Chr(2) & "+980" & vbCr & Chr(2) & "+7"
            Assert.That(Serial_Weight(ds, s), [Is].EqualTo("980.00"))
        Finally
            clsConnection.ExicuteNoneQuery("Drop Database " & sDb, 1, False)
        End Try
    End Sub

    <Test>
    Public Sub Ethernet_Indicator_Frames_Give_The_Weight()
        Dim lsn As New TcpListener(IPAddress.Loopback, 0)
        lsn.Start()
        Try
            Dim ds As DataSet = Setup_Row("STX", 10, 2, 7)
            With ds.Tables("tbl").Rows(0)
                .Item("Indicator_Type") = "1"
                .Item("Indicator_IP") = "127.0.0.1"
                .Item("Indicator_Port") = CStr(CType(lsn.LocalEndpoint, IPEndPoint).Port)
            End With
            Dim com As New clsComPort()
            com.OpenComPort(ds, False)
            Using cli As TcpClient = lsn.AcceptTcpClient()
                Dim b As Byte() = Text.Encoding.ASCII.GetBytes(Chr(2) & "+000770k" & vbCr & Chr(2) & "+000780k" & vbCr)
                cli.GetStream().Write(b, 0, b.Length)
                Assert.That(Wait_Weight(com), [Is].EqualTo("780.00"))
            End Using
            com.ClosePort(False)
        Finally
            lsn.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' A tblComPort_Setup row as the program loads it ("tbl"); the timer polls every 50 ms.
    ''' </summary>
    Private Function Setup_Row(ByVal sStart_Char As String, ByVal iTotal_Len As Integer, ByVal iChar_From As Integer, ByVal iChar_Len As Integer) As DataSet
        Dim ds As New DataSet
        Dim t As DataTable = ds.Tables.Add("tbl")
        Dim v As New Dictionary(Of String, String) From {
            {"Port_Name", ""}, {"Buad_Rate", "9600"}, {"Data_Bit", "8"}, {"Parity", "0"}, {"StopBits", "1"},
            {"Flow_Control", "0"}, {"Dtr_Enable", "False"}, {"Char_Start_From", CStr(iChar_From)}, {"Char_Len", CStr(iChar_Len)},
            {"sChar_Format", ""}, {"Total_String_Len", CStr(iTotal_Len)}, {"Weighing_Type", "0"}, {"Is_Decimal_Point", "False"},
            {"Decimal_Point_In_String", "0"}, {"Is_Reverse_String", "False"}, {"Comp_Description", "Test Indicator"},
            {"TM_Interval", "50"}, {"Indicator_Type", "0"}, {"Indicator_IP", ""}, {"Indicator_Port", "0"},
            {"IsChar_Replace", "False"}, {"OldReplace_Char", ""}, {"NewReplace_char", ""}, {"IsQuery_Indicator", "False"},
            {"Start_Char", sStart_Char}}
        For Each k As String In v.Keys
            t.Columns.Add(k, GetType(String))
        Next
        Dim r As DataRow = t.NewRow()
        For Each k As String In v.Keys
            r(k) = v(k)
        Next
        t.Rows.Add(r)
        Return ds
    End Function

    ''' <summary>
    ''' Opens the indicator on one end of a PTY pair, writes sFrames to the other end as the
    ''' indicator would, and returns the weight the timer read.
    ''' </summary>
    Private Function Serial_Weight(ByVal ds As DataSet, ByVal sFrames As String) As String
        Dim sPort As String = Path.Combine(sRoot, "ttyWB"), sIndicator As String = Path.Combine(sRoot, "ttyIND")
        Dim psi As New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & sPort & " pty,raw,echo=0,link=" & sIndicator) With {.UseShellExecute = False}
        Using p As Process = Process.Start(psi)
            Try
                Dim t0 As Date = Now
                While Not (File.Exists(sPort) AndAlso File.Exists(sIndicator)) AndAlso (Now - t0).TotalSeconds < 10
                    Threading.Thread.Sleep(50)
                End While
                ds.Tables("tbl").Rows(0)("Port_Name") = sPort
                Dim com As New clsComPort()
                Closing_Boxes(Function()
                                  com.OpenComPort(ds, False)
                                  Return True
                              End Function)
                ' Mono opens a PTY only with the modem-line stand-in stubs/PtySerial loaded (LD_PRELOAD).
                Assert.That(com.IsOpen(), [Is].True, "port not open (a PTY needs LD_PRELOAD=stubs/PtySerial/bin/libptyserial.so)")
                Using fs As New FileStream(sIndicator, FileMode.Open, FileAccess.Write)
                    Dim b As Byte() = Text.Encoding.ASCII.GetBytes(sFrames)
                    fs.Write(b, 0, b.Length)
                    fs.Flush()
                    Serial_Weight = Wait_Weight(com)
                End Using
                com.ClosePort(False)
            Finally
                p.Kill()
                p.WaitForExit()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Pumps messages (the timer ticks) until a weight has been read, at most 5 seconds; message
    ''' boxes are counted and closed, and none may appear.
    ''' </summary>
    Private Function Wait_Weight(ByVal com As clsComPort) As String
        Dim t0 As Date = Now
        While com.iNewWeigh Is Nothing AndAlso (Now - t0).TotalSeconds < 5
            Application.DoEvents()
            Close_Message_Boxes()
            Threading.Thread.Sleep(20)
        End While
        Dim t1 As Date = Now
        While (Now - t1).TotalMilliseconds < 300
            Application.DoEvents()
            Close_Message_Boxes()
            Threading.Thread.Sleep(20)
        End While
        Assert.That(iMsgBoxes, [Is].EqualTo(0))
        Return com.iNewWeigh
    End Function
#End Region

#Region "Licence"
    <Test>
    Public Sub Main_Licence_Not_Verified_On_A_Clean_Ini()
        Assert.That(Closing_Boxes(Function() New clsVerify_Lic().Verify_Lic_Main()), [Is].False)
        Assert.That(iMsgBoxes, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub Serial_Key_Licence_Refuses_Without_A_Key()
        ModLicense.iLicense_Type = ModLicense.License_Type.Serial_Key_Licnese
        Assert.That(Closing_Boxes(Function() ModLicense.Check_License_On_Today_Date()), [Is].False)
        Assert.That(ModLicense.Check_Validity(), [Is].True)
        Assert.That(Closing_Boxes(Function() ModLicense.Check_Validity_New()), [Is].True)
        Assert.That(iMsgBoxes, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub Reg_Key_Licence_Refuses_Without_A_Key()
        ModLicense.iLicense_Type = ModLicense.License_Type.Reg_Key_Licnese
        ModVariable.sComp_Name = "Test Company"
        Assert.That(Closing_Boxes(Function() ModLicense.Check_License()), [Is].False)
        Assert.That(ModLicense.Check_Validity(), [Is].True)
        Assert.That(iMsgBoxes, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub Sms_Licence_Refuses_Without_A_Key()
        Assert.That(Closing_Boxes(Function() ModLicense.SMS_License_Checking_5_12("Check")), [Is].False)
        Assert.That(ModVariable.Is_SMS_License_Enable, [Is].False)
        Assert.That(iMsgBoxes, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub Library_Refuses_A_Caller_Without_Developer_Licence()
        ModVariable.blnLic_Function_Called_From_Software = False
        ' The key prompt is closed unanswered by the timer.
        Assert.Throws(Of UnauthorizedAccessException)(Sub() Closing_Boxes(Function() New clsComPort()))
        Assert.That(iMsgBoxes, [Is].EqualTo(1))
        Assert.That(ModVariable.blnLic_Function_Called_From_Software, [Is].False)
    End Sub
#End Region

#Region "Connection"
    <Test>
    Public Sub Sql_Server_Type_Runs_Through_The_SqlClient_Connector()
        ' No server listens on this port: the SQL Server connector's failure value (-1) comes back.
        Dim lsn As New TcpListener(IPAddress.Loopback, 0)
        lsn.Start()
        Dim iPort As Integer = CType(lsn.LocalEndpoint, IPEndPoint).Port
        lsn.Stop()
        ModVariable.pDataBase_Type = clsConnection.DataBase_Type.SQL_Server
        clsConnection.ConStrComp = "SERVER=127.0.0.1," & iPort & ";UID=sa;PWD=x;DATABASE=WeighingDB;Connect Timeout=2"
        Assert.That(clsConnection.RecordExist("Select Count(*) From tblSlip", 3, False), [Is].EqualTo(-1))
        Assert.That(clsConnection.FillDataSet("Select * From tblSlip", 3, False).Tables.Count, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub Code_To_Name_Gives_The_Default_For_A_Null_Value()
        ' As the slip entry reads a vehicle's tare weight, which may be empty.
        Dim sDb As String = New_Test_Database()
        Try
            Assert.That(clsConnection.ExicuteNoneQuery("Create Table tblVehicle (Vehicle_No nvarchar(50), TareWeight float)", 3, False), [Is].True)
            Assert.That(clsConnection.ExicuteNoneQuery("Insert Into tblVehicle (Vehicle_No, TareWeight) Values ('GJ01', NULL)", 3, False), [Is].True)
            Assert.That(clsConnection.GetCode2Name("Select TareWeight From tblVehicle Where Vehicle_No = 'GJ01'", 3, "0", False), [Is].EqualTo("0"))
        Finally
            clsConnection.ExicuteNoneQuery("Drop Database " & sDb, 1, False)
        End Try
    End Sub

    ' A new empty database on the SQL Server stand-in (port WB_SQL_PORT or 14330), made the
    ' library's company database; the caller drops it.
    Private Function New_Test_Database() As String
        Dim sPort As String = If(Environment.GetEnvironmentVariable("WB_SQL_PORT"), "14330")
        Dim sDb As String = "UsrRegister_Test_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ModVariable.pDataBase_Type = clsConnection.DataBase_Type.SQL_Server
        clsConnection.ConStrMaster = "Data Source=127.0.0.1," & sPort & ";Initial Catalog=master;User ID=sa;Password=x"
        clsConnection.ConStrComp = "Data Source=127.0.0.1," & sPort & ";Initial Catalog=" & sDb & ";User ID=sa;Password=x"
        Assert.That(clsConnection.ExicuteNoneQuery("Create Database " & sDb, 1, False), [Is].True, "SQL Server stand-in not reachable")
        Return sDb
    End Function
#End Region

#Region "User rights"
    <Test>
    Public Sub A_Right_Left_Empty_Is_No_Right_On_That_Screen()
        ' User 7 has every right on screen 201; on screen 202 only View, Add left empty.
        Dim t As New DataTable("tbl")
        For Each s As String In {"UsrRightUsrCode", "FormKey", "RightAdd", "RightEdit", "RightDelete", "RightView"}
            t.Columns.Add(s, If(s.StartsWith("Right"), GetType(Boolean), GetType(Integer)))
        Next
        t.Rows.Add(7, 201, True, True, True, True)
        t.Rows.Add(7, 202, DBNull.Value, False, False, True)
        ModVariable.iUserType = 1
        ModVariable.UserID = 7
        Dim usr As New clsUser With {.pDsUserRight = New DataView(t)}
        Closing_Boxes(Function()
                          usr.GetUserRight(201)
                          usr.GetUserRight(202)
                          Return True
                      End Function)
        Assert.That({ModVariable.RightAdd, ModVariable.RightEdit, ModVariable.RightDelete, ModVariable.RightView}, [Is].EqualTo({False, False, False, True}))
        Assert.That(iMsgBoxes, [Is].EqualTo(0))
    End Sub
#End Region

#Region "Raw printer"
    ' The default printer, as the DOS print uses it; the winspool stand-in spools to $WB_SPOOL_DIR.
    Private ReadOnly sPrinter As String = New LPrinter().PrinterName

    <Test>
    Public Sub Send_Reports_Whether_The_Printer_Took_The_Job()
        Dim sFile As String = Path.Combine(sRoot, "Print_Ticket.txt")
        File.WriteAllText(sFile, "Ticket 1" & vbCrLf)
        Assert.That(LPrinter.SendStringToPrinter(sPrinter, "Ticket 1" & vbCrLf), [Is].True)
        Assert.That(LPrinter.SendStringToPrinter("", "Ticket 1" & vbCrLf), [Is].False)
        ' A file another program holds open for reading is still sent.
        Using fs As New FileStream(sFile, FileMode.Open, FileAccess.Read, FileShare.Read)
            Assert.That(LPrinter.SendFileToPrinter(sPrinter, sFile), [Is].True)
        End Using
    End Sub

    <Test>
    Public Sub Printer_Opens_Again_After_A_Job_That_Could_Not_Start()
        ' The stand-in cannot start a job while its spool folder is a file.
        Dim sSpool As String = Environment.GetEnvironmentVariable("WB_SPOOL_DIR")
        Dim pr As New LPrinter
        File.WriteAllText(Path.Combine(sRoot, "spool"), "")
        Environment.SetEnvironmentVariable("WB_SPOOL_DIR", Path.Combine(sRoot, "spool"))
        Try
            Assert.That(pr.Open("Ticket 1"), [Is].False)
        Finally
            Environment.SetEnvironmentVariable("WB_SPOOL_DIR", sSpool)
        End Try
        Assert.That(pr.Open("Ticket 1"), [Is].True)
        Assert.That(pr.Close(), [Is].True)
    End Sub
#End Region

    ''' <summary>
    ''' Runs f while a timer on this thread closes (and counts) any message box or prompt it opens.
    ''' </summary>
    Private Function Closing_Boxes(Of T)(ByVal f As Func(Of T)) As T
        Using tmr As New Timer With {.Interval = 300}
            AddHandler tmr.Tick, Sub() Close_Message_Boxes()
            tmr.Start()
            Return f()
        End Using
    End Function

    Private Sub Close_Message_Boxes()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            iMsgBoxes += 1
            f.Close()
        Next
    End Sub
End Class
