' Shows every row of tblSlip_SMS in a grid when the form loads, and lets the user delete them all.
' The delete picks its query call from clsComp.pDataBase_Type, then sets ServerStatus to False,
' calls RunApplicationEnd and exits or restarts the application. Both handlers share the
' form-level query string and send exceptions to ErrorLogWrite.
Imports UsrRegister
Namespace ZenmeVo
Public Class FrmDisplayPendingSmsEmailEntry

    Dim Ds As New DataSet
    Dim Dv As DataView
    Dim sQry As String = ""

    Private Sub btnClose_Click(sender As Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnDelete_SMS_Email_Entry_Click(sender As Object, e As System.EventArgs) Handles btnDelete_SMS_Email_Entry.Click
        Try
            If MsgBox("Are You Sure To Delete All SMS/Email/WhatsApp Entry...", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            sQry = " Delete  From tblSlip_SMS "
            ' Types 0 and 2 use ExicuteNoneQuery and type 1 the Access variant; any other value
            ' runs neither call and goes straight to the message and restart.
            If clsComp.pDataBase_Type = 0 Or clsComp.pDataBase_Type = 2 Then
                ' A False result stops the handler before the message, shutdown and restart.
                If clsConnection.ExicuteNoneQuery(sQry, 3, True) = False Then Exit Sub
            ElseIf clsComp.pDataBase_Type = 1 Then
                If clsConnection.ExicuteNoneQuery_Access(sQry, 3, True) = False Then Exit Sub
            End If
            MsgBox(" Your All SMS/Email/WhatsApp Entry Is Deleted.")
            ServerStatus = False
            RunApplicationEnd()
            ' Under a debugger the application only exits, so no new instance is started.
            If System.Diagnostics.Debugger.IsAttached Then
                Application.Exit()
            Else
                Application.Restart()
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, Nothing, True)
        End Try
    End Sub

    Private Sub FrmDisplayPendingSmsEmailEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Ds.Tables.Clear()
            sQry = " Select * From tblSlip_SMS "
            Ds = clsConnection.FillDataTable(sQry, "Tbl", Ds, 3, True)
            ' If the fill returns no tables, Dv is not reassigned, so the grid binds to Nothing on
            ' a first load.
            If Ds.Tables.Count > 0 Then Dv = New DataView(Ds.Tables(0))
            Grd.DataSource = Dv
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, Nothing, True)
        End Try
    End Sub

End Class
End Namespace
