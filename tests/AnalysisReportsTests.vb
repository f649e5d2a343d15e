Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms
Imports ZenmeVo

''' <summary>
''' Analysis reports (FrmAnalysisReports) and SAP export (FrmExportSAPData). The report
''' form is run from the point after its licence check: Load is not called, the routines it runs
''' after Check_License_On_Today_Date are. The fixture's own database on the SQL Server stand-in
''' (server from IniAsset.xml) gets the program's schema (ModDataBase) and five tickets, one a day
''' from 1 to 5 January 2024. Message boxes are counted and closed by a timer.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class AnalysisReportsTests
    ''' <summary>
    ''' Temporary folder named after the fixture's database; it holds the Reports folder and every
    ''' exported file, and is deleted after the last test.
    ''' </summary>
    Private sDir As String
    ''' <summary>
    ''' Count of message boxes the timer has closed since the last SetUp; a test that expects no
    ''' dialog asserts that this is still zero.
    ''' </summary>
    Private iMsgBoxes As Integer
    ''' <summary>
    ''' Ticket number of the 1 January slip, read back from the database. Tests address day d's
    ''' ticket as iFirst_Ticket + d - 1, so the slips must be numbered one after another.
    ''' </summary>
    Private iFirst_Ticket As Integer
    ''' <summary>
    ''' A new report form is built for each test in SetUp and disposed in TearDown; CallPrivate,
    ''' Ctl, GetField and SetField all act on this instance.
    ''' </summary>
    Private frm As FrmAnalysisReports
    ''' <summary>
    ''' Timer that runs on the test's STA thread. A modal message box pumps messages, so the timer's
    ''' ticks still reach Close_Message_Boxes while the box blocks the code under test.
    ''' </summary>
    Private tmr As Timer
    ''' <summary>
    ''' When True, Close_Message_Boxes clicks a box's Yes button instead of closing it. A test sets
    ''' it only around a confirmation and resets it in Finally.
    ''' </summary>
    Private blnAnswer_Yes As Boolean

    <OneTimeSetUp>
    Public Sub Database_With_Five_Tickets()
        ' Eight hex characters of a new GUID give each run its own database name and temp folder,
        ' so runs do not share tickets.
        Dim sDataBase As String = "WB_Rep_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        sDir = Path.Combine(Path.GetTempPath(), sDataBase)
        Directory.CreateDirectory(Path.Combine(sDir, "Reports"))
        ' What My.Application's Startup sets before any form of the program.
        UsrRegister.ModVariable.blnLic_Function_Called_From_Software = True
        ' Both setting paths point at the temp folder, so settings read or written during the
        ' tests stay inside it.
        UsrRegister.ModVariable.Setting_Folder_Path = sDir
        UsrRegister.ModVariable.Setting_Folder_Path_Dev = sDir
        UsrRegister.ModVariable.sSection_Name = "WB_2_11"
        UsrRegister.ModVariable.sSection_Name_DEV = "WB_2_11"
        UsrRegister.ModVariable.CoCode = 1
        UsrRegister.ModVariable.YearID = 1
        UsrRegister.ModVariable.UserID = 1
        Create_Database(sDataBase)
    End Sub

    ''' <summary>What ModLoad.Load_Starter does for SQL Server, then the tickets.</summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Private Sub Create_Database(ByVal sDataBase As String)
        ' Server name, user, password and mode come from the IniAsset.xml copied beside the test
        ' assembly.
        Dim oIni As New UsrRegister.clsIniFile
        oIni.iniFileRead(Path.Combine(TestContext.CurrentContext.TestDirectory, "IniAsset.xml"))
        ' SQL Server date and time literals are wrapped in single quotes, so the queries the form
        ' builds read '2024/01/02' as a date.
        ModVariable.DFStart = "'" : ModVariable.DFEnd = "'" : ModVariable.DFTStart = "'" : ModVariable.DFTEnd = "'"
        ' Booleans are written into SQL as 1 and 0.
        UsrRegister.ModVariable.TrueValue = "1" : UsrRegister.ModVariable.FalseValue = "0"
        UsrRegister.ModVariable.pDataBase_Type = UsrRegister.clsConnection.DataBase_Type.SQL_Server
        With ModMain.clsComp
            .pDataBase_Type = "0" : .pSqlServerNm = oIni.Server_Name : .pSqlUserNm = oIni.User_Name : .pSqlPass = oIni.Password
            .pMode = CInt(oIni.Mode) : .pSqlMainDbNm = sDataBase : .pSqlCompDbNm = sDataBase : .pCompNm = "Test Company"
            ' The server is first reached through the Master database, so a missing server fails
            ' here with a clear message rather than at CreateDataBase.
            Assert.That(ModDataBase.CheckServerExist(.pSqlServerNm, .pSqlUserNm, .pSqlPass, "Master", .pMode), [Is].True, "SQL Server stand-in")
            Assert.That(ModDataBase.CreateDataBase(.pSqlServerNm, .pSqlUserNm, .pSqlPass, sDataBase, .pMode), [Is].True)
            ' The connection string points at the new database. ConStrComp gets the same string
            ' just below, so the main tables and the company tables live in one database.
            UsrRegister.clsConnection.ConStrSys = UsrRegister.clsConnection.GetConnectionString(.pSqlServerNm, .pSqlUserNm, .pSqlPass, sDataBase, .pMode)
        End With
        UsrRegister.clsConnection.ConStrComp = UsrRegister.clsConnection.ConStrSys
        ' The schema is built in this order: the main tables, the company tables, then the default
        ' rows for company 1 and year 1, and only then the labels read from them.
        ModDataBase.CreateMainDataBaseTable()
        ModDataBase.CreateCompanyDataBaseTable()
        ModDataBase.InsertDefaultValue(1, 1)
        ModField_Label.Get_Lable_Text()
        ' Two parties are inserted whose names match the Party_Name written on the slips, so both
        ' the party combo and the checked party list can find them.
        Execute("Insert Into tblParty_Master (Party_Code, Party_Name) Values (1, 'Party A')")
        Execute("Insert Into tblParty_Master (Party_Code, Party_Name) Values (2, 'Party B')")
        ' Worked numbers for days 2 to 4: gross 10200 + 10300 + 10400 = 30900, tare 4002 + 4003 +
        ' 4004 = 12009, and net 6198 + 6297 + 6396 = 18891. The tests' totals rest on these
        ' values.
        For i As Integer = 1 To 5
            ' Gross 10100..10500, tare 4001..4005, net = gross - tare; party A on odd days.
            Execute(String.Format("Insert Into tblSlip (Vehicle_No, Party_Name, Item_Name, GrossWt, TareWt, NetWt, GrossDate, GrossTime, TareDate, TareTime, Net_Date, " &
                                  "Is_Deleted, CoCode, YearID, UserID, Op1, EntryDate, Wb_Id) Values ('GJ01 {0}', 'Party {1}', 'Sand', {2}, {3}, {4}, '2024/01/0{0}', '10:00:00', " &
                                  "'2024/01/0{0}', '11:00:00', '2024/01/0{0}', 0, 1, 1, 1, 1, '2024/01/0{0}', 'WB1')", i, IIf(i Mod 2 = 1, "A", "B"), 10000 + i * 100, 4000 + i, 6000 + i * 99))
        Next
        ' Ticket numbers are not inserted but assigned by the database, so the first one is read
        ' back here.
        iFirst_Ticket = CInt(Scalar("Select Min(Ticket_No) From tblSlip"))
        ' ReportPath ends with a separator because the report file name is appended to it
        ' directly.
        ModVariable.ReportPath = Path.Combine(sDir, "Reports") & Path.DirectorySeparatorChar
        ' The stand-in renderer cannot read a Crystal template; it needs the file to exist.
        File.WriteAllText(ModVariable.ReportPath & "Rpt_Slip_Register.rpt", "")
    End Sub

    <OneTimeTearDown>
    Public Sub Remove_Files()
        ' An IOException, such as a file still held open, is swallowed so that clean-up cannot
        ' fail the run.
        Try
            Directory.Delete(sDir, True)
        Catch ex As IOException
        End Try
    End Sub

    ''' <summary>A new form with what its Load runs after the licence check.</summary>
    <SetUp>
    Public Sub Form_After_Licence_Check()
        ' Reset per test so each assertion on iMsgBoxes counts only that test's dialogs.
        iMsgBoxes = 0
        ' The timer is started before the form is created, so any message box raised while the
        ' form is built is also closed.
        tmr = New Timer With {.Interval = 300}
        AddHandler tmr.Tick, Sub() Close_Message_Boxes()
        tmr.Start()
        frm = New FrmAnalysisReports()
        ' These steps are the ones Load runs after the licence check, called in the same order.
        ' FillComboBox comes after Create_TreeView, and the report field settings are read last.
        CallPrivate("Set_Lable_Text")
        CallPrivate("Create_TreeView")
        CallPrivate("FillComboBox")
        CallPrivate("Get_Report_Field_Setting_Value")
        UsrRegister.clsConnection.FillCombo_New(Ctl("cmbWB_Type"), "tblWB", "WB_Name", "WB_Code", "", 3, False, True, "")
        ' "ALL" is chosen as the weighbridge, so filters do not narrow by weighbridge.
        Ctl("cmbWB_Type").Text = "ALL"
    End Sub

    <TearDown>
    Public Sub Close_Form()
        ' The timer is disposed first so it cannot tick against a form that is being torn down.
        tmr.Dispose()
        ' ShowReport opens FrmReport_Viewer as a separate form, so any viewer left open is closed
        ' here. ToList copies OpenForms before closing, since closing changes that collection.
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) TypeOf x Is FrmReport_Viewer).ToList()
            f.Close()
        Next
        frm.Dispose()
    End Sub

    <Test>
    Public Sub Slip_Register_For_A_Date_Range_Shows_Exactly_Its_Tickets_With_Totals()
        ' Days 2 to 4 select the tickets iFirst_Ticket + 1 to + 3.
        Select_Report("Slip Register")
        Date_Range(2, 4)
        Assert.That(CallPrivate("ShowReport"), [Is].True)
        ' Single fails the test if ShowReport opened no viewer or more than one.
        Dim frmView As FrmReport_Viewer = Application.OpenForms.OfType(Of FrmReport_Viewer)().Single()
        Dim dt As DataTable = CallPrivate("Get_Report_Data")
        ' The report data holds exactly the tickets of days 2, 3 and 4, in ascending order.
        Assert.That(dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("Ticket_No"))).ToArray(), [Is].EqualTo({iFirst_Ticket + 1, iFirst_Ticket + 2, iFirst_Ticket + 3}))
        Assert.That(CDbl(dt.Compute("Sum(GrossWt)", "")), [Is].EqualTo(30900))
        Assert.That(CDbl(dt.Compute("Sum(NetWt)", "")), [Is].EqualTo(18891))
        Assert.That(frmView.CrystalReportViewer1.ReportSource, [Is].InstanceOf(Of CrystalDecisions.CrystalReports.Engine.ReportDocument))
        Assert.That(iMsgBoxes, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub Slip_Register_Exports_Its_Tickets_And_Totals_To_Csv()
        Select_Report("Slip Register")
        Date_Range(2, 4)
        Dim sFile As String = Path.Combine(sDir, "register.csv")
        ' The CSV export takes the query built from the current filters, not the query of the
        ' report on screen.
        Assert.That(CallPrivate("Exports_In_CSV", CallPrivate("Get_Query_With_Filter"), sFile), [Is].True)
        Dim sLines() As String = File.ReadAllLines(sFile)
        ' Each data line begins with its ticket number followed by ", "; the lines for days 2 to 4
        ' appear once each.
        Assert.That(sLines.Count(Function(s) s.StartsWith((iFirst_Ticket + 1).ToString & ", ") Or s.StartsWith((iFirst_Ticket + 2).ToString & ", ") Or s.StartsWith((iFirst_Ticket + 3).ToString & ", ")), [Is].EqualTo(3))
        Assert.That(sLines.Any(Function(s) s.StartsWith(iFirst_Ticket.ToString & ", ") Or s.StartsWith((iFirst_Ticket + 4).ToString & ", ")), [Is].False)
        ' The Total line carries gross 30900, tare 12009 and net 18891, with or without two
        ' decimals.
        Assert.That(sLines, Has.Some.Matches("^Total, 30900(\.00)?, 12009(\.00)?, 18891(\.00)?$"))
        Assert.That(sLines, Has.Member("No Of Count, 3"))
    End Sub

    <Test>
    Public Sub Slip_Register_Exports_Its_Tickets_And_Totals_To_Xls()
        Select_Report("Slip Register")
        Date_Range(2, 4)
        Dim sFile As String = Path.Combine(sDir, "register.xls")
        ' The same filtered query is exported to a binary .xls file, which NPOI's HSSFWorkbook
        ' reads back below.
        Assert.That(CallPrivate("Export_In_Excel", CallPrivate("Get_Query_With_Filter"), sFile), [Is].True)
        Using fs As New FileStream(sFile, FileMode.Open)
            Dim oSheet As NPOI.SS.UserModel.ISheet = New NPOI.HSSF.UserModel.HSSFWorkbook(fs).GetSheetAt(0)
            ' Rows 1 to 3 company, heading, blank; row 4 the column names; data from row 5.
            Assert.That(oSheet.GetRow(3).GetCell(0).StringCellValue, [Is].EqualTo("Ticket_No"))
            For i As Integer = 0 To 2
                ' Sheet row 5 (index 4) holds iFirst_Ticket + 1, and the next two rows follow on.
                Assert.That(oSheet.GetRow(4 + i).GetCell(0).NumericCellValue, [Is].EqualTo(iFirst_Ticket + 1 + i))
            Next
            ' Index 9 holds the Total line, with net 18891 in its fourth cell; index 10 holds the
            ' count of 3 in its second cell.
            Assert.That(oSheet.GetRow(9).GetCell(0).StringCellValue, [Is].EqualTo("Total"))
            Assert.That(oSheet.GetRow(9).GetCell(3).NumericCellValue, [Is].EqualTo(18891))
            Assert.That(oSheet.GetRow(10).GetCell(1).NumericCellValue, [Is].EqualTo(3))
        End Using
    End Sub

    ''' <summary>The IMS xls export format: an .xls workbook when xlsx is not asked for.</summary>
    <Test>
    Public Sub Ims_Xls_Export_Writes_An_Xls_Workbook()
        Dim sFile As String = Path.Combine(sDir, "ims.xls")
        ' An .xls workbook is read back with HSSF, starting with the header row and then the
        ' lowest ticket first.
        Assert.That(New clsNPOI_Excel_Export().NPOI_Excel_Export("Select A.Ticket_No From View_Slip_ALL A Order By A.Ticket_No", sFile, False, False, False), [Is].True)
        Using fs As New FileStream(sFile, FileMode.Open)
            Dim oSheet As NPOI.SS.UserModel.ISheet = New NPOI.HSSF.UserModel.HSSFWorkbook(fs).GetSheetAt(0)
            Assert.That(oSheet.GetRow(0).GetCell(0).ToString(), [Is].EqualTo("Ticket_No"))
            Assert.That(oSheet.GetRow(1).GetCell(0).ToString(), [Is].EqualTo(iFirst_Ticket.ToString))
        End Using
    End Sub

    <Test>
    Public Sub Party_And_Ticket_Range_Filters_Narrow_The_Register()
        Select_Report("Slip Register")
        ' The full range, days 1 to 5, is used so that only the party and ticket filters narrow
        ' the result.
        Date_Range(1, 5)
        CType(Ctl("cmbParty_Name"), ComboBox).Text = "Party A"
        Ctl("txtFromSlipNo").Text = (iFirst_Ticket + 1).ToString
        ' Tickets + 1 to + 4 are days 2 to 5, and Party A is on the odd days 3 and 5, which leaves
        ' iFirst_Ticket + 2 and + 4.
        Ctl("txtToSlipNo").Text = (iFirst_Ticket + 4).ToString
        Dim dt As DataTable = Query(CallPrivate("Get_Query_With_Filter"))
        Assert.That(dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("Ticket_No"))).ToArray(), [Is].EqualTo({iFirst_Ticket + 2, iFirst_Ticket + 4}))
    End Sub

    <Test>
    Public Sub Multi_Weight_Register_By_Entry_Date_Keeps_The_Last_Days_Tickets()
        ' Day 4's ticket is given a time in the afternoon, so a date-only upper bound of 4 January
        ' would leave it out if the time part were compared.
        Execute("Update tblSlip Set EntryDate = '2024/01/04 15:30:00' Where Ticket_No = " & (iFirst_Ticket + 3))
        Try
            Select_Report(GetField("Rep_Multi_Wt_Slip_Register_Report"))
            Date_Range(2, 4)
            ' Item 3 of the date type combo is the entry-date filter this test is named for.
            CType(Ctl("cmbDate_type"), ComboBox).SelectedIndex = 3
            Dim dt As DataTable = Query(CallPrivate("Get_Query_With_Filter"))
            Assert.That(dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("Ticket_No"))).ToArray(), [Is].EqualTo({iFirst_Ticket + 1, iFirst_Ticket + 2, iFirst_Ticket + 3}))
        Finally
            ' The plain date is put back in Finally so that the other tests still see five
            ' midnight entry dates.
            Execute("Update tblSlip Set EntryDate = '2024/01/04' Where Ticket_No = " & (iFirst_Ticket + 3))
        End Try
    End Sub

    <Test>
    Public Sub Checked_Party_List_Filled_From_Slips_Filters_By_Party_Name()
        ' The list filled from the slips holds Party_Name first and Party_code second.
        SetField("blnActive_Report_Filter_Fill_From_Slip_Entry", True)
        CallPrivate("FillComboBox")
        Select_Report("Slip Register")
        Date_Range(1, 5)
        Dim lst As CheckedListBox = Ctl("Lst_Party")
        ' The item is found by its shown text, because the list holds the name and the code as a
        ' pair.
        Dim iB As Integer = Enumerable.Range(0, lst.Items.Count).First(Function(i) lst.GetItemText(lst.Items(i)) = "Party B")
        lst.SetItemChecked(iB, True)
        Dim dt As DataTable = Query(CallPrivate("Get_Query_With_Filter"))
        ' Party B is on days 2 and 4, which are tickets + 1 and + 3.
        Assert.That(dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("Ticket_No"))).ToArray(), [Is].EqualTo({iFirst_Ticket + 1, iFirst_Ticket + 3}))
    End Sub

    <Test>
    Public Sub Item_Summary_Sums_The_Tickets_In_Range()
        ' The report name is read from the form's own field, so the test follows whatever text
        ' that field holds.
        Select_Report(GetField("Rep_Item_Wise_Summary"))
        Date_Range(2, 4)
        Dim dt As DataTable = CallPrivate("Get_Report_Data")
        ' All three tickets are Sand, so they fold into one row with 3 tickets and a net of 18891.
        Assert.That(dt.Rows.Count, [Is].EqualTo(1))
        Assert.That(CInt(dt.Rows(0)("No_Of_Ticket")), [Is].EqualTo(3))
        Assert.That(CDbl(dt.Rows(0)("NetWt")), [Is].EqualTo(18891))
    End Sub

    <Test>
    Public Sub Report_Rights_Leave_The_User_Only_His_Reports()
        ' Every right is removed first, so only the single inserted row can decide what the tree
        ' keeps.
        Execute("Delete From tblUser_Report_Right")
        Execute("Insert Into tblUser_Report_Right (User_Report_Right_Code, User_Code, Reports_Name, Parent_Reports, CoCode, YearID, UserID) Values (1, 1, 'Slip Register', 'Register Reports', 1, 1, 1)")
        ' The flag is reset in Finally so that later tests build their trees without rights
        ' filtering.
        ModVariable.bln_Is_Reports_Require = True
        Try
            CallPrivate("Set_Reports_Right")
        Finally
            ModVariable.bln_Is_Reports_Require = False
        End Try
        Dim trv As TreeView = Ctl("TrvReports")
        ' Only the parent of the granted report is left at the top level, with only that report
        ' under it.
        Assert.That(trv.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text), [Is].EqualTo({"Register Reports"}))
        Assert.That(trv.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text), [Is].EqualTo({"Slip Register"}))
    End Sub

    <Test>
    Public Sub SAP_Export_By_Ticket_Range_Writes_Those_Tickets_To_Csv()
        Dim sap As New FrmExportSAPData()
        Try
            ' Load is run by calling the form's own handler with the form as sender, without
            ' showing the form.
            Run_Private(sap, "FrmExportSAPData_Load", sap, EventArgs.Empty)
            CType(sap.Controls.Find("ops_Serial_No", True)(0), RadioButton).Checked = True
            ' Tickets + 1 to + 2 are days 2 and 3.
            sap.Controls.Find("txtFrom_No", True)(0).Text = (iFirst_Ticket + 1).ToString
            sap.Controls.Find("txtTo_No", True)(0).Text = (iFirst_Ticket + 2).ToString
            Dim sFile As String = Path.Combine(sDir, "sap.csv")
            sap.Controls.Find("txtFilePath", True)(0).Text = sFile
            ' The field list passed to the export is the text of lblField, which Load filled.
            Assert.That(Run_Private(sap, "Exports_In_CSV", sap.Controls.Find("lblField", True)(0).Text), [Is].True)
            Dim sLines() As String = File.ReadAllLines(sFile)
            ' Three lines: a header and then the two tickets in the range.
            Assert.That(sLines.Length, [Is].EqualTo(3))
            Assert.That(sLines(1).StartsWith((iFirst_Ticket + 1).ToString & ", "), [Is].True)
            Assert.That(sLines(2).StartsWith((iFirst_Ticket + 2).ToString & ", "), [Is].True)
        Finally
            sap.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub SAP_Export_By_Date_Writes_Those_Tickets_To_Xls()
        Dim sap As New FrmExportSAPData()
        Try
            Run_Private(sap, "FrmExportSAPData_Load", sap, EventArgs.Empty)
            CType(sap.Controls.Find("ops_Date_Wise", True)(0), RadioButton).Checked = True
            ' 4 and 5 January are tickets + 3 and + 4. LastRowNum 2 means a header row followed by
            ' two data rows.
            CType(sap.Controls.Find("DtpFrom", True)(0), DateTimePicker).Value = New Date(2024, 1, 4)
            CType(sap.Controls.Find("DtpToDate", True)(0), DateTimePicker).Value = New Date(2024, 1, 5)
            Dim sFile As String = Path.Combine(sDir, "sap.xls")
            sap.Controls.Find("txtFilePath", True)(0).Text = sFile
            Assert.That(Run_Private(sap, "Export_In_Excel", sap.Controls.Find("lblField", True)(0).Text), [Is].True)
            Using fs As New FileStream(sFile, FileMode.Open)
                Dim oSheet As NPOI.SS.UserModel.ISheet = New NPOI.HSSF.UserModel.HSSFWorkbook(fs).GetSheetAt(0)
                Assert.That(oSheet.LastRowNum, [Is].EqualTo(2))
                Assert.That(oSheet.GetRow(1).GetCell(0).NumericCellValue, [Is].EqualTo(iFirst_Ticket + 3))
                Assert.That(oSheet.GetRow(2).GetCell(0).NumericCellValue, [Is].EqualTo(iFirst_Ticket + 4))
            End Using
        Finally
            sap.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub Query_Report_Is_Saved_Shown_With_Its_Date_Filter_And_Deleted()
        Dim q As New FrmQuery_Report()
        Try
            ' The form is shown because a control's Visible reports False while its form is
            ' hidden, and the assertion on DtpFrom depends on that.
            q.Show()
            Dim trv As TreeView = q.Controls.Find("TrvReports", True)(0)
            Dim Find_Text = Function(sName As String) q.Controls.Find(sName, True)(0)
            Find_Text("txtReport_Name").Text = "Net By Vehicle"
            Find_Text("txtQuery_String").Text = "Select A.Ticket_No, A.Vehicle_No, A.NetWt From View_Slip_ALL A"
            CType(Find_Text("chkIsDt"), CheckBox).Checked = True
            ' Saving adds the report under the first node of the tree, where it is then found by
            ' name.
            Run_Private(q, "btnSave_Report_Click", q, EventArgs.Empty)
            Dim node As TreeNode = trv.Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "Net By Vehicle")
            ' Selecting the saved report shows its query and its date filter.
            Find_Text("txtQuery_String").Text = ""
            CType(Find_Text("chkIsDt"), CheckBox).Checked = False
            ' Setting SelectedNode raises the tree's selection event, which fills the query text
            ' and shows the date pickers.
            trv.SelectedNode = node
            Assert.That(Find_Text("txtQuery_String").Text, [Is].EqualTo("Select A.Ticket_No, A.Vehicle_No, A.NetWt From View_Slip_ALL A"))
            Assert.That(Find_Text("DtpFrom").Visible, [Is].True)
            CType(Find_Text("DtpFrom"), DateTimePicker).Value = New Date(2024, 1, 2)
            CType(Find_Text("DtpToDate"), DateTimePicker).Value = New Date(2024, 1, 3)
            ' The saved query has no Where clause, so the filter from Get_Query_Fileter is
            ' appended after " Where ". Days 2 and 3 give tickets + 1 and + 2.
            Dim dt As DataTable = Query(Find_Text("txtQuery_String").Text & " Where " & CStr(Run_Private(q, "Get_Query_Fileter")))
            Assert.That(dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("Ticket_No"))).ToArray(), [Is].EqualTo({iFirst_Ticket + 1, iFirst_Ticket + 2}))
            ' Deleting it (answered Yes) takes it out of the table and the tree.
            blnAnswer_Yes = True
            ' The delete asks for confirmation; with blnAnswer_Yes set, the timer clicks Yes on
            ' that box.
            Run_Private(q, "btnDelete_Report_Click", q, EventArgs.Empty)
            Assert.That(CInt(Scalar("Select Count(*) From tblQuery_Report Where Report_Name = 'Net By Vehicle'")), [Is].EqualTo(0))
            Assert.That(trv.Nodes(0).Nodes.Count, [Is].EqualTo(0))
        Finally
            blnAnswer_Yes = False
            q.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub Query_Report_Xls_Export_Without_Header_Writes_The_Rows()
        Dim q As New FrmQuery_Report()
        Try
            ' The form is never shown here; its export is called directly.
            CType(q.Controls.Find("chkIsExport_Header", True)(0), CheckBox).Checked = False
            Dim sFile As String = Path.Combine(sDir, "query.xls")
            ' The query's order by Ticket_No makes the rows come out as iFirst_Ticket to + 4.
            Assert.That(Run_Private(q, "Export_In_Excel", "Select A.Ticket_No, A.NetWt From View_Slip_ALL A Order By A.Ticket_No", sFile), [Is].True)
            Using fs As New FileStream(sFile, FileMode.Open)
                Dim oSheet As NPOI.SS.UserModel.ISheet = New NPOI.HSSF.UserModel.HSSFWorkbook(fs).GetSheetAt(0)
                ' Row 1 the column names, the five tickets from row 2, then the total line.
                Assert.That(oSheet.GetRow(0).GetCell(0).ToString(), [Is].EqualTo("Ticket_No"))
                For i As Integer = 0 To 4
                    Assert.That(oSheet.GetRow(1 + i).GetCell(0).ToString(), [Is].EqualTo((iFirst_Ticket + i).ToString))
                Next
                Assert.That(oSheet.GetRow(6).GetCell(0).ToString(), [Does].StartWith("Total"))
            End Using
            ' A result of more than 32767 rows (the tickets joined with themselves: 4 x 5^6) is written whole.
            Dim sRows As String = "Select A.Vehicle_No From tblSlip A, tblSlip B, tblSlip C, tblSlip D, tblSlip E, tblSlip F, tblSlip G Where A.Ticket_No <> " & iFirst_Ticket
            Assert.That(Run_Private(q, "Export_In_Excel", sRows, sFile), [Is].True)
            Using fs As New FileStream(sFile, FileMode.Open)
                ' The row index asserted equals the 62500 rows.
                Assert.That(New NPOI.HSSF.UserModel.HSSFWorkbook(fs).GetSheetAt(0).LastRowNum, [Is].EqualTo(62500))
            End Using
        Finally
            q.Dispose()
        End Try
    End Sub

    ''' <summary>What selecting the report's node in the tree does (TrvReports_AfterSelect).</summary>
    Private Sub Select_Report(ByVal sName As String)
        ' The field is set before Visible_Is_Filter runs, because that routine shows the filters
        ' for whichever report the field names.
        SetField("sReportName", sName)
        CallPrivate("Visible_Is_Filter")
    End Sub

    Private Sub Date_Range(ByVal iFromDay As Integer, ByVal iToDay As Integer)
        ' Days are placed in January 2024 to match the slip dates, so only 1 to 31 are valid.
        Dim dtpFrom As DateTimePicker = Ctl("DtpFrom")
        dtpFrom.Value = New Date(2024, 1, iFromDay)
        ' The From picker's check box is ticked as well as given a value; the To picker only gets
        ' a value.
        dtpFrom.Checked = True
        CType(Ctl("DtpToDate"), DateTimePicker).Value = New Date(2024, 1, iToDay)
    End Sub

    Private Function Ctl(ByVal sName As String) As Control
        ' Find searches nested containers too; a name it does not find makes the index throw.
        Return frm.Controls.Find(sName, True)(0)
    End Function

    Private Function CallPrivate(ByVal sName As String, ParamArray args() As Object) As Object
        Return Run_Private(frm, sName, args)
    End Function

    Private Shared Function Run_Private(ByVal oForm As Object, ByVal sName As String, ParamArray args() As Object) As Object
        ' Only non-public instance methods are looked up. A wrong name leaves GetMethod with
        ' Nothing, and any exception raised in the method arrives wrapped in a
        ' TargetInvocationException.
        Return oForm.GetType().GetMethod(sName, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(oForm, args)
    End Function

    Private Function GetField(ByVal sName As String) As Object
        ' The field is read from the current frm, so each test sees only its own form's values.
        Return GetType(FrmAnalysisReports).GetField(sName, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm)
    End Function

    Private Sub SetField(ByVal sName As String, ByVal oValue As Object)
        GetType(FrmAnalysisReports).GetField(sName, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, oValue)
    End Sub

    Private Function Query(ByVal sQry As String) As DataTable
        Dim ds As New DataSet
        ' The rows come back in a table named "tbl" inside a new DataSet.
        Return UsrRegister.clsConnection.FillDataTable(sQry, "tbl", ds, 3, True).Tables("tbl")
    End Function

    Private Sub Close_Message_Boxes()
        ' Message box windows are picked out as forms whose type is declared inside MessageBox;
        ' ToList copies the list first, because closing a form changes OpenForms.
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().DeclaringType Is GetType(MessageBox)).ToList()
            iMsgBoxes += 1
            ' The button text is compared with its "&" removed, so an access-key marker does not
            ' hide the Yes button.
            Dim btnYes As Button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
            ' Without a Yes button, or when no Yes answer is wanted, the box is closed instead.
            If blnAnswer_Yes AndAlso btnYes IsNot Nothing Then btnYes.PerformClick() : Continue For
            f.Close()
        Next
    End Sub
End Class
