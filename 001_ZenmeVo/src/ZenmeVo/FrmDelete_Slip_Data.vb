Namespace ZenmeVo
''' <summary>
''' Delete Slip Data (key 607; also System Setting's Delete Ticket Data): deletes the tickets of a
''' gross date or ticket number range as the weighment entry's DELETE does: behind the delete right
''' and the edit/delete password, marked deleted, or removed with their UDF rows when
''' Active_Delete_Weighment_Entry_Permanently is set.
''' </summary>
Public Class FrmDelete_Slip_Data
    ''' <summary>
    ''' The key is kept as Object and converted with CInt wherever an Integer is needed.
    ''' </summary>
    Private iFormKey As Object = 607

    Private Sub FrmDelete_Slip_Data_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' FormKey and the user rights are reloaded on every activation, so RightDelete reflects
        ' this form even after another form was active.
        FormKey = CInt(iFormKey)
        clsMn.GetUserRight(CInt(iFormKey))
    End Sub

    Private Sub FrmDelete_Slip_Data_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub ops_Date_Wise_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ops_Date_Wise.CheckedChanged
        ' Exactly one group is enabled. btnDelete_Click reads only the range that matches the
        ' option.
        grp_Date.Enabled = ops_Date_Wise.Checked
        grp_Ticket_wise.Enabled = Not ops_Date_Wise.Checked
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If RightDelete = False Then
                MsgBox("You Have Not Sufficient Rights to Proceed ")
                Exit Sub
            End If
            ' The weighment entry's password for a delete.
            If FrmSlipEntry.Ask_Password(bln_Set_New_Pass_For_Edit_Delete_Option, sPassword_For_Edit_Delete(2)) = False Then Exit Sub
            ' Tickets not deleted yet in the range; both bounds are inclusive.
            Dim sCond As String, oParam() As Object
            If ops_Date_Wise.Checked Then
                ' The upper bound is midnight at the start of the day after the To date,
                ' exclusive. Any time on the To date is therefore included: a To date of day D
                ' gives GrossDate < D+1 00:00.
                sCond = " Is_Deleted = 0 And GrossDate >= @From And GrossDate < @To "
                oParam = {"@From", DtpFrom.Value.Date, "@To", DtpToDate.Value.Date.AddDays(1)}
            Else
                sCond = " Is_Deleted = 0 And Ticket_No >= @From And Ticket_No <= @To "
                ' Val turns blank or non-numeric text into 0. If From is greater than To, no rows
                ' match and "not found" is shown.
                oParam = {"@From", Val(txtFrom_No.Text), "@To", Val(txtTo_No.Text)}
            End If
            ' The same sCond and oParam build both this list and the later delete, so the tickets
            ' confirmed are the ones changed unless rows change in between.
            Dim lTicket As List(Of String) = ModSlip_Sql.Get_Table(" Select Ticket_No From tblSlip Where " & sCond & " Order By Ticket_No ", oParam).Rows.Cast(Of DataRow).Select(Function(r) r("Ticket_No").ToString).ToList
            If lTicket.Count = 0 Then
                MsgBox(" Ticket No Not Found...")
                Exit Sub
            End If
            ' The prompt lists every matching ticket number in ascending order.
            If MsgBox("Do You Want To Delete " & lTicket.Count & " Ticket(s) : " & String.Join(", ", lTicket) & " ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            Dim sSql As String
            If blnActive_Delete_Weighment_Entry_Permanently Then
                ' UDF rows are removed first because their subquery reads tblSlip. If tblSlip rows
                ' were deleted first, the subquery would find nothing.
                sSql = "Delete From tblSlip_UDF Where UDF_Ticket_No In (Select Ticket_No From tblSlip Where " & sCond & ") ; Delete From tblSlip Where " & sCond
            Else
                ' Is_Deleted = 0 in sCond means tickets already marked are never touched a second
                ' time. This also clears Is_Offline_Upload.
                sSql = "Update tblSlip Set Is_Deleted = 1, Is_Offline_Upload = 0 Where " & sCond
            End If
            ' On failure the method stops before the event log and the success message.
            If ModSlip_Sql.Execute_Sql(sSql, oParam) = False Then
                MsgBox(" Error In Delete Record")
                Exit Sub
            End If
            If blnActive_Event_Log_Facility_For_This_PC = True Then Event_Log_Write("Delete Ticket No :- " & String.Join(", ", lTicket))
            ' The count comes from the earlier listing, not from rows affected.
            MsgBox(lTicket.Count & " Ticket Deleted..")
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
