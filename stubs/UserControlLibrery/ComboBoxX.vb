' Stand-in for UserControlLibrery.ComboBoxX (the original library is not served by any
' registry). A ComboBox that can join a designer container and changes its back colour with
' the focus.
Namespace UserControlLibrery

    Public Class ComboBoxX
        Inherits ComboBox

        Private mBackColorBeforeFocus As Color = Color.Empty

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(container As IContainer)
            MyBase.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>Kept as set; every designer sets it False and no code reads it.</summary>
        Public Property iIsFiler As Boolean

        Public Property iGotFoucsColor As Color

        Public Property iLostFoucsColor As Color

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            FocusColor.Got_Focus(Me, iGotFoucsColor, mBackColorBeforeFocus)
            MyBase.OnGotFocus(e)
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            FocusColor.Lost_Focus(Me, iGotFoucsColor, iLostFoucsColor, mBackColorBeforeFocus)
            MyBase.OnLostFocus(e)
        End Sub
    End Class

End Namespace
