Namespace ZenmeVo
''' <summary>
''' Ticket search (key 610): the tickets of a ticket no., gross date range, vehicle or party, and
''' print of the chosen one. Print_Ticket prints a saved ticket in the printing type of the system
''' setting through the printing modules: 1 DOS print, 3 net printing, 4 report designer print.
''' Types 2 (report preview) and 5 (pre-printed draft) are printed from the slip entry screen.
''' </summary>
Public Class FrmTicket_Serach
    Inherits Form
    Private iFormKey As Object = 610

    Private Sub FrmTicket_Serach_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        FormKey = CInt(iFormKey)
        clsMn.GetUserRight(CInt(iFormKey))
    End Sub

    Private Sub FrmTicket_Serach_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If sVehicle_Text <> "" Then lblVehicle_No.Text = sVehicle_Text
        If sParty_Text <> "" Then lblParty_Name.Text = sParty_Text
    End Sub

    Private Sub FrmTicket_Serach_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' Lists the tickets not deleted that match every filter given; vehicle and party match a part.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            Dim sCond As String = " Is_Deleted = 0 "
            Dim lstParam As New List(Of Object)
            If Val(txtTicket_No.Text) > 0 Then
                sCond = sCond & " And Ticket_No = @Ticket_No "
                lstParam.AddRange({"@Ticket_No", Val(txtTicket_No.Text)})
            End If
            If DtpFrom.Checked Then
                sCond = sCond & " And GrossDate >= @From And GrossDate < @To "
                lstParam.AddRange({"@From", DtpFrom.Value.Date, "@To", DtpToDate.Value.Date.AddDays(1)})
            End If
            If txtVehicle_No.Text.Trim <> "" Then
                sCond = sCond & " And Vehicle_No Like @Vehicle_No "
                lstParam.AddRange({"@Vehicle_No", "%" & txtVehicle_No.Text.Trim & "%"})
            End If
            If txtParty_Name.Text.Trim <> "" Then
                sCond = sCond & " And Party_Name Like @Party_Name "
                lstParam.AddRange({"@Party_Name", "%" & txtParty_Name.Text.Trim & "%"})
            End If
            grdTicket.DataSource = ModSlip_Sql.Get_Table(" Select Ticket_No, Vehicle_No, Party_Name, Item_Name, GrossWt, TareWt, NetWt, GrossDate, GrossTime, TareDate, TareTime " &
                                                         " From View_Slip_ALL Where " & sCond & " Order By Ticket_No ", lstParam.ToArray)
            If grdTicket.Rows.Count = 0 Then MsgBox(" Ticket No Not Found...")
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If grdTicket.CurrentRow Is Nothing Then Exit Sub
        Print_Ticket(CLng(grdTicket.CurrentRow.Cells("Ticket_No").Value))
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Public Sub Print_Ticket(ByVal lTicket_No As Long)
        Try
            If iPrinting_Type = 1 Then
                Print_DosBase(lTicket_No, "PRINT")
            ElseIf iPrinting_Type = 3 Then
                Net_Printing(lTicket_No, "PRINT", 0)
            ElseIf iPrinting_Type = 4 Then
                Frx_Report_Designer_Preview(1, lTicket_No, "PRINT", bln_Print_Duplicate_Lable_On_Re_Printing, "", "")
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

End Class
End Namespace
