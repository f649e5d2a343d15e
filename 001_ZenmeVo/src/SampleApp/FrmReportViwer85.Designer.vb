Namespace SampleApp
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReportViwer85
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmReportViwer85))
        Me.AxCRViewer1 = New AxCRVIEWERLib.AxCRViewer()
        CType(Me.AxCRViewer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxCRViewer1
        '
        Me.AxCRViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxCRViewer1.Enabled = True
        Me.AxCRViewer1.Location = New System.Drawing.Point(0, 0)
        Me.AxCRViewer1.Name = "AxCRViewer1"
        Me.AxCRViewer1.OcxState = CType(resources.GetObject("AxCRViewer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxCRViewer1.Size = New System.Drawing.Size(852, 495)
        Me.AxCRViewer1.TabIndex = 0
        '
        'FrmReportViwer85
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(852, 495)
        Me.Controls.Add(Me.AxCRViewer1)
        Me.Name = "FrmReportViwer85"
        Me.Text = "FrmReportViwer85"
        CType(Me.AxCRViewer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AxCRViewer1 As AxCRVIEWERLib.AxCRViewer
End Class
End Namespace
