Namespace ZenmeVo
''' <summary>
''' Photo Viewer (key 609; in the menu while CCTV's Enable Photo Viewer is set): the snapshots the
''' weighment entry stored with a ticket, the files its File_Path_1.. columns name (ModCCTV's
''' folder, ticket_[date]_[CamN]_1.jpg for the first weighment, _2.jpg for the second).
''' </summary>
Public Class FrmPhoto_Viewer
    Private iFormKey As Object = 609
    Private ReadOnly sColumns() As String = {"File_Path_1", "File_Path_1_Cam2", "File_Path_1_Cam3", "File_Path_1_Cam4",
                                             "File_Path_2", "File_Path_2_Cam2", "File_Path_2_Cam3", "File_Path_2_Cam4"}

    Private Sub FrmPhoto_Viewer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        FormKey = CInt(iFormKey)
        clsMn.GetUserRight(CInt(iFormKey))
    End Sub

    Private Sub FrmPhoto_Viewer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Try
            For Each ctl As Control In pnlPhoto.Controls.Cast(Of Control).ToList
                ctl.Dispose()
            Next
            Dim dt As DataTable = ModSlip_Sql.Get_Table(" Select " & String.Join(", ", sColumns) & " From View_Slip_ALL Where Is_Deleted = 0 And Ticket_No = @Ticket_No ", "@Ticket_No", Val(txtTicket_No.Text))
            If dt.Rows.Count = 0 Then
                MsgBox(" Ticket No Not Found...")
                Exit Sub
            End If
            For Each sCol As String In sColumns
                Dim sFile As String = dt.Rows(0)(sCol).ToString
                If sFile = "" OrElse IO.File.Exists(sFile) = False Then Continue For
                ' Read into memory, so the file is not held open while it is shown.
                Dim grp As New GroupBox With {.Text = IO.Path.GetFileName(sFile.Replace("\", "/")), .Size = New Size(460, 340)}
                grp.Controls.Add(New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom,
                                                      .Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(sFile)))})
                pnlPhoto.Controls.Add(grp)
            Next
            If pnlPhoto.Controls.Count = 0 Then MsgBox(" No Photo Found For Ticket No : " & Val(txtTicket_No.Text))
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
