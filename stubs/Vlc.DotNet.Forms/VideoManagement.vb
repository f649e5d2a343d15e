' Stand-in for the video settings object of Vlc.DotNet.Core (VlcControl.Video): the aspect
' ratio the picture is shown in, as "width:height".
Namespace Vlc.DotNet.Core

    Public Class VideoManagement
        Private mAspectRatio As String = ""
        Friend Event Changed As EventHandler

        Public Property AspectRatio As String
            Get
                Return mAspectRatio
            End Get
            Set(value As String)
                mAspectRatio = If(value, "")
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

End Namespace
