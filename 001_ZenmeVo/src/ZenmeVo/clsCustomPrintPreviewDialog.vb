Namespace ZenmeVo
''' <summary>
''' The preview window the net (PrintDocument) ticket print opens; ModNet_Printing sets its
''' document and size. Its caption offers the keys: P prints the ticket, Esc or Alt+C closes.
''' </summary>
Public Class clsCustomPrintPreviewDialog
    Inherits PrintPreviewDialog

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.P AndAlso Document IsNot Nothing Then
            ' The preview leaves its own controller on the document under Mono; the page must go
            ' to the printer.
            If Document.PrintController.IsPreview Then Document.PrintController = New System.Drawing.Printing.StandardPrintController
            Document.Print()
            Close()
            Return True
        ElseIf keyData = Keys.Escape Or keyData = (Keys.Alt Or Keys.C) Then
            Close()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
End Class
End Namespace
