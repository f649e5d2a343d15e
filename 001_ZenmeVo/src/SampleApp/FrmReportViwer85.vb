' Shows a report viewer control in a window and passes the viewer's print and refresh button
' clicks back to the viewer's own methods.
Namespace SampleApp
Public Class FrmReportViwer85
    Private Sub FrmReportViwer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set during Load, so the form first appears already maximized.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub AxCRViewer1_PrintButtonClicked(ByVal sender As Object, ByVal e As AxCRVIEWERLib._ICRViewerEvents_PrintButtonClickedEvent) Handles AxCRViewer1.PrintButtonClicked
        AxCRViewer1.PrintReport()
    End Sub

    Private Sub AxCRViewer1_RefreshButtonClicked(ByVal sender As Object, ByVal e As AxCRVIEWERLib._ICRViewerEvents_RefreshButtonClickedEvent) Handles AxCRViewer1.RefreshButtonClicked
        AxCRViewer1.Refresh()
    End Sub
End Class
End Namespace
