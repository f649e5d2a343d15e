' Stand-in for UserControlLibrery.ComboBoxX (the original library is not served by any
' registry). A ComboBox that can join a designer container and changes its back colour with
' the focus.
Namespace UserControlLibrery

    Public Class ComboBoxX
        Inherits ComboBox

        Private mGotFocusColor As Color = Color.Empty
        Private mLostFocusColor As Color = Color.Empty
        Private mBackColorBeforeFocus As Color = Color.Empty
        Private mIsFiler As Boolean

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(container As IContainer)
            MyBase.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>Kept as set; every designer sets it False and no code reads it.</summary>
        Public Property iIsFiler As Boolean
            Get
                Return mIsFiler
            End Get
            Set(value As Boolean)
                mIsFiler = value
            End Set
        End Property

        Public Property iGotFoucsColor As Color
            Get
                Return mGotFocusColor
            End Get
            Set(value As Color)
                mGotFocusColor = value
            End Set
        End Property

        Public Property iLostFoucsColor As Color
            Get
                Return mLostFocusColor
            End Get
            Set(value As Color)
                mLostFocusColor = value
            End Set
        End Property

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            If Not mGotFocusColor.IsEmpty Then
                mBackColorBeforeFocus = BackColor
                BackColor = mGotFocusColor
            End If
            MyBase.OnGotFocus(e)
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            If Not mLostFocusColor.IsEmpty Then
                BackColor = mLostFocusColor
            ElseIf Not mGotFocusColor.IsEmpty AndAlso Not mBackColorBeforeFocus.IsEmpty Then
                BackColor = mBackColorBeforeFocus
            End If
            MyBase.OnLostFocus(e)
        End Sub
    End Class

End Namespace
