Imports System.Windows.Forms
Imports ZenmeVo

''' <summary>
''' Ticket Search (FrmTicket_Serach, key 610) finds a ticket by vehicle (a part of it) and gross
''' date and lists it as the one to print. Database: the program's own start on a copy (ProgramDb).
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class TicketSearchTests

    <Test>
    Public Sub Search_By_Vehicle_And_Date_Lists_The_Ticket()
        ProgramDb.Start_Program_Database()
        Execute("Insert Into tblSlip (Vehicle_No, Party_Name, GrossWt, TareWt, NetWt, GrossDate, Is_Deleted, CoCode, YearID) Values ('GJ05SR4321', 'Search Party', 15000, 5000, 10000, '2024/02/03', 0, 1, 1)")
        Dim iTicket As Integer = CInt(Scalar("Select Max(Ticket_No) From tblSlip"))
        Execute("Insert Into tblSlip (Vehicle_No, Party_Name, GrossWt, TareWt, NetWt, GrossDate, Is_Deleted, CoCode, YearID) Values ('GJ05SR4321', 'Search Party', 15000, 5000, 10000, '2024/02/04', 0, 1, 1)")
        Using frm As New FrmTicket_Serach
            frm.Show()
            frm.txtVehicle_No.Text = "sr4321"
            frm.DtpFrom.Checked = True
            frm.DtpFrom.Value = New Date(2024, 2, 3)
            frm.DtpToDate.Value = New Date(2024, 2, 3)
            frm.btnSearch.PerformClick()
            Assert.That(frm.grdTicket.Rows.Count, [Is].EqualTo(1))
            Assert.That(CInt(frm.grdTicket.CurrentRow.Cells("Ticket_No").Value), [Is].EqualTo(iTicket))
        End Using
    End Sub
End Class
