' Stand-in for CrystalDecisions.Windows.Forms.CrystalReportViewer: shows the pages of the
' ReportDocument set as ReportSource (see Engine.vb), with print and page buttons.
Imports CrystalDecisions.CrystalReports.Engine
Imports ReportStandIn

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly mSheet As New PictureBox With {.BackColor = Color.White}
        Private mSource As Object
        Private mPages As List(Of RenderedPage)
        Private mPage As Integer

        Public Sub New()
            Dim host As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = Color.Gray}
            mSheet.Location = New Point(8, 8)
            mSheet.Size = New Size(794, 1123)
            AddHandler mSheet.Paint, Sub(s As Object, e As PaintEventArgs)
                                         If mPages IsNot Nothing AndAlso mPage < mPages.Count Then PageOutput.Draw(e.Graphics, mPages(mPage), 1, 0, 0)
                                     End Sub
            host.Controls.Add(mSheet)
            Dim bar As New ToolStrip()
            bar.Items.Add(New ToolStripButton("Print", Nothing, Sub() PrintReport()))
            bar.Items.Add(New ToolStripButton("<", Nothing, Sub() MovePage(-1)))
            bar.Items.Add(New ToolStripButton(">", Nothing, Sub() MovePage(1)))
            Controls.Add(host)
            Controls.Add(bar)
        End Sub

        ''' <summary>The ReportDocument to show; its pages are made when it is set.</summary>
        <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
        Public Property ReportSource As Object
            Get
                Return mSource
            End Get
            Set(value As Object)
                mSource = value
                Dim doc As ReportDocument = TryCast(value, ReportDocument)
                ' Only a ReportDocument gives pages. Any other value leaves a blank sheet,
                ' including a report file path, which Crystal's viewer also accepts.
                mPages = If(doc Is Nothing, Nothing, doc.Pages())
                If mPages IsNot Nothing Then mSheet.Width = CInt(mPages(0).WidthPx)
                mPage = 0
                mSheet.Invalidate()
            End Set
        End Property

        Public Sub PrintReport()
            Dim doc As ReportDocument = TryCast(mSource, ReportDocument)
            If doc IsNot Nothing AndAlso mPages IsNot Nothing Then PageOutput.Print(mPages, "", 1, True, doc.Title)
        End Sub

        Private Sub MovePage(delta As Integer)
            If mPages Is Nothing Then Exit Sub
            mPage = Math.Max(0, Math.Min(mPages.Count - 1, mPage + delta))
            mSheet.Invalidate()
        End Sub
    End Class

End Namespace
