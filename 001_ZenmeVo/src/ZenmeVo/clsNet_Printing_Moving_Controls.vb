Namespace UsrNet_Printing_Moving_Controls
''' <summary>
''' Lets the fields of the net print layout (FrmNetPrintSetting.pnl_Report) be placed with the
''' mouse: a left-button drag moves a field, a drag that starts on its right or bottom edge sizes
''' it. The field's Top, Left, Width and Height then hold the new layout, which the form saves.
''' </summary>
Public Class clsNet_Printing_Moving_Controls
    ''' <summary>
    ''' Width in pixels of the right and bottom edge strips that size the field instead of moving it.
    ''' </summary>
    Private Const iEdge As Integer = 5
    Private blnMoving As Boolean
    Private blnSizing_Width As Boolean
    Private blnSizing_Height As Boolean
    Private pStart As Point
    Private szStart As Size

    Public Sub WireControl(ByVal ctl As Control)
        AddHandler ctl.MouseDown, AddressOf Control_MouseDown
        AddHandler ctl.MouseMove, AddressOf Control_MouseMove
        AddHandler ctl.MouseUp, AddressOf Control_MouseUp
    End Sub

    Private Sub Control_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button <> MouseButtons.Left Then Exit Sub
        Dim ctl As Control = DirectCast(sender, Control)
        blnSizing_Width = e.X >= ctl.Width - iEdge
        blnSizing_Height = e.Y >= ctl.Height - iEdge
        blnMoving = Not (blnSizing_Width Or blnSizing_Height)
        pStart = e.Location
        szStart = ctl.Size
    End Sub

    Private Sub Control_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim ctl As Control = DirectCast(sender, Control)
        If blnMoving Then
            ' The field moves with the mouse, so the grab point stays at pStart inside it.
            ctl.Left += e.X - pStart.X
            ctl.Top += e.Y - pStart.Y
        ElseIf blnSizing_Width Or blnSizing_Height Then
            If blnSizing_Width Then ctl.Width = Math.Max(iEdge * 2, szStart.Width + e.X - pStart.X)
            If blnSizing_Height Then ctl.Height = Math.Max(iEdge * 2, szStart.Height + e.Y - pStart.Y)
        ElseIf e.X >= ctl.Width - iEdge And e.Y >= ctl.Height - iEdge Then
            ctl.Cursor = Cursors.SizeNWSE
        ElseIf e.X >= ctl.Width - iEdge Then
            ctl.Cursor = Cursors.SizeWE
        ElseIf e.Y >= ctl.Height - iEdge Then
            ctl.Cursor = Cursors.SizeNS
        Else
            ctl.Cursor = Cursors.SizeAll
        End If
    End Sub

    Private Sub Control_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        blnMoving = False
        blnSizing_Width = False
        blnSizing_Height = False
    End Sub
End Class
End Namespace
