Imports System.Diagnostics
Imports System.Drawing
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

''' <summary>
''' Net print layout (ZenmeVo.FrmNetPrintSetting) and ticket printing (ModNet_Printing,
''' ModDraft_Printing, ModFrx_Printing) through the program's own routines. Needs the
''' SQL Server stand-in
''' (stubs/SqlServer) on 127.0.0.1 with the program's own start (ProgramDb); CUPS running with
''' the cups-pdf queue as default printer writing to $WB_PDF_DIR (/tmp/wb_pdf); the winspool
''' stand-in writing raw jobs to $WB_SPOOL_DIR (/tmp/wb_spool); pdftotext (poppler-utils);
''' MONO_IOMAP=all. Message boxes are closed by a timer.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class PrintingTests
    Private Const iTicket As Integer = 7001
    Private ReadOnly sPdf_Dir As String = If(Environment.GetEnvironmentVariable("WB_PDF_DIR"), "/tmp/wb_pdf")
    Private ReadOnly sSpool_Dir As String = If(Environment.GetEnvironmentVariable("WB_SPOOL_DIR"), "/tmp/wb_spool")
    Private tmrMsg As Timer
    Private Shared blnDraft_Settings As Boolean

    ''' <summary>
    ''' The program calling its own library: the developer licence guard in the library's
    ''' constructors lets it through. Set before any program module is touched.
    ''' </summary>
    Public Sub New()
        UsrRegister.ModVariable.blnLic_Function_Called_From_Software = True
    End Sub

    <SetUp>
    Public Sub Stored_Ticket()
        tmrMsg = New Timer With {.Interval = 500}
        AddHandler tmrMsg.Tick, Sub() Close_Message_Boxes()
        tmrMsg.Start()
        ProgramDb.Start_Program_Database()
        If Not blnDraft_Settings Then
            ' The draft print reads its settings once per run, so they are stored before the first print.
            Dim CmdSet As New SqlClient.SqlCommand(" Delete From tblCompany_Setting Where SettingName = 'Dos_Print_Net_Wt' ; " &
                " Insert Into tblCompany_Setting (SettingName, SettingValue, SettingType, CoCode) Values ('Dos_Print_Net_Wt', '1', 2, @CoCode) ")
            CmdSet.Parameters.AddWithValue("@CoCode", UsrRegister.ModVariable.CoCode)
            UsrRegister.clsConnection.Excute_SP(CmdSet, 3, True)
            ZenmeVo.ModFunction.FillDsGlobalMaster()
            ' The field captions and visibility the draft prints come from the program's start.
            blnDraft_Settings = True
        End If
        Dim Cmd As New SqlClient.SqlCommand(" Delete From tblSlip Where Ticket_No = @Ticket_No ; " &
            " Insert Into tblSlip (Ticket_No, SlipCode, WeighType, Vehicle_No, Party_Name, Item_Name, GrossWt, TareWt, NetWt, " &
            " GrossDate, GrossTime, TareDate, TareTime, Weighment_No, No_Of_Copy, Is_Deleted, Charges, PaymentMode) " &
            " Values (@Ticket_No, @Ticket_No, 1, 'MH12AB1234', 'SHREE TRADERS', 'WHEAT', 24560, 9120, 15440, " &
            " '2024/03/05', '10:15:00', '2024/03/05', '11:40:00', 2, 0, 0, 150, 0) ")
        Cmd.Parameters.AddWithValue("@Ticket_No", iTicket)
        UsrRegister.clsConnection.Excute_SP(Cmd, 3, True)
        Print_Without_Asking()
    End Sub

    ''' <summary>
    ''' Straight to the printer, one copy, no duplicate label. The layout form reloads these from
    ''' the settings, so they are set again after it.
    ''' </summary>
    Private Shared Sub Print_Without_Asking()
        ZenmeVo.ModVariable.blnAskForSlipPrint = False
        ZenmeVo.ModVariable.blnAsk_To_User_For_Print_Another_Copy = False
        ZenmeVo.ModVariable.blnAsk_To_User_For_Print_1st_2nd_Wt_Copy = False
        ZenmeVo.ModVariable.blnAsk_To_User_For_Enter_No_Of_Print_Copy = False
        ZenmeVo.ModVariable.bln_Print_Duplicate_Lable_On_Re_Printing = False
    End Sub

    <TearDown>
    Public Sub Stop_Timer()
        tmrMsg.Dispose()
    End Sub

    Private Shared Sub Close_Message_Boxes()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not TypeOf f Is ZenmeVo.FrmNetPrintSetting Then f.Close()
        Next
    End Sub

    Private Shared Function Ctl(ByVal frm As Form, ByVal sName As String) As Control
        Return frm.Controls.Find(sName, True)(0)
    End Function

    Private Shared Sub Click(ByVal frm As Form, ByVal sHandler As String)
        frm.GetType().GetMethod(sHandler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {frm, EventArgs.Empty})
    End Sub

    ''' <summary>Opens the layout form, starts editing (default layout on first use), moves the
    ''' vehicle number and net weight fields and saves.</summary>
    Private Shared Sub Move_Fields_And_Save(ByVal pVehicle As Point, ByVal pNet As Point)
        Using frm As New ZenmeVo.FrmNetPrintSetting
            frm.Show()
            Click(frm, "btnOK_Click")
            Ctl(frm, "Vehicle_No").Location = pVehicle
            Ctl(frm, "Net_Weight").Location = pNet
            Click(frm, "btnSave_Edited_Click")
        End Using
        Print_Without_Asking()
    End Sub

#Region "Layout"
    <Test>
    Public Sub Moved_Fields_Are_Saved_And_Shown_Again()
        Move_Fields_And_Save(New Point(402, 301), New Point(203, 352))
        Using frm As New ZenmeVo.FrmNetPrintSetting
            frm.Show()
            Click(frm, "btnOK_Click")
            Assert.That(Ctl(frm, "Vehicle_No").Location, [Is].EqualTo(New Point(402, 301)))
            Assert.That(Ctl(frm, "Net_Weight").Location, [Is].EqualTo(New Point(203, 352)))
        End Using
    End Sub

    ''' <summary>A started timer that, once the print setting opened by the print is shown, does
    ''' actUser on it and closes it.</summary>
    Private Shared Function On_Setting_Form(ByVal actUser As Action(Of Form)) As Timer
        Dim tmrUser As New Timer With {.Interval = 300}
        Dim blnDone As Boolean = False
        ' A close while the form is still loading does not end the dialog, so it is made again on
        ' each tick until the form is gone.
        AddHandler tmrUser.Tick, Sub()
                                     For Each f As Form In Application.OpenForms.OfType(Of ZenmeVo.FrmNetPrintSetting)().ToList()
                                         If Not blnDone Then actUser(f) : blnDone = True
                                         f.Close()
                                     Next
                                 End Sub
        tmrUser.Start()
        Return tmrUser
    End Function

    ''' <summary>With no layout stored, the print setting opens (the user picks the ticket type
    ''' iTicket_Type, presses OK and closes it) and the default layout it writes is the one read.</summary>
    <TestCase(0)>
    <TestCase(1)>
    Public Sub First_Print_Without_A_Layout_Reads_The_Default_One(ByVal iTicket_Type As Integer)
        UsrRegister.clsConnection.ExicuteNoneQuery(" Delete From tblTicket_Net_Print_Setting ", 3, True)
        Dim fWidth As FieldInfo = GetType(ZenmeVo.ModNet_Printing).GetField("iWidth", BindingFlags.Static Or BindingFlags.NonPublic)
        fWidth.SetValue(Nothing, 0)
        Dim tmrOk As Timer = On_Setting_Form(Sub(f)
                                                 CType(Ctl(f, "cmbTicket_Type"), ComboBox).SelectedIndex = iTicket_Type
                                                 Click(f, "btnOK_Click")
                                             End Sub)
        ZenmeVo.ModNet_Printing.Fill_Net_Print_Data()
        tmrOk.Dispose()
        UsrRegister.clsConnection.ExicuteNoneQuery(" Update tblCompany_Setting Set SettingValue = '0' Where SettingName = 'Net_Print_Ticket_Type' ", 3, True)
        ZenmeVo.ModFunction.FillDsGlobalMaster()
        Print_Without_Asking()
        Assert.That(CInt(fWidth.GetValue(Nothing)), [Is].GreaterThan(0))
    End Sub

    ''' <summary>With no layout stored, the print setting that opened is closed without one; the
    ''' next print reads the layout written since (the setting's OK).</summary>
    <Test>
    Public Sub Print_After_The_Setting_Closed_Without_A_Layout_Reads_The_One_Written_Since()
        UsrRegister.clsConnection.ExicuteNoneQuery(" Delete From tblTicket_Net_Print_Setting ", 3, True)
        Dim tmrClose As Timer = On_Setting_Form(Sub(f)
                                                End Sub)
        ZenmeVo.ModNet_Printing.Fill_Net_Print_Data()
        tmrClose.Dispose()
        Using frm As New ZenmeVo.FrmNetPrintSetting
            frm.Show()
            Click(frm, "btnOK_Click")
        End Using
        Print_Without_Asking()
        Dim fWidth As FieldInfo = GetType(ZenmeVo.ModNet_Printing).GetField("iWidth", BindingFlags.Static Or BindingFlags.NonPublic)
        fWidth.SetValue(Nothing, 0)
        ZenmeVo.ModNet_Printing.Net_Printing(iTicket, "None", 0)
        Assert.That(CInt(fWidth.GetValue(Nothing)), [Is].GreaterThan(0))
    End Sub

    ''' <summary>A layout whose rows have no value in the flag sFlag (a column added to a table
    ''' stored before it) is shown with its fields where they were saved; iValue is put back.</summary>
    <TestCase("Is_Print_Entry_Date", 1)>
    <TestCase("Is_PrePrinted", 0)>
    <TestCase("IsTwo_Copy_In_One_Page", 0)>
    <TestCase("Is_Logo_Active", 0)>
    Public Sub Layout_Without_Flag_Is_Shown_As_Saved(ByVal sFlag As String, ByVal iValue As Integer)
        Move_Fields_And_Save(New Point(402, 301), New Point(203, 352))
        UsrRegister.clsConnection.ExicuteNoneQuery(" Update tblTicket_Net_Print_Setting Set " & sFlag & " = Null ", 3, True)
        Try
            Using frm As New ZenmeVo.FrmNetPrintSetting
                frm.Show()
                Assert.That(Ctl(frm, "Vehicle_No").Location, [Is].EqualTo(New Point(402, 301)))
            End Using
        Finally
            UsrRegister.clsConnection.ExicuteNoneQuery(" Update tblTicket_Net_Print_Setting Set " & sFlag & " = " & iValue & " Where " & sFlag & " Is Null ", 3, True)
            Print_Without_Asking()
        End Try
    End Sub

    ''' <summary>A layout whose rows have no value in the flag sFlag (a column added to a table
    ''' stored before it) is read for the print, up to its last setting, the font; iValue is put
    ''' back.</summary>
    <TestCase("Is_Print_Entry_Date", 1)>
    <TestCase("Is_PrePrinted", 0)>
    <TestCase("IsTwo_Copy_In_One_Page", 0)>
    <TestCase("Is_Logo_Active", 0)>
    Public Sub Print_Reads_A_Layout_Without_Flag(ByVal sFlag As String, ByVal iValue As Integer)
        Move_Fields_And_Save(New Point(402, 301), New Point(203, 352))
        UsrRegister.clsConnection.ExicuteNoneQuery(" Update tblTicket_Net_Print_Setting Set " & sFlag & " = Null ", 3, True)
        Try
            ZenmeVo.ModNet_Printing.sFont_Name = ""
            ZenmeVo.ModNet_Printing.Fill_Net_Print_Data()
            Assert.That(ZenmeVo.ModNet_Printing.sFont_Name, [Is].EqualTo("Courier New"))
        Finally
            UsrRegister.clsConnection.ExicuteNoneQuery(" Update tblTicket_Net_Print_Setting Set " & sFlag & " = " & iValue & " Where " & sFlag & " Is Null ", 3, True)
        End Try
    End Sub

    ''' <summary>The stored layout as the net print setting's export reads it.</summary>
    Private Shared Function Stored_Layout() As DataSet
        Return UsrRegister.clsConnection.FillDataTable(" Select * From tblTicket_Net_Print_Setting Order By Ticket_Type, Sr_No ", "Net_Print_Setting", New DataSet, 3, True)
    End Function

    ''' <summary>Writes dsFile as a layout file (Nothing: a file with no table, as the export writes
    ''' for an empty layout) and imports it in the net print setting, the day password typed and the
    ''' question answered Yes. Gives the messages shown.</summary>
    Private Function Import_Layout(ByVal dsFile As DataSet) As List(Of String)
        Dim sFile As String = Path.Combine(Application.StartupPath, "Net_Printing_Format_XML", "Test_Layout.Xml")
        Directory.CreateDirectory(Path.GetDirectoryName(sFile))
        If dsFile Is Nothing Then dsFile = New DataSet
        dsFile.WriteXml(sFile)
        Dim lMsg As New List(Of String)
        Dim tmrUser As New Timer With {.Interval = 100}
        AddHandler tmrUser.Tick, Sub()
                                     For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                         Dim fi As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                         If TypeOf f Is ZenmeVo.FrmAskPassword_Only Then
                                             Dim frmPass As ZenmeVo.FrmAskPassword_Only = CType(f, ZenmeVo.FrmAskPassword_Only)
                                             frmPass.txtPassword.Text = frmPass.sPassword
                                             frmPass.btnOK.PerformClick()
                                         ElseIf fi IsNot Nothing Then
                                             lMsg.Add(CStr(fi.GetValue(f)))
                                             Dim btnYes As Button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                                             If btnYes IsNot Nothing Then btnYes.PerformClick() Else f.Close()
                                         End If
                                     Next
                                 End Sub
        tmrMsg.Stop()
        tmrUser.Start()
        Using frm As New ZenmeVo.FrmNetPrintSetting
            frm.Show()
            CType(Ctl(frm, "LstFile_List"), ListBox).SelectedItem = "Test_Layout"
            Click(frm, "btnData_Import_From_XML_Click")
        End Using
        tmrUser.Dispose()
        tmrMsg.Start()
        File.Delete(sFile)
        Print_Without_Asking()
        Return lMsg
    End Function

    <Test>
    Public Sub Imported_Layout_File_Replaces_The_Stored_Layout()
        Move_Fields_And_Save(New Point(402, 301), New Point(203, 352))
        Dim dsFile As DataSet = Stored_Layout()
        Move_Fields_And_Save(New Point(302, 401), New Point(203, 352))
        Assert.That(Import_Layout(dsFile), Has.Member("Net Priting Setting Imported Succussfully.").And.None.Contains("Msg :-"))
        Using frm As New ZenmeVo.FrmNetPrintSetting
            frm.Show()
            Click(frm, "btnOK_Click")
            Assert.That(Ctl(frm, "Vehicle_No").Location, [Is].EqualTo(New Point(402, 301)))
        End Using
        Print_Without_Asking()
    End Sub

    ''' <summary>A layout file that cannot be imported whole (no table, as the export writes for an
    ''' empty layout; or its last row without a Sr_No) leaves the stored layout as it was.</summary>
    <TestCase(False)>
    <TestCase(True)>
    Public Sub Layout_File_Not_Imported_Whole_Leaves_The_Stored_Layout(ByVal blnRows As Boolean)
        Move_Fields_And_Save(New Point(402, 301), New Point(203, 352))
        Dim sStored As String = Stored_Layout().GetXml()
        Dim dsFile As DataSet = Nothing
        If blnRows Then
            dsFile = Stored_Layout()
            dsFile.Tables(0).Rows(dsFile.Tables(0).Rows.Count - 1).Item("Sr_No") = DBNull.Value
        End If
        Assert.That(Import_Layout(dsFile), Has.No.Member("Net Priting Setting Imported Succussfully."))
        Assert.That(Stored_Layout().GetXml(), [Is].EqualTo(sStored))
    End Sub
#End Region

#Region "Net print"
    ''' <summary>pdftotext -bbox: the box (in points) of the first word that ends in sWord.</summary>
    Private Shared Function Word_Box(ByVal sPdf As String, ByVal sWord As String) As RectangleF
        Dim p As Process = Process.Start(New ProcessStartInfo("pdftotext", "-bbox """ & sPdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim sOut As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Dim m As Match = Regex.Match(sOut, "xMin=""([\d.]+)"" yMin=""([\d.]+)"" xMax=""([\d.]+)"" yMax=""([\d.]+)"">[^<]*" & Regex.Escape(sWord) & "<")
        Assert.That(m.Success, [Is].True, sWord & " not printed in " & sPdf)
        Dim v() As Single = Enumerable.Range(1, 4).Select(Function(i) Single.Parse(m.Groups(i).Value, Globalization.CultureInfo.InvariantCulture)).ToArray()
        Return RectangleF.FromLTRB(v(0), v(1), v(2), v(3))
    End Function

    Private Function Next_Pdf(ByVal dtStart As DateTime) As String
        For i As Integer = 1 To 60
            If Directory.Exists(sPdf_Dir) Then
                Dim f As FileInfo = New DirectoryInfo(sPdf_Dir).GetFiles("*.pdf").Where(Function(x) x.LastWriteTime >= dtStart).OrderBy(Function(x) x.LastWriteTime).FirstOrDefault()
                If f IsNot Nothing AndAlso f.Length > 0 Then Threading.Thread.Sleep(500) : Return f.FullName
            End If
            Threading.Thread.Sleep(500)
        Next
        Assert.Fail("cups-pdf wrote no PDF to " & sPdf_Dir)
        Return Nothing
    End Function

    <Test>
    Public Sub Saved_Layout_Puts_Ticket_Values_On_The_Printed_Page()
        Move_Fields_And_Save(New Point(402, 301), New Point(203, 352))
        Dim dtStart As DateTime = Now.AddSeconds(-1)
        ZenmeVo.ModNet_Printing.Net_Printing(iTicket, "None", 0)
        Dim sPdf As String = Next_Pdf(dtStart)
        ' Layout units are 1/100 inch, PDF units 1/72 inch; the slip margin (Slip_Top/Left 5) is
        ' added to each field.
        Dim rVehicle As RectangleF = Word_Box(sPdf, "MH12AB1234")
        Assert.That(rVehicle.Top, [Is].InRange(306 * 0.72 - 2, (306 + 30) * 0.72))
        Assert.That(rVehicle.Left, [Is].InRange(407 * 0.72, 770 * 0.72))
        Dim rNet As RectangleF = Word_Box(sPdf, "15440")
        Assert.That(rNet.Top, [Is].InRange(357 * 0.72 - 2, (357 + 30) * 0.72))
        Assert.That(rNet.Left, [Is].InRange(208 * 0.72, (208 + 150) * 0.72))
    End Sub
#End Region

#Region "Draft print"
    Private Function Spool_Files() As List(Of String)
        If Not Directory.Exists(sSpool_Dir) Then Return New List(Of String)
        Return Directory.GetFiles(sSpool_Dir, "*.prn").ToList()
    End Function

    ''' <summary>The raw jobs the winspool stand-in wrote since lstBefore was taken, oldest first.</summary>
    Private Function Draft_Jobs(ByVal lstBefore As List(Of String)) As List(Of String)
        Return Spool_Files().Except(lstBefore).OrderBy(Function(x) File.GetLastWriteTime(x)).ThenBy(Function(x) x.Length).ThenBy(Function(x) x).
            Select(Function(x) File.ReadAllText(x, System.Text.Encoding.GetEncoding(28591))).ToList()
    End Function

    <Test>
    Public Sub Draft_Job_Holds_Ticket_Text_And_EscP_Codes()
        Dim lstBefore As List(Of String) = Spool_Files()
        ZenmeVo.ModDraft_Printing.Print_DosBase(iTicket, "None")
        Dim lstJobs As List(Of String) = Draft_Jobs(lstBefore)
        Assert.That(lstJobs.Count, [Is].EqualTo(1))
        ' Reset, draft quality and two reverse feeds come before the text.
        Assert.That(lstJobs(0), [Does].StartWith(Chr(27) & "@" & Chr(27) & "x" & Chr(0) & Chr(27) & "j" & Chr(216) & Chr(0)))
        Assert.That(lstJobs(0), [Does].Contain(":  " & iTicket))
        Assert.That(lstJobs(0), [Does].Contain("Vehicle_No  : MH12AB1234"))
        ' The net weight is printed double-width, right-aligned in 10 columns.
        Assert.That(lstJobs(0), [Does].Contain(Chr(27) & "W" & Chr(1) & "     15440" & Chr(27) & "W" & Chr(0) & " Kg."))
    End Sub

    <Test>
    Public Sub Reprint_Carries_The_Duplicate_Label()
        ZenmeVo.ModVariable.bln_Print_Duplicate_Lable_On_Re_Printing = True
        ZenmeVo.ModVariable.sLable_On_Duplicate_Print = "DUPLICATE COPY"
        Dim lstBefore As List(Of String) = Spool_Files()
        ZenmeVo.ModDraft_Printing.Print_DosBase(iTicket, "PRINT")
        Dim lstFirst As List(Of String) = Draft_Jobs(lstBefore)
        lstBefore = Spool_Files()
        ZenmeVo.ModDraft_Printing.Print_DosBase(iTicket, "PRINT")
        Dim lstSecond As List(Of String) = Draft_Jobs(lstBefore)
        Assert.That(lstFirst.Single(), [Does].Not.Contain("DUPLICATE COPY"))
        Assert.That(lstSecond.Single(), [Does].Contain("DUPLICATE COPY"))
    End Sub

    <TestCase(2, 3, 2)>
    <TestCase(1, 3, 3)>
    Public Sub Copies_Follow_The_Weighment(ByVal iWeighment_No As Integer, ByVal iFirst_Copies As Integer, ByVal iJobs As Integer)
        Dim Cmd As New SqlClient.SqlCommand(" Update tblSlip Set Weighment_No = @Weighment_No Where Ticket_No = @Ticket_No ")
        Cmd.Parameters.AddWithValue("@Weighment_No", iWeighment_No)
        Cmd.Parameters.AddWithValue("@Ticket_No", iTicket)
        UsrRegister.clsConnection.Excute_SP(Cmd, 3, True)
        ZenmeVo.ModVariable.blnAsk_To_User_For_Print_1st_2nd_Wt_Copy = True
        ZenmeVo.ModVariable.iFirst_Wt_Print_No_Of_Copy = iFirst_Copies
        ZenmeVo.ModVariable.iSecond_Wt_Print_No_Of_Copy = 2
        Dim lstBefore As List(Of String) = Spool_Files()
        ZenmeVo.ModDraft_Printing.Print_DosBase(iTicket, "None")
        Assert.That(Draft_Jobs(lstBefore).Count, [Is].EqualTo(iJobs))
    End Sub

    ''' <summary>The draft job printed with the Dos_* settings given ("Name=Value|Name=Value") and
    ''' the field sHidden_Field hidden; the print reads its settings again for this job and once more
    ''' after they are taken back.</summary>
    <TestCase("Dos_Net_Wt_Caption=Net Weight In Kg", "", "Net Weight I: ")>
    <TestCase("Dos_Print_Footer=1|Dos_Footer_Text=Thank You {Visit Again}", "", "     Thank You {Visit Again}")>
    <TestCase("Dos_Column_Value_width=8", "", "Vehicle_No  : MH12AB12")>
    <TestCase("Dos_Slip_Column=2", "Item_Name", "Vehicle_No  : MH12AB1234")>
    Public Sub Draft_Job_Prints_Each_Field_With_These_Settings(ByVal sSettings As String, ByVal sHidden_Field As String, ByVal sExpected As String)
        Dim fDs_Print As FieldInfo = GetType(ZenmeVo.ModDraft_Printing).GetField("Ds_Print", BindingFlags.Static Or BindingFlags.NonPublic)
        Try
            For Each sSetting As String In sSettings.Split("|"c)
                Dim Cmd As New SqlClient.SqlCommand(" Delete From tblCompany_Setting Where SettingName = @Name ; " &
                    " Insert Into tblCompany_Setting (SettingName, SettingValue, SettingType, CoCode) Values (@Name, @Value, 2, @CoCode) ")
                Cmd.Parameters.AddWithValue("@Name", sSetting.Split("="c)(0))
                Cmd.Parameters.AddWithValue("@Value", sSetting.Split("="c)(1))
                Cmd.Parameters.AddWithValue("@CoCode", UsrRegister.ModVariable.CoCode)
                UsrRegister.clsConnection.Excute_SP(Cmd, 3, True)
            Next
            Set_Field_Visible(sHidden_Field, 0)
            ZenmeVo.ModFunction.FillDsGlobalMaster()
            fDs_Print.SetValue(Nothing, Nothing)
            Dim lstBefore As List(Of String) = Spool_Files()
            ZenmeVo.ModDraft_Printing.Print_DosBase(iTicket, "None")
            Dim lstJobs As List(Of String) = Draft_Jobs(lstBefore)
            Assert.That(lstJobs.Count, [Is].EqualTo(1))
            Assert.That(lstJobs(0), [Does].Contain(sExpected))
            Assert.That(lstJobs(0), [Does].Contain("15440"))
        Finally
            For Each sSetting As String In sSettings.Split("|"c)
                Dim Cmd As New SqlClient.SqlCommand(" Delete From tblCompany_Setting Where SettingName = @Name ")
                Cmd.Parameters.AddWithValue("@Name", sSetting.Split("="c)(0))
                UsrRegister.clsConnection.Excute_SP(Cmd, 3, True)
            Next
            Set_Field_Visible(sHidden_Field, 1)
            ZenmeVo.ModFunction.FillDsGlobalMaster()
            fDs_Print.SetValue(Nothing, Nothing)
        End Try
    End Sub

    Private Shared Sub Set_Field_Visible(ByVal sField_Name As String, ByVal iVisible As Integer)
        Dim Cmd As New SqlClient.SqlCommand(" Update tblField_Setting Set IsVisible = @IsVisible Where Field_Name = @Field_Name ")
        Cmd.Parameters.AddWithValue("@IsVisible", iVisible)
        Cmd.Parameters.AddWithValue("@Field_Name", sField_Name)
        UsrRegister.clsConnection.Excute_SP(Cmd, 3, True)
    End Sub
#End Region

#Region "Crystal print"
    ''' <summary>The ticket printed through the Crystal report (Printing Type 2): its record is read by
    ''' the report's selection formula from the data source the start names (sDSN_Name).</summary>
    <Test>
    Public Sub Crystal_Ticket_Print_Gives_The_Ticket_Values()
        ZenmeVo.ModVariable.ReportPath = Path.Combine(TestContext.CurrentContext.TestDirectory, "Reports") & "/"
        ZenmeVo.ModVariable.sPrint_Report_Name = "Company_Customize_Slip.rpt"
        Using frm As New ZenmeVo.FrmSlipEntry()
            Ctl(frm, "txtTicket_No").Text = iTicket.ToString
            Dim dtStart As DateTime = Now.AddSeconds(-1)
            GetType(ZenmeVo.FrmSlipEntry).GetMethod("Preview_Reports_2008", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, Nothing)
            Dim sPdf As String = Next_Pdf(dtStart)
            Word_Box(sPdf, "MH12AB1234")
            Word_Box(sPdf, "15440.00")
        End Using
    End Sub
#End Region

#Region "PDF export"
    <Test>
    Public Sub Ticket_Pdf_Export_Writes_The_File()
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "pdf_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        ZenmeVo.ModSMS_Email.sExport_PDF_File_Path = sDir
        ZenmeVo.ModVariable.ReportPath = Path.Combine(TestContext.CurrentContext.TestDirectory, "Reports") & "/"
        ZenmeVo.ModVariable.sExport_Report_Name = "Ticket.frx"
        Assert.That(ZenmeVo.ModFrx_Printing.Export_Reports_Frx_To_PDF(iTicket), [Is].True)
        Dim sPdf As String = Path.Combine(sDir, iTicket & "_2.pdf")
        Assert.That(File.Exists(sPdf), [Is].True)
        Word_Box(sPdf, "MH12AB1234")
        Directory.Delete(sDir, True)
    End Sub
#End Region
End Class
