''' <summary>
''' Runs certificate signing once when the form loads, then ends the whole application.
''' </summary>
Public Class Form1


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objDC As New clsAssign_Certificate
        objDC.Assigning_Certificate()
        objDC = Nothing
        End
    End Sub
End Class
