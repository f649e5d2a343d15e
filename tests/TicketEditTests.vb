Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Windows.Forms
Imports ZenmeVo

''' <summary>
''' FrmTicket_Edit_Sub, the form the weighment entry's EDIT action opens for a saved ticket
''' (iTicket_Edit_Ticket_No). The weighment entry itself ends at its licence check, so the test
''' begins behind it: the ticket row is inserted, the edit form is opened for it, the vehicle and the
''' deduction are changed and Save is pressed; the row, the audit rows and the slip register
''' (FrmAnalysisReports, run from the point after its own licence check) then show the new values.
''' Database: the program's own start on a copy (ProgramDb). Message boxes are recorded and answered
''' Yes by a timer.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class TicketEditTests
    Private ReadOnly lMsg As New List(Of String)
    Private tmr As Timer
    Private iTicket As Integer

    <OneTimeSetUp>
    Public Sub Program_Database()
        ProgramDb.Start_Program_Database()
        UsrRegister.ModVariable.UserID = 1
        ModVariable.blnActive_Bardan_Weight_Deduction_Facility = True
        ModVariable.bln_Is_Audit_Require = True
    End Sub

    ''' <summary>A completed ticket: GJ01AB1234, 15000 - 5000 = 10000, no deduction.</summary>
    <SetUp>
    Public Sub Saved_Ticket()
        lMsg.Clear()
        tmr = New Timer With {.Interval = 200}
        AddHandler tmr.Tick, AddressOf Answer_Message_Boxes
        tmr.Start()
        UsrRegister.ModVariable.RightEdit = True
        Execute("Insert Into tblSlip (Vehicle_No, Party_Name, Item_Name, GrossWt, TareWt, NetWt, GrossDate, GrossTime, TareDate, TareTime, Net_Date, Net_Time, " &
                "WeighType, Is_Ticket_Complate, Is_Deleted, CoCode, YearID, UserID, Op1, EntryDate, Wb_Id) Values ('GJ01AB1234', '', 'Sand', 15000, 5000, 10000, " &
                "'2024/01/02', '10:00:00', '2024/01/02', '11:00:00', '2024/01/02', '11:00:00', 1, 1, 0, 1, 1, 1, 1, '2024/01/02', 'WB1')")
        iTicket = CInt(Scalar("Select Max(Ticket_No) From tblSlip"))
    End Sub

    <TearDown>
    Public Sub Stop_Timer()
        tmr.Dispose()
    End Sub

    <Test>
    Public Sub Edited_Vehicle_And_Deduction_Are_Saved_With_Audit_And_Shown_In_The_Slip_Register()
        Using frm As FrmTicket_Edit_Sub = Open_Edit()
            Assert.That(frm.cmbVehicle.Text, [Is].EqualTo("GJ01AB1234"))
            Assert.That(Val(frm.txtNetWt.Text), [Is].EqualTo(10000))
            frm.cmbVehicle.Text = "mh12xy9876"
            Run_Private(frm, "cmbVehicle_LostFocus", frm, EventArgs.Empty)
            frm.txtDeduction_Wt.Text = "250"
            Run_Private(frm, "txtDeduction_Wt_LostFocus", frm, EventArgs.Empty)
            Assert.That(Val(frm.txtFinal_Weight_After_Deduction.Text), [Is].EqualTo(9750))
            frm.btnSave.PerformClick()
        End Using
        Assert.That(lMsg, Has.Member("Ticket No : " & iTicket & " Saved."))
        Dim dtRow As DataTable = Table("Select Vehicle_No, NetWt, Deduction_wt, Final_Weight_After_Deduction From tblSlip Where Ticket_No = " & iTicket)
        Assert.That(dtRow.Rows(0)("Vehicle_No"), [Is].EqualTo("MH12XY9876"))
        Assert.That(CDbl(dtRow.Rows(0)("NetWt")), [Is].EqualTo(10000))
        Assert.That(CDbl(dtRow.Rows(0)("Deduction_wt")), [Is].EqualTo(250))
        Assert.That(CDbl(dtRow.Rows(0)("Final_Weight_After_Deduction")), [Is].EqualTo(9750))
        ' One audit entry for the ticket, a detail row for each changed field with old and new value.
        Dim dtAudit As DataTable = Table("Select D.Field_Name, D.Old_Value, D.New_Value From tblAudit_Main M, tblAudit_Detail D Where D.Audit_Code = M.Audit_Code " &
                                         "And M.Audit_Type = 'Edited' And M.Key_Code = " & iTicket & " Order By D.Sr_No")
        Assert.That(dtAudit.Rows.Cast(Of DataRow).Select(Function(r) r("Old_Value").ToString & ">" & r("New_Value").ToString).ToArray(),
                    [Is].EqualTo({"GJ01AB1234>MH12XY9876", ">250", ">9750.00"}))
        Assert.That(dtAudit.Rows(0)("Field_Name"), [Is].EqualTo(ModField_Label.sVehicle_Text & " :"))
        Dim dtRegister As DataTable = Slip_Register()
        Dim rTicket As DataRow = dtRegister.Rows.Cast(Of DataRow).Single(Function(r) CInt(r("Ticket_No")) = iTicket)
        Assert.That(rTicket("Vehicle_No"), [Is].EqualTo("MH12XY9876"))
        Assert.That(CDbl(rTicket("Deduction_wt")), [Is].EqualTo(250))
    End Sub

    <Test>
    Public Sub Without_The_Edit_Right_Nothing_Is_Saved()
        UsrRegister.ModVariable.RightEdit = False
        Using frm As FrmTicket_Edit_Sub = Open_Edit()
            frm.cmbVehicle.Text = "MH12XY9876"
            frm.btnSave.PerformClick()
        End Using
        Assert.That(lMsg, Has.Member("You Have Not Sufficient Rights to Proceed "))
        Assert.That(Scalar("Select Vehicle_No From tblSlip Where Ticket_No = " & iTicket), [Is].EqualTo("GJ01AB1234"))
    End Sub

    <Test>
    Public Sub Zero_Gross_And_Tare_Are_Refused()
        Using frm As FrmTicket_Edit_Sub = Open_Edit()
            frm.txtGrossWt.Text = "0"
            frm.txtTareWt.Text = "0"
            frm.btnSave.PerformClick()
        End Using
        Assert.That(lMsg, Has.Member("Tare and Gross Weight Found Zero."))
        Assert.That(CDbl(Scalar("Select GrossWt From tblSlip Where Ticket_No = " & iTicket)), [Is].EqualTo(15000))
    End Sub

    ''' <summary>
    ''' User defined fields on: a changed Token is audited even though the ticket has no stored
    ''' row for its Due_Date field (empty old value).
    ''' </summary>
    <Test>
    Public Sub Changed_User_Field_Is_Audited_When_A_Date_Field_Has_No_Stored_Row()
        Execute("Insert Into tblUDF_Master (UDF_Code, UDF_Name, UDF_DataType, IsVisible, UDF_ID, UDF_ID_With_Prefix) Values " &
                "(1, 'Token', 'Text', 1, 1, 'U1'), (2, 'Due_Date', 'DateTime', 1, 2, 'U2')")
        Execute("Insert Into tblSlip_UDF (UDF_Ticket_No, UDF_ID, UDF_Name, UDF_Value) Values (" & iTicket & ", 1, 'Token', 'T1')")
        Dim dtUDF As DataTable = Table("Select * From tblUDF_Master")
        dtUDF.TableName = "tblUDF_Master"
        ModVariable.DwUDF.Table = dtUDF
        ModVariable.blnActive_UDF_Field = True
        Try
            Using frm As FrmTicket_Edit_Sub = Open_Edit()
                frm.Controls.Find("txtFToken", True)(0).Text = "T2"
                frm.btnSave.PerformClick()
            End Using
        Finally
            ModVariable.blnActive_UDF_Field = False
            ModVariable.DwUDF.Table = Nothing
        End Try
        Dim dtAudit As DataTable = Table("Select Field_Name, Old_Value, New_Value From tblAudit_Detail Where Field_Name In ('Token', 'Due_Date') Order By Sr_No")
        Assert.That(dtAudit.Rows.Count, [Is].EqualTo(2))
        Assert.That(dtAudit.Rows(0)("Old_Value") & ">" & dtAudit.Rows(0)("New_Value"), [Is].EqualTo("T1>T2"))
        Assert.That(dtAudit.Rows(1)("Field_Name") & ":" & dtAudit.Rows(1)("Old_Value"), [Is].EqualTo("Due_Date:"))
        Assert.That(Scalar("Select UDF_Value From tblSlip_UDF Where UDF_Ticket_No = " & iTicket & " And UDF_Name = 'Token'"), [Is].EqualTo("T2"))
    End Sub

    ''' <summary>The edit form as Direct_Edit opens it, shown (Load runs) without blocking.</summary>
    Private Function Open_Edit() As FrmTicket_Edit_Sub
        Dim frm As New FrmTicket_Edit_Sub
        frm.iTicket_Edit_Ticket_No = iTicket
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>The slip register of the analysis reports for 2 January 2024, as AnalysisReportsTests runs it.</summary>
    Private Function Slip_Register() As DataTable
        Using frmRep As New FrmAnalysisReports
            For Each s As String In {"Set_Lable_Text", "Create_TreeView", "FillComboBox", "Get_Report_Field_Setting_Value"}
                Run_Private(frmRep, s)
            Next
            UsrRegister.clsConnection.FillCombo_New(frmRep.Controls.Find("cmbWB_Type", True)(0), "tblWB", "WB_Name", "WB_Code", "", 3, False, True, "")
            frmRep.Controls.Find("cmbWB_Type", True)(0).Text = "ALL"
            GetType(FrmAnalysisReports).GetField("sReportName", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frmRep, "Slip Register")
            Run_Private(frmRep, "Visible_Is_Filter")
            Dim dtpFrom As DateTimePicker = frmRep.Controls.Find("DtpFrom", True)(0)
            dtpFrom.Value = New Date(2024, 1, 2)
            dtpFrom.Checked = True
            CType(frmRep.Controls.Find("DtpToDate", True)(0), DateTimePicker).Value = New Date(2024, 1, 2)
            Return Run_Private(frmRep, "Get_Report_Data")
        End Using
    End Function

    Private Shared Function Run_Private(ByVal oForm As Object, ByVal sName As String, ParamArray args() As Object) As Object
        Return oForm.GetType().GetMethod(sName, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(oForm, args)
    End Function

    Private Function Table(ByVal sQry As String) As DataTable
        Dim dt As New DataTable
        Using Ad As New SqlDataAdapter(sQry, UsrRegister.clsConnection.ConStrComp)
            Ad.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>Records the text of each message box (Mono's MessageBox form) and answers Yes or OK.</summary>
    Private Sub Answer_Message_Boxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().DeclaringType Is GetType(MessageBox)).ToList()
            Dim fi As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            lMsg.Add(If(fi Is Nothing, f.Text, CStr(fi.GetValue(f))))
            Dim btnYes As Button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
            If btnYes IsNot Nothing Then btnYes.PerformClick() Else f.Close()
        Next
    End Sub
End Class
