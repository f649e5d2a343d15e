' Stand-in for UserControlLibrery (the original library is not served by any registry): the
' focus colours that NumericTextBox and ComboBoxX share.
Namespace UserControlLibrery

    Friend Module FocusColor
        ''' <summary>On focus: remembers the back colour and shows cGot (Empty keeps the colour).</summary>
        Friend Sub Got_Focus(ByVal ctl As Control, ByVal cGot As Color, ByRef cBefore As Color)
            If Not cGot.IsEmpty Then
                cBefore = ctl.BackColor
                ctl.BackColor = cGot
            End If
        End Sub

        ''' <summary>On leaving: shows cLost, or else gives back the colour from before the focus.</summary>
        Friend Sub Lost_Focus(ByVal ctl As Control, ByVal cGot As Color, ByVal cLost As Color, ByVal cBefore As Color)
            If Not cLost.IsEmpty Then
                ctl.BackColor = cLost
            ElseIf Not cGot.IsEmpty AndAlso Not cBefore.IsEmpty Then
                ctl.BackColor = cBefore
            End If
        End Sub
    End Module

End Namespace
