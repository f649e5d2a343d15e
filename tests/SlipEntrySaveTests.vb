Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' The save path of the weighment entry (ZenmeVo.FrmSlipEntry) through the form's own routines, run from the point
''' after the licence checks (Load / btnSave_Click are not called; SaveData and the calculation
''' handlers are), on the company database the program's own start makes (ProgramDb) on the SQL
''' Server stand-in (stubs/SqlServer) on 127.0.0.1.
''' Message boxes are counted and closed by a timer, as in MeldeRioTests.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class SlipEntrySaveTests
    Private frm As ZenmeVo.FrmSlipEntry

    <OneTimeSetUp>
    Public Sub Start_Values()
        ProgramDb.Start_Program_Database()
    End Sub

    <SetUp>
    Public Sub New_Form()
        ZenmeVo.ModNet_Printing.sFormat = "0"
        ZenmeVo.ModVariable.sDed_Wt_Format = "0.00"
        ZenmeVo.ModVariable.blnActive_Carton_Weight_Deduction_Facility = False
        ZenmeVo.ModVariable.blnActive_Make_Net_Weight_Always_Positive = False
        ZenmeVo.ModVariable.blnActive_Price_And_Amount_Facility = False
        ZenmeVo.ModVariable.blnActive_Bardan_Weight_Deduction_Facility = False
        ZenmeVo.ModVariable.blnActive_Bardan_Qty_Per_Bardan_Wt = False
        ZenmeVo.ModVariable.blnActive_Add_Other_Charges_In_Amount = False
        frm = New ZenmeVo.FrmSlipEntry()
    End Sub

    <TearDown>
    Public Sub Close_Form()
        frm.Dispose()
    End Sub

    Private Function Ctl(ByVal sName As String) As Control
        Return frm.Controls.Find(sName, True)(0)
    End Function

    Private Function CallPrivate(ByVal sName As String, ParamArray args() As Object) As Object
        Return GetType(ZenmeVo.FrmSlipEntry).GetMethod(sName, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, args)
    End Function

    Private Sub SetField(ByVal sName As String, ByVal oValue As Object)
        GetType(ZenmeVo.FrmSlipEntry).GetField(sName, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, oValue)
    End Sub

    ''' <summary>
    ''' First weight (gross) makes a new ticket with no net; the second weight (tare) on the open
    ''' ticket completes it. Needs the SQL Server stand-in and the company schema.
    ''' </summary>
    <Test>
    Public Sub First_Then_Second_Weight_Saves_One_Complete_Ticket()
        ZenmeVo.ModVariable.bln_Ticket_Print_Not_Require = True
        ZenmeVo.ModVariable.bln_Disable_Save_Slip_Massage = True
        ' First weight: gross 20000 from the indicator reading.
        CallPrivate("ButtonEnable", True)
        DirectCast(Ctl("opsGrossWeight"), RadioButton).Checked = True
        Ctl("cmbVehicle").Text = "GJ01AB1234"
        Ctl("txtGrossWt").Text = "20000"
        SetField("iWeghingType", ZenmeVo.FrmSlipEntry.WeghingType.WtGross)
        Assert.That(CallPrivate("SaveData"), [Is].True)
        Dim iTicket As Integer = UsrRegister.clsConnection.GetMaxCode("Ticket_No", "tblSlip", "", 3) - 1
        Dim dt As DataSet = UsrRegister.clsConnection.FillDataTable("Select * From tblSlip Where Ticket_No = " & iTicket, "tbl", New DataSet, 3, True)
        Assert.That(Val(dt.Tables(0).Rows(0)("GrossWt").ToString), [Is].EqualTo(20000))
        Assert.That(Val(dt.Tables(0).Rows(0)("NetWt").ToString), [Is].EqualTo(0))
        ' Second weight: the open ticket gets tare 8000 and net 12000.
        CallPrivate("FillText", CLng(iTicket))
        CallPrivate("ButtonEnable", True)
        Ctl("txtTareWt").Text = "8000"
        SetField("iWeghingType", ZenmeVo.FrmSlipEntry.WeghingType.WtTare)
        Assert.That(CallPrivate("SaveData"), [Is].True)
        dt = UsrRegister.clsConnection.FillDataTable("Select * From tblSlip Where Ticket_No = " & iTicket, "tbl", New DataSet, 3, True)
        Assert.That(Val(dt.Tables(0).Rows(0)("TareWt").ToString), [Is].EqualTo(8000))
        Assert.That(Val(dt.Tables(0).Rows(0)("NetWt").ToString), [Is].EqualTo(12000))
        Assert.That(Val(dt.Tables(0).Rows(0)("Weighment_No").ToString), [Is].EqualTo(2))
    End Sub

    ''' <summary>
    ''' With Active_Delete_Weighment_Entry_Permanently the entry's DELETE (navigation list, OK) removes
    ''' the ticket's row; a timer types the ticket number into the input box and answers Yes/OK.
    ''' </summary>
    <Test>
    Public Sub Delete_With_The_Permanent_Option_Removes_The_Row()
        ZenmeVo.ModVariable.bln_Disable_Password_Protection = True
        ZenmeVo.ModVariable.blnActive_Delete_Weighment_Entry_Permanently = True
        UsrRegister.ModVariable.RightDelete = True
        ProgramDb.Execute("Insert Into tblSlip (Vehicle_No, GrossWt, TareWt, NetWt, GrossDate, Is_Deleted, CoCode, YearID) Values ('GJ01DL0009', 15000, 5000, 10000, '2024/01/02', 0, 1, 1)")
        Dim iTicket As Integer = CInt(ProgramDb.Scalar("Select Max(Ticket_No) From tblSlip"))
        Using tmr As New Timer With {.Interval = 200}
            AddHandler tmr.Tick, Sub()
                                     For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                         Dim ctls As IEnumerable(Of Control) = f.Controls.Cast(Of Control)()
                                         For Each txt As TextBox In ctls.OfType(Of TextBox)() : txt.Text = iTicket.ToString : Next
                                         Dim btn As Button = ctls.OfType(Of Button).FirstOrDefault(Function(b) {"OK", "Yes"}.Contains(b.Text.Replace("&", "")))
                                         If btn IsNot Nothing Then btn.PerformClick() Else f.Close()
                                     Next
                                 End Sub
            tmr.Start()
            Ctl("cmbNavigate").Text = "DELETE"
            CallPrivate("btnOk_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.That(CInt(ProgramDb.Scalar("Select Count(*) From tblSlip Where Ticket_No = " & iTicket)), [Is].EqualTo(0))
    End Sub

    ''' <summary>
    ''' Price first, then the other charges and the bags: the amount saved is the final weight x
    ''' price + charges (net 15000 - 40 x 0.5 bags = 14980, x 2 + 150).
    ''' </summary>
    <Test>
    Public Sub Bags_And_Charges_After_The_Price_Give_The_Saved_Amount()
        ZenmeVo.ModVariable.bln_Ticket_Print_Not_Require = True
        ZenmeVo.ModVariable.bln_Disable_Save_Slip_Massage = True
        ZenmeVo.ModVariable.blnActive_Price_And_Amount_Facility = True
        ZenmeVo.ModVariable.blnActive_Bardan_Weight_Deduction_Facility = True
        ZenmeVo.ModVariable.blnActive_Bardan_Qty_Per_Bardan_Wt = True
        ZenmeVo.ModVariable.blnActive_Add_Other_Charges_In_Amount = True
        CallPrivate("ButtonEnable", True)
        Ctl("cmbVehicle").Text = "GJ01AM0001"
        Ctl("txtGrossWt").Text = "20000"
        Ctl("txtTareWt").Text = "5000"
        Ctl("txtPrice").Text = "2"
        Ctl("txtAdd_Charge").Text = "150"
        CallPrivate("txtAdd_Charge_LostFocus", Nothing, EventArgs.Empty)
        Ctl("txtBardan_Qty").Text = "40"
        CallPrivate("txtBardan_Qty_LostFocus", Nothing, EventArgs.Empty)
        Ctl("txtBardan_Wt").Text = "0.5"
        CallPrivate("txtBardan_Wt_LostFocus", Nothing, EventArgs.Empty)
        SetField("iWeghingType", ZenmeVo.FrmSlipEntry.WeghingType.WtTare)
        Assert.That(CallPrivate("SaveData"), [Is].True)
        Dim dr As DataRow = UsrRegister.clsConnection.FillDataTable("Select * From tblSlip Where Vehicle_No = 'GJ01AM0001'", "tbl", New DataSet, 3, True).Tables(0).Rows(0)
        Assert.That(Val(dr("Final_Weight_After_Deduction").ToString), [Is].EqualTo(14980))
        Assert.That(Val(dr("Amount").ToString), [Is].EqualTo(14980 * 2 + 150))
    End Sub

    ''' <summary>
    ''' Price and other charges saved with the first weight, bardan facility off: the second weight's
    ''' tare gives the amount net x price + charges (15000 x 2 + 100).
    ''' </summary>
    <Test>
    Public Sub Second_Weight_Keeps_The_Other_Charges_In_The_Amount()
        ZenmeVo.ModVariable.bln_Ticket_Print_Not_Require = True
        ZenmeVo.ModVariable.bln_Disable_Save_Slip_Massage = True
        ZenmeVo.ModVariable.blnActive_Price_And_Amount_Facility = True
        ZenmeVo.ModVariable.blnActive_Add_Other_Charges_In_Amount = True
        CallPrivate("ButtonEnable", True)
        DirectCast(Ctl("opsGrossWeight"), RadioButton).Checked = True
        Ctl("cmbVehicle").Text = "GJ01AC0100"
        Ctl("txtGrossWt").Text = "25000"
        Ctl("txtPrice").Text = "2"
        Ctl("txtAdd_Charge").Text = "100"
        CallPrivate("txtAdd_Charge_LostFocus", Nothing, EventArgs.Empty)
        SetField("iWeghingType", ZenmeVo.FrmSlipEntry.WeghingType.WtGross)
        Assert.That(CallPrivate("SaveData"), [Is].True)
        Dim iTicket As Integer = UsrRegister.clsConnection.GetMaxCode("Ticket_No", "tblSlip", "", 3) - 1
        CallPrivate("FillText", CLng(iTicket))
        CallPrivate("ButtonEnable", True)
        Ctl("txtTareWt").Text = "10000"
        SetField("iWeghingType", ZenmeVo.FrmSlipEntry.WeghingType.WtTare)
        Assert.That(CallPrivate("SaveData"), [Is].True)
        Assert.That(Val(ProgramDb.Scalar("Select Amount From tblSlip Where Ticket_No = " & iTicket).ToString), [Is].EqualTo(15000 * 2 + 100))
    End Sub

    ''' <summary>
    ''' A party name with an apostrophe that is in the party master passes the master check.
    ''' </summary>
    <Test>
    Public Sub Party_Name_With_An_Apostrophe_Is_Found_In_The_Master()
        ProgramDb.Execute("Insert Into tblParty_Master (Party_Code, Party_Name) Values (91, 'D''Souza Traders')")
        ZenmeVo.ModField_Label.bln_Party_IsCheck_From_Master = True
        Try
            Using tmr As New Timer With {.Interval = 300}
                AddHandler tmr.Tick, Sub()
                                         For Each f As Form In Application.OpenForms.Cast(Of Form).ToList() : f.Close() : Next
                                     End Sub
                tmr.Start()
                CallPrivate("FillMasterDs")
                Assert.That(CallPrivate("Check_Master_Entry", "Customer", "D'Souza Traders"), [Is].True)
            End Using
        Finally
            ZenmeVo.ModField_Label.bln_Party_IsCheck_From_Master = False
        End Try
    End Sub

    ''' <summary>
    ''' Add with the auto delete of completed tickets (permanent delete on) removes this company's
    ''' completed ticket and leaves another company's.
    ''' </summary>
    <Test>
    Public Sub Auto_Delete_On_Add_Leaves_Other_Companies_Tickets()
        ZenmeVo.ModVariable.blnActive_Auto_Delete_Ticket_on_First_Weight = True
        ZenmeVo.ModVariable.blnActive_Delete_Weighment_Entry_Permanently = True
        UsrRegister.ModVariable.RightAdd = True
        ProgramDb.Execute("Insert Into tblSlip (Vehicle_No, GrossWt, TareWt, NetWt, GrossDate, Is_Deleted, CoCode, YearID) Values ('GJ01AD0001', 15000, 5000, 10000, '2024/01/02', 0, 1, 1)")
        ProgramDb.Execute("Insert Into tblSlip (Vehicle_No, GrossWt, TareWt, NetWt, GrossDate, Is_Deleted, CoCode, YearID) Values ('GJ01AD0002', 16000, 5000, 11000, '2024/01/02', 0, 2, 1)")
        Try
            CallPrivate("btnAdd_Click", Nothing, EventArgs.Empty)
        Finally
            ZenmeVo.ModVariable.blnActive_Auto_Delete_Ticket_on_First_Weight = False
        End Try
        Assert.That(CInt(ProgramDb.Scalar("Select Count(*) From tblSlip Where Vehicle_No = 'GJ01AD0001'")), [Is].EqualTo(0))
        Assert.That(CInt(ProgramDb.Scalar("Select Count(*) From tblSlip Where Vehicle_No = 'GJ01AD0002'")), [Is].EqualTo(1))
    End Sub

    ''' <summary>
    ''' The weight file of a saved ticket (Weight_File_Generate_Type 1, written by SaveData) as an Excel
    ''' file holds the weight, as the CSV file does.
    ''' </summary>
    <Test>
    Public Sub Weight_File_In_Excel_On_Save_Holds_The_Weight()
        Dim sDir As String = ProgramDb.Start_Program_Database()
        Dim sSettings() As String = {"Active_Weight_File_Generate", "1", "Weight_File_Generate_Type", "1", "Weight_Transfer_In", "1", "Exp_File_Extension", "2", "Weight_File_Path_with_File_Name", sDir}
        ZenmeVo.ModFunction.FillDsGlobalMaster()
        For i As Integer = 0 To sSettings.Length - 1 Step 2
            ZenmeVo.ModFunction.SaveSettingValues(sSettings(i), sSettings(i + 1), 1)
        Next
        ZenmeVo.ModFunction.FillDsGlobalMaster()
        ZenmeVo.ModExp_File.Load_Exp_File_Setting()
        Try
            ZenmeVo.ModExp_File.Export_Weight_File_Save_or_Capture("14250", 1)
        Finally
            ProgramDb.Execute("Delete From tblCompany_Setting Where SettingName In ('Active_Weight_File_Generate', 'Weight_File_Generate_Type', 'Weight_Transfer_In', 'Exp_File_Extension', 'Weight_File_Path_with_File_Name')")
            ZenmeVo.ModFunction.FillDsGlobalMaster()
            ZenmeVo.ModExp_File.Load_Exp_File_Setting()
        End Try
        Using fs As New IO.FileStream(IO.Path.Combine(sDir, "Wt.xls"), IO.FileMode.Open)
            Assert.That(New NPOI.HSSF.UserModel.HSSFWorkbook(fs).GetSheetAt(0).GetRow(0).GetCell(0).ToString, [Is].EqualTo("14250"))
        End Using
    End Sub
End Class
