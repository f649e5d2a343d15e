' Edits the query settings stored in tblComPort_Setup_Query for one description held in
' sComp_Description. On load, Fill_Data reads that description's row into the check boxes and text
' boxes. Saving rebuilds the whole row from the controls and replaces the stored one, then closes
' the form. The caller must set sComp_Description before the form loads, because both reading and
' writing use it as the row key.
Imports UsrRegister

Namespace ZenmeVo
Public Class FrmComport_Setup_Query

    ''' <summary>
    ''' Set by the caller before Show; Load copies it into the read-only display, and Fill_Data and
    ''' btnSave_Click use it to find and key the row.
    ''' </summary>
    Public sComp_Description As String = ""

    ''' <summary>
    ''' Closes without writing, so unsaved edits are discarded.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The description box is filled before Fill_Data, so it shows even when no stored row exists.
    ''' </summary>
    Private Sub FrmComport_Setup_Query_Load(sender As Object, e As EventArgs) Handles Me.Load
        txtComp_Description.Text = sComp_Description
        Fill_Data()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try

            Dim sSql As String = ""
            ' Deletes then inserts, so each Comp_Description keeps at most one row. Server SQL runs
            ' both in one batch; the Access engine runs them one after the other.
            ' The description has quotes doubled, but the command texts have quotes removed, so a
            ' typed ' is lost. The clear-after-sent flag is always written as FalseValue because
            ' this form has no control for it.
            Dim sSqlDelete As String = " Delete From tblComPort_Setup_Query Where Comp_Description = '" & sComp_Description.Replace("'", "''") & "' "
            ' CInt on a Boolean gives -1 for checked and 0 for unchecked. Val keeps only the
            ' leading number, so "250ms" stores 250 and "abc" stores 0. EntryDate is the current
            ' date and time wrapped in the DFStart/DFEnd delimiters.
            sSql = " Insert Into tblComPort_Setup_Query (Comp_Description, Actie_Query_Sending_Text_For_Weight_Receive, " & _
                    " Query_Sending_Text_For_Weight_Receive, " & _
                    "Actie_Query_Sending_Text_For_Lock_Unlock_Weight, " & _
                    "  Query_Sending_Text_For_Lock_Weight, Query_Sending_Text_For_UnLock_Weight, " & _
                    " Query_Sending_Text_For_Zero_Weight, Query_Wait_After_Sending_Text, " & _
                    "  Actie_Query_Clear_Sending_Text_After_Sent, EntryDate, UserID ) " & _
                    " Values (  '" & sComp_Description.Replace("'", "''") & "', " & _
                    CInt(chkActie_Query_Sending_Text_For_Weight_Receive.Checked) & ", " & _
                    " '" & txtQuery_Sending_Text_For_Weight_Receive.Text.Replace("'", "") & "', " & _
                    " " & CInt(chkActie_Query_Sending_Text_For_Lock_Unlock_Weight.Checked) & ", " & _
                    " '" & txtQuery_Sending_Text_For_Lock_Weight.Text.Replace("'", "") & "'," & _
                    " '" & txtQuery_Sending_Text_For_UnLock_Weight.Text.Replace("'", "") & "', " & _
                    " '" & txtQuery_Sending_Text_For_Zero_Weight.Text.Replace("'", "") & "', " & _
                    Val(txtQuery_Wait_After_Sending_Text.Text) & ", " & _
                    " " & FalseValue & ", " & ModVariable.DFStart & Format(Now.Date, ModVariable.DateFormatStore) & " " & DateTime.Now.ToString("HH:mm:ss") & ModVariable.DFEnd & ", " & _
                    " " & UserID & " ) "
            If sSql <> "" Then
                ' Database type 0 sends both statements in one call, joined by a semicolon. Type 1
                ' sends them as two calls. Any other value writes nothing, but the form still
                ' closes.
                If clsComp.pDataBase_Type = 0 Then
                    clsConnection.ExicuteNoneQuery(sSqlDelete & "     ;        " & sSql, 3, True)
                ElseIf clsComp.pDataBase_Type = 1 Then
                    clsConnection.ExicuteNoneQuery_Access(sSqlDelete, 3, True)
                    clsConnection.ExicuteNoneQuery_Access(sSql, 3, True)
                End If
            End If

            ' Reached only when no exception is raised; on failure the error is logged and the
            ' form stays open with its edits.
            Me.Close()

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.OKOnly, True)
        End Try
    End Sub


    ''' <summary>
    ''' Only the first returned row is used. With no row, the controls keep their designer defaults.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            Dim ssql As Object

            ssql = " Select * From tblComPort_Setup_Query  " & _
                    "Where Comp_Description = '" & sComp_Description.Replace("'", "''") & "' "

            Dim DTSet As New DataSet
            DTSet.Tables.Clear()
            DTSet = clsConnection.FillDataTable(ssql, "tbl", DTSet, 3, True)

            If DTSet.Tables("tbl").Rows.Count > 0 Then
                ' The stored flag (for example "-1" or "True") is converted implicitly to Boolean.
                ' A null column gives an empty string that cannot convert, so the catch logs it
                ' and the remaining fields stay unfilled.
                chkActie_Query_Sending_Text_For_Weight_Receive.Checked = DTSet.Tables("tbl").Rows(0).Item("Actie_Query_Sending_Text_For_Weight_Receive").ToString
                txtQuery_Sending_Text_For_Weight_Receive.Text = DTSet.Tables("tbl").Rows(0).Item("Query_Sending_Text_For_Weight_Receive").ToString

                chkActie_Query_Sending_Text_For_Lock_Unlock_Weight.Checked = DTSet.Tables("tbl").Rows(0).Item("Actie_Query_Sending_Text_For_Lock_Unlock_Weight").ToString
                txtQuery_Sending_Text_For_Lock_Weight.Text = DTSet.Tables("tbl").Rows(0).Item("Query_Sending_Text_For_Lock_Weight").ToString

                txtQuery_Sending_Text_For_UnLock_Weight.Text = DTSet.Tables("tbl").Rows(0).Item("Query_Sending_Text_For_UnLock_Weight").ToString

                txtQuery_Sending_Text_For_Zero_Weight.Text = DTSet.Tables("tbl").Rows(0).Item("Query_Sending_Text_For_Zero_Weight").ToString

                ' Val turns a null or non-numeric stored wait into 0, so the box always shows a
                ' number.
                txtQuery_Wait_After_Sending_Text.Text = Val(DTSet.Tables("tbl").Rows(0).Item("Query_Wait_After_Sending_Text").ToString)

            End If

            DTSet = Nothing

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.OKOnly, True)
        End Try
    End Sub

End Class
End Namespace
