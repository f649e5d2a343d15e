' Stand-in for Vlc.DotNet.Forms.VlcControl. A camera is a device that cannot be reached here:
' this control plays no stream. Play shows a plain frame naming the camera address and the
' time; TakeSnapshot writes that frame as an image file. When the media is a local image file
' (file:// address), that image is the frame, so a test can stand a picture in for the camera.
Imports System.ComponentModel
Imports System.Drawing.Imaging

Namespace Vlc.DotNet.Forms

    Public Class VlcLibDirectoryNeededEventArgs
        Inherits EventArgs

        Public Property VlcLibDirectory As DirectoryInfo
    End Class

    Public Class VlcControl
        Inherits Control
        Implements ISupportInitialize

        Private mMedia As Uri
        Private mPlaying As Boolean
        Private ReadOnly mVideo As New Vlc.DotNet.Core.VideoManagement()

        Public Event VlcLibDirectoryNeeded As EventHandler(Of VlcLibDirectoryNeededEventArgs)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            AddHandler mVideo.Changed, Sub() Invalidate()
        End Sub

        ''' <summary>Folder of the player library; asked for at EndInit when not set.</summary>
        Public Property VlcLibDirectory As DirectoryInfo

        Public Property VlcMediaplayerOptions As String()

        ''' <summary>Subtitle track; -1 is none.</summary>
        Public Property Spu As Integer = -1

        Public ReadOnly Property Video As Vlc.DotNet.Core.VideoManagement
            Get
                Return mVideo
            End Get
        End Property

        Public ReadOnly Property IsPlaying As Boolean
            Get
                Return mPlaying
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' As the real control, asks its owner for the library folder when none is set, and
        ''' cannot start without one.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If VlcLibDirectory Is Nothing Then
                Dim e As New VlcLibDirectoryNeededEventArgs()
                RaiseEvent VlcLibDirectoryNeeded(Me, e)
                VlcLibDirectory = e.VlcLibDirectory
            End If
            If VlcLibDirectory Is Nothing Then
                Throw New InvalidOperationException("VlcLibDirectory must be set before the control is used.")
            End If
        End Sub

        Public Sub SetMedia(media As Uri, ParamArray options As String())
            mMedia = media
            mPlaying = False
            Invalidate()
        End Sub

        Public Sub Play()
            If mMedia Is Nothing Then Exit Sub
            mPlaying = True
            Invalidate()
        End Sub

        Public Sub [Stop]()
            mPlaying = False
            Invalidate()
        End Sub

        ''' <summary>
        ''' Writes the current frame to fileName (JPEG, or by the extension) at the control's
        ''' size. False when nothing is playing or the file cannot be written.
        ''' </summary>
        Public Function TakeSnapshot(fileName As String) As Boolean
            If Not mPlaying Then Return False
            Try
                Dim dir As String = Path.GetDirectoryName(Path.GetFullPath(fileName))
                If dir <> "" AndAlso Not Directory.Exists(dir) Then Return False
                Using bmp As New Bitmap(Math.Max(Width, 16), Math.Max(Height, 16))
                    Using g As Graphics = Graphics.FromImage(bmp)
                        DrawFrame(g, New Rectangle(0, 0, bmp.Width, bmp.Height))
                    End Using
                    bmp.Save(fileName, FormatFor(fileName))
                End Using
                Return True
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is System.Runtime.InteropServices.ExternalException
                Return False
            End Try
        End Function

        Private Shared Function FormatFor(fileName As String) As ImageFormat
            Select Case Path.GetExtension(fileName).ToLowerInvariant()
                Case ".png" : Return ImageFormat.Png
                Case ".bmp" : Return ImageFormat.Bmp
                Case Else : Return ImageFormat.Jpeg
            End Select
        End Function

        Private Sub DrawFrame(g As Graphics, area As Rectangle)
            g.Clear(Color.Black)
            If mMedia IsNot Nothing AndAlso mMedia.IsFile AndAlso File.Exists(mMedia.LocalPath) Then
                Try
                    Using img As Image = Image.FromFile(mMedia.LocalPath)
                        g.DrawImage(img, area)
                    End Using
                    Return
                Catch ex As OutOfMemoryException
                    ' Not an image file: fall through to the plain frame.
                End Try
            End If
            Dim text As String = Name & Environment.NewLine &
                If(mMedia Is Nothing, "", mMedia.ToString()) & Environment.NewLine &
                DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss") &
                If(mVideo.AspectRatio = "", "", Environment.NewLine & mVideo.AspectRatio)
            Using brush As New SolidBrush(Color.White), f As New Font(FontFamily.GenericSansSerif, 8)
                g.DrawString(text, f, brush, New RectangleF(area.X + 4, area.Y + 4, area.Width - 8, area.Height - 8))
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If mPlaying Then
                DrawFrame(e.Graphics, ClientRectangle)
            Else
                e.Graphics.Clear(BackColor)
            End If
        End Sub
    End Class

End Namespace
