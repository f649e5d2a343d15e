Namespace ZenmeVo
''' <summary>
''' The preview window the net (PrintDocument) ticket print opens; ModNet_Printing sets its
''' document and size. Its caption offers the keys: P prints the ticket, Esc or Alt+C closes;
''' the print button of its tool bar prints too.
''' </summary>
Public Class clsCustomPrintPreviewDialog
    Inherits PrintPreviewDialog

    Private Sub Print_Document()
        ' The preview leaves its own controller on the document under Mono; the page must go
        ' to the printer.
        If Document.PrintController.IsPreview Then Document.PrintController = New System.Drawing.Printing.StandardPrintController
        Document.Print()
        Close()
    End Sub

    ''' <summary>
    ''' Mono's preview dialog has a ToolBar whose print button (the first) prints nothing; the
    ''' framework's own dialog has a ToolStrip and is left as it is.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        For Each oBar As ToolBar In Controls.OfType(Of ToolBar)()
            AddHandler oBar.ButtonClick, Sub(s As Object, a As ToolBarButtonClickEventArgs)
                                             If a.Button Is oBar.Buttons(0) AndAlso Document IsNot Nothing Then Print_Document()
                                         End Sub
        Next
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.P AndAlso Document IsNot Nothing Then
            Print_Document()
            Return True
        ElseIf keyData = Keys.Escape Or keyData = (Keys.Alt Or Keys.C) Then
            Close()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
End Class
End Namespace
