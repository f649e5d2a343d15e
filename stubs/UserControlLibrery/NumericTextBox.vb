' Stand-in for UserControlLibrery.NumericTextBox (the original library is not served by any
' registry). A TextBox that restricts what can be typed by iTextType and, for number kinds,
' writes the value back in iFormat when the box is left. Focus colours as the designers set them.
Namespace UserControlLibrery

    Public Class NumericTextBox
        Inherits TextBox

        ''' <summary>
        ''' The program's designers name the two kinds of box in many ways. Every name with value 0
        ''' takes any character; every name with value 1 (as iTypeNumeric) takes digits only,
        ''' a point when iAllowDecimal is set and a leading minus when iAllowNegative is set.
        ''' "Integer" and "Int" are Text: the boxes that carry them hold port names, IP addresses
        ''' and descriptions.
        ''' </summary>
        Public Enum EnmTextType
            Text = 0
            TextBox = 0
            Others = 0
            AllChar = 0
            AllCharWithSC = 0
            AllTextAndNumeric = 0
            AlphaNumeric = 0
            Anything = 0
            AsciiOnly = 0
            CharaterText = 0
            DecimalNumber = 0
            FreeText = 0
            General_Text_Box = 0
            Int = 0
            [Integer] = 0
            IntegerNumber = 0
            Integer_Type = 0
            Normal = 0
            NormalText = 0
            TypeCharacter = 0
            iSimpleText = 0
            iTypeStr = 0
            iTypeNumeric = 1
            Numeric = 1
            Numeric_Only = 1
            NumericText = 1
            NummaricText = 1
            [Decimal] = 1
            DecimalType = 1
            DigitOnly = 1
            DblInt = 1
            FLOATING = 1
            InterNumeric = 1
            RestrictNumeric = 1
            TextNumber = 1
        End Enum

        Private mFormat As String = ""
        Private mBackColorBeforeFocus As Color = Color.Empty

        <DefaultValue(GetType(EnmTextType), "Text")>
        Public Property iTextType As EnmTextType = EnmTextType.Text

        ''' <summary>Format string applied to a number when the box is left.</summary>
        Public Property iFormat As String
            Get
                Return mFormat
            End Get
            Set(value As String)
                mFormat = If(value, "")
            End Set
        End Property

        ''' <summary>Lowest value of a number box; with iMax, a range only when iMax is above iMin.</summary>
        Public Property iMin As Long

        ''' <summary>Highest value of a number box; 0 (equal to iMin) means no range.</summary>
        Public Property iMax As Long

        Public Property iAllowDecimal As Boolean

        Public Property iAllowNegative As Boolean

        ''' <summary>
        ''' Kept as set. The designers set BorderStyle itself on every box, often to another
        ''' value, so this does not change the border.
        ''' </summary>
        Public Property iBorderStyle As BorderStyle = BorderStyle.Fixed3D

        ''' <summary>Back colour while the box has the focus; Empty keeps the colour.</summary>
        Public Property iGotFoucsColor As Color

        ''' <summary>Back colour after the box loses the focus; Empty restores the earlier colour.</summary>
        Public Property iLostFoucsColor As Color

        Private ReadOnly Property IsNumberBox As Boolean
            Get
                Return iTextType = EnmTextType.iTypeNumeric
            End Get
        End Property

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            FocusColor.Got_Focus(Me, iGotFoucsColor, mBackColorBeforeFocus)
            MyBase.OnGotFocus(e)
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            FocusColor.Lost_Focus(Me, iGotFoucsColor, iLostFoucsColor, mBackColorBeforeFocus)
            MyBase.OnLostFocus(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse Not IsNumberBox OrElse Char.IsControl(e.KeyChar) Then Exit Sub
            If Not IsAllowedChar(e.KeyChar) Then e.Handled = True
        End Sub

        ''' <summary>
        ''' True when ch may be typed at the caret of a number box: a digit, one point when
        ''' decimals are allowed, and a minus at the start when negatives are allowed.
        ''' </summary>
        Private Function IsAllowedChar(ch As Char) As Boolean
            Dim rest As String = Text.Remove(SelectionStart, SelectionLength)
            If Char.IsDigit(ch) Then
                Return Not (rest.StartsWith("-") AndAlso SelectionStart = 0 AndAlso rest.Length > 0)
            End If
            If ch = "."c Then Return iAllowDecimal AndAlso rest.IndexOf("."c) < 0
            If ch = "-"c Then Return iAllowNegative AndAlso SelectionStart = 0 AndAlso rest.IndexOf("-"c) < 0
            Return False
        End Function

        ''' <summary>
        ''' A number box the user can type in holds its value in iFormat once left: pasted or
        ''' partial text is read as a number (Val), kept within iMin..iMax when that range is set,
        ''' and written back. An empty box stays empty; a read-only box keeps the program's text.
        ''' </summary>
        Protected Overrides Sub OnLeave(e As EventArgs)
            If IsNumberBox AndAlso Not [ReadOnly] AndAlso Text.Trim() <> "" Then
                Dim value As Double = Val(Text.Trim())
                If Not iAllowNegative AndAlso value < 0 Then value = -value
                If Not iAllowDecimal AndAlso mFormat.IndexOf("."c) < 0 Then value = Math.Truncate(value)
                If iMax > iMin Then value = Math.Min(Math.Max(value, iMin), iMax)
                Text = FormatValue(value)
            End If
            MyBase.OnLeave(e)
        End Sub

        Private Function FormatValue(value As Double) As String
            If mFormat = "" Then Return value.ToString()
            Dim s As String = Format(value, mFormat)
            ' A "#" format drops a zero integer part (".50", "" for 0); show the zero.
            If s = "" OrElse s = "-" Then Return "0"
            If s.StartsWith(".") Then Return "0" & s
            If s.StartsWith("-.") Then Return "-0" & s.Substring(1)
            Return s
        End Function
    End Class

End Namespace
