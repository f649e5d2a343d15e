Imports System.Reflection
Imports System.Windows.Forms
Imports ZenmeVo

''' <summary>
''' Delete Slip Data (FrmDelete_Slip_Data, key 607) deletes the tickets of a ticket range and
''' no others: marked deleted, or removed when Active_Delete_Weighment_Entry_Permanently is set.
''' Database: the program's own start on a copy (ProgramDb); message boxes are answered Yes by a timer.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class DeleteSlipDataTests

    <Test>
    Public Sub Only_The_Tickets_Of_The_Range_Are_Deleted()
        ProgramDb.Start_Program_Database()
        ModVariable.bln_Disable_Password_Protection = True
        Dim iTicket(3) As Integer
        For i As Integer = 0 To 3
            Execute("Insert Into tblSlip (Vehicle_No, GrossWt, TareWt, NetWt, GrossDate, Is_Deleted, CoCode, YearID) Values ('GJ01DL000" & i & "', 15000, 5000, 10000, '2024/01/02', 0, 1, 1)")
            iTicket(i) = CInt(Scalar("Select Max(Ticket_No) From tblSlip"))
        Next
        Delete_Range(iTicket(1), iTicket(2))
        Assert.That(iTicket.Select(Function(t) CBool(Scalar("Select Is_Deleted From tblSlip Where Ticket_No = " & t))).ToArray(), [Is].EqualTo({False, True, True, False}))
        ModVariable.blnActive_Delete_Weighment_Entry_Permanently = True
        Delete_Range(iTicket(3), iTicket(3))
        Assert.That(CInt(Scalar("Select Count(*) From tblSlip Where Ticket_No >= " & iTicket(0))), [Is].EqualTo(3))
        Assert.That(CInt(Scalar("Select Count(*) From tblSlip Where Ticket_No = " & iTicket(3))), [Is].EqualTo(0))
    End Sub

    ''' <summary>The form as the menu opens it: ticket range typed, Delete pressed, each message box answered Yes.</summary>
    Private Sub Delete_Range(ByVal iFrom As Integer, ByVal iTo As Integer)
        Using tmr As New Timer With {.Interval = 200}, frm As New FrmDelete_Slip_Data
            AddHandler tmr.Tick, AddressOf Answer_Message_Boxes
            tmr.Start()
            frm.Show()
            Application.DoEvents()
            UsrRegister.ModVariable.RightDelete = True
            frm.ops_Ticket_No.Checked = True
            frm.txtFrom_No.Text = iFrom.ToString
            frm.txtTo_No.Text = iTo.ToString
            frm.btnDelete.PerformClick()
        End Using
    End Sub

    Private Sub Answer_Message_Boxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().DeclaringType Is GetType(MessageBox)).ToList()
            Dim btnYes As Button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
            If btnYes IsNot Nothing Then btnYes.PerformClick() Else f.Close()
        Next
    End Sub
End Class
