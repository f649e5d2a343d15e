' Stand-in for AxCRVIEWERLib.AxCRViewer, the Crystal Reports 8.5 viewer control: it shows the
' page of the CRAXDDRT report set as ReportSource, with Print and Refresh buttons that raise
' the control's events.
Imports System.ComponentModel
Imports ReportStandIn

Namespace AxCRVIEWERLib

    Public Class _ICRViewerEvents_PrintButtonClickedEvent
        Public UseDefault As Boolean

        Public Sub New(useDefault As Boolean)
            Me.UseDefault = useDefault
        End Sub
    End Class

    Public Class _ICRViewerEvents_RefreshButtonClickedEvent
        Public UseDefault As Boolean

        Public Sub New(useDefault As Boolean)
            Me.UseDefault = useDefault
        End Sub
    End Class

    Public Delegate Sub _ICRViewerEvents_PrintButtonClickedEventHandler(sender As Object, e As _ICRViewerEvents_PrintButtonClickedEvent)
    Public Delegate Sub _ICRViewerEvents_RefreshButtonClickedEventHandler(sender As Object, e As _ICRViewerEvents_RefreshButtonClickedEvent)

    ''' <summary>
    ''' The viewer derives from UserControl and draws the rendered pages itself, with its own page
    ''' buttons. This differs from the AxImp-generated AxCRViewer wrapper, which derives from AxHost
    ''' and hosts the ActiveX viewer, so no ActiveX control is created or restored here.
    ''' </summary>
    Public Class AxCRViewer
        Inherits UserControl
        Implements ISupportInitialize

        Private ReadOnly mSheet As New PictureBox With {.BackColor = Color.White}
        Private ReadOnly mBar As New ToolStrip()
        Private mPages As List(Of RenderedPage)
        Private mPage As Integer

        Public Event PrintButtonClicked As _ICRViewerEvents_PrintButtonClickedEventHandler
        Public Event RefreshButtonClicked As _ICRViewerEvents_RefreshButtonClickedEventHandler

        Public Sub New()
            Dim host As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = Color.Gray}
            mSheet.Location = New Point(8, 8)
            mSheet.Size = New Size(794, 1123)
            AddHandler mSheet.Paint, AddressOf PaintSheet
            host.Controls.Add(mSheet)
            mBar.Items.Add(New ToolStripButton("Print", Nothing, Sub() RaiseEvent PrintButtonClicked(Me, New _ICRViewerEvents_PrintButtonClickedEvent(True))))
            mBar.Items.Add(New ToolStripButton("Refresh", Nothing, Sub() RaiseEvent RefreshButtonClicked(Me, New _ICRViewerEvents_RefreshButtonClickedEvent(True))))
            mBar.Items.Add(New ToolStripButton("<", Nothing, Sub() MovePage(-1)))
            mBar.Items.Add(New ToolStripButton(">", Nothing, Sub() MovePage(1)))
            Controls.Add(host)
            Controls.Add(mBar)
        End Sub

        ''' <summary>State of the ActiveX control in the designer; kept, not used.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property OcxState As AxHost.State

        ''' <summary>The CRAXDDRT report to show.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property ReportSource As Object

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Renders the report and shows its first page.</summary>
        Public Sub ViewReport()
            Dim rpt As CRAXDDRT.Report = TryCast(ReportSource, CRAXDDRT.Report)
            mPages = If(rpt Is Nothing, Nothing, rpt.Pages())
            If mPages IsNot Nothing Then mSheet.Width = CInt(mPages(0).WidthPx)
            mPage = 0
            mSheet.Invalidate()
        End Sub

        Public Sub PrintReport()
            Dim rpt As CRAXDDRT.Report = TryCast(ReportSource, CRAXDDRT.Report)
            If rpt IsNot Nothing Then rpt.PrintOut(True, 1)
        End Sub

        ''' <summary>Reads the report again and repaints.</summary>
        Public Overrides Sub Refresh()
            If mPages IsNot Nothing Then ViewReport()
            MyBase.Refresh()
        End Sub

        Private Sub MovePage(delta As Integer)
            If mPages Is Nothing Then Exit Sub
            mPage = Math.Max(0, Math.Min(mPages.Count - 1, mPage + delta))
            mSheet.Invalidate()
        End Sub

        Private Sub PaintSheet(sender As Object, e As PaintEventArgs)
            If mPages IsNot Nothing AndAlso mPage < mPages.Count Then PageOutput.Draw(e.Graphics, mPages(mPage), 1, 0, 0)
        End Sub
    End Class

End Namespace
