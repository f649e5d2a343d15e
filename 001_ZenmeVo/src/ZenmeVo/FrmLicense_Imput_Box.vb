Namespace ZenmeVo
Public Class FrmLicense_Imput_Box

    Public sMac_ID As String
    Public sCPU_ID As String
    Public sMother_ID As String
    Public sHDD_No As String
    Public sSerial_No As String
    Public sLicense_Key As String

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        ' Disposes as well, so callers must not use this form or its controls afterwards.
        Me.Dispose()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
End Namespace
