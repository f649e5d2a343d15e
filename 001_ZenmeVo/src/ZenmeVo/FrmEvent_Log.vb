' Shows the text of Event_Log.txt from the program's startup folder when the form opens or, if
' that file is absent, a note on where logging is switched on.
Namespace ZenmeVo
Public Class FrmEvent_Log
    Private Sub FrmEvent_Log_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If System.IO.File.Exists(Application.StartupPath & "\Event_Log.txt") = True Then
            ' The whole file is read once, when the form loads, so later writes to the log appear
            ' only after reopening.
            txtLog.Text = System.IO.File.ReadAllText(Application.StartupPath & "\Event_Log.txt")
        Else
            txtLog.Text = " Event Log Facility not Activated from ""System Setting""  Please Active it ""File=>System Setting=> General Setting=> Active_Event_Log_Facility_For_This_PC"" "
        End If
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
