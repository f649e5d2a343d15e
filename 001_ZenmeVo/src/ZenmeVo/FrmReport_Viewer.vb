Imports CrystalDecisions.Windows.Forms

Namespace ZenmeVo
''' <summary>
''' Shows a report of FrmAnalysisReports (ShowReport sets CrystalReportViewer1.ReportSource).
''' </summary>
Public Class FrmReport_Viewer
    Inherits System.Windows.Forms.Form

    Friend WithEvents CrystalReportViewer1 As CrystalReportViewer

    Public Sub New()
        CrystalReportViewer1 = New CrystalReportViewer()
        CrystalReportViewer1.Dock = DockStyle.Fill
        CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.Controls.Add(CrystalReportViewer1)
        Me.Name = "FrmReport_Viewer"
        ' Where the form cannot be maximized (no window manager) it still shows a page width.
        Me.Size = New Size(900, 700)
        Me.ShowInTaskbar = False
    End Sub

    Private Sub FrmReport_Viewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The viewer fills the form, so a maximized form shows the whole page width.
        Me.WindowState = FormWindowState.Maximized
    End Sub
End Class
End Namespace
