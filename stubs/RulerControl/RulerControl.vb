' Stand-in for Lyquidity.UtilityLibrary.Controls.RulerControl (the original library is not
' served by any registry). A plain ruler: it draws marks along its length in the chosen unit,
' numbers every major interval and, with mouse tracking on, marks the mouse position.
Namespace Lyquidity.UtilityLibrary.Controls

    Public Enum enumOrientation
        orHorizontal
        orVertical
    End Enum

    Public Enum enumRulerAlignment
        raTopOrLeft
        raMiddle
        raBottomOrRight
    End Enum

    Public Enum enumScaleMode
        smPoints
        smPixels
        smCentimetres
        smInches
        smMillimetres
    End Enum

    Public Class RulerControl
        Inherits Control

        Private mOrientation As enumOrientation = enumOrientation.orHorizontal
        Private mAlignment As enumRulerAlignment = enumRulerAlignment.raBottomOrRight
        Private mScaleMode As enumScaleMode = enumScaleMode.smPoints
        Private mMajorInterval As Integer = 100
        Private mDivisions As Integer = 10
        Private mDivisionMarkFactor As Integer = 5
        Private mMiddleMarkFactor As Integer = 3
        Private mZoomFactor As Double = 1.0
        Private mStartValue As Double
        Private mActualSize As Boolean = True
        Private mVerticalNumbers As Boolean
        Private mMouseTrackingOn As Boolean
        Private mMousePos As Integer = -1

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Property Orientation As enumOrientation
            Get
                Return mOrientation
            End Get
            Set(value As enumOrientation)
                mOrientation = value : Invalidate()
            End Set
        End Property

        Public Property RulerAlignment As enumRulerAlignment
            Get
                Return mAlignment
            End Get
            Set(value As enumRulerAlignment)
                mAlignment = value : Invalidate()
            End Set
        End Property

        Public Property ScaleMode As enumScaleMode
            Get
                Return mScaleMode
            End Get
            Set(value As enumScaleMode)
                mScaleMode = value : Invalidate()
            End Set
        End Property

        Public Property MajorInterval As Integer
            Get
                Return mMajorInterval
            End Get
            Set(value As Integer)
                mMajorInterval = Math.Max(1, value) : Invalidate()
            End Set
        End Property

        Public Property Divisions As Integer
            Get
                Return mDivisions
            End Get
            Set(value As Integer)
                mDivisions = Math.Max(1, value) : Invalidate()
            End Set
        End Property

        Public Property DivisionMarkFactor As Integer
            Get
                Return mDivisionMarkFactor
            End Get
            Set(value As Integer)
                mDivisionMarkFactor = Math.Max(1, value) : Invalidate()
            End Set
        End Property

        Public Property MiddleMarkFactor As Integer
            Get
                Return mMiddleMarkFactor
            End Get
            Set(value As Integer)
                mMiddleMarkFactor = Math.Max(1, value) : Invalidate()
            End Set
        End Property

        Public Property ZoomFactor As Double
            Get
                Return mZoomFactor
            End Get
            Set(value As Double)
                If value > 0 Then mZoomFactor = value : Invalidate()
            End Set
        End Property

        Public Property StartValue As Double
            Get
                Return mStartValue
            End Get
            Set(value As Double)
                mStartValue = value : Invalidate()
            End Set
        End Property

        ''' <summary>True: units are measured with the screen's real resolution; False: 96 dpi.</summary>
        Public Property ActualSize As Boolean
            Get
                Return mActualSize
            End Get
            Set(value As Boolean)
                mActualSize = value : Invalidate()
            End Set
        End Property

        Public Property VerticalNumbers As Boolean
            Get
                Return mVerticalNumbers
            End Get
            Set(value As Boolean)
                mVerticalNumbers = value : Invalidate()
            End Set
        End Property

        Public Property MouseTrackingOn As Boolean
            Get
                Return mMouseTrackingOn
            End Get
            Set(value As Boolean)
                mMouseTrackingOn = value : Invalidate()
            End Set
        End Property

        ''' <summary>Screen pixels in one unit of the scale mode.</summary>
        Private Function PixelsPerUnit(g As Graphics) As Double
            Dim dpi As Double = If(mActualSize, If(mOrientation = enumOrientation.orHorizontal, g.DpiX, g.DpiY), 96.0)
            Select Case mScaleMode
                Case enumScaleMode.smPoints : Return dpi / 72.0
                Case enumScaleMode.smCentimetres : Return dpi / 2.54
                Case enumScaleMode.smInches : Return dpi
                Case enumScaleMode.smMillimetres : Return dpi / 25.4
                Case Else : Return 1.0
            End Select
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim horizontal As Boolean = (mOrientation = enumOrientation.orHorizontal)
            Dim length As Integer = If(horizontal, Width, Height)
            Dim depth As Integer = If(horizontal, Height, Width)
            ' Pixels and points number every MajorInterval units; centimetres and inches every
            ' unit; millimetres every ten.
            Dim unitsPerMajor As Double
            Select Case mScaleMode
                Case enumScaleMode.smCentimetres, enumScaleMode.smInches : unitsPerMajor = 1
                Case enumScaleMode.smMillimetres : unitsPerMajor = 10
                Case Else : unitsPerMajor = mMajorInterval
            End Select
            Dim majorPx As Double = unitsPerMajor * PixelsPerUnit(g) * mZoomFactor
            Dim stepPx As Double = majorPx / mDivisions
            Using pen As New Pen(ForeColor), brush As New SolidBrush(ForeColor)
                Dim i As Integer = 0
                Dim pos As Double = 0
                While pos <= length
                    Dim markLen As Integer
                    If i Mod mDivisions = 0 Then
                        markLen = depth
                        Dim label As String = Math.Round(mStartValue + (i \ mDivisions) * unitsPerMajor, 2).ToString()
                        If horizontal Then
                            g.DrawString(label, Font, brush, CSng(pos + 2), 0)
                        ElseIf mVerticalNumbers Then
                            Using sf As New StringFormat(StringFormatFlags.DirectionVertical)
                                g.DrawString(label, Font, brush, 0, CSng(pos + 2), sf)
                            End Using
                        Else
                            g.DrawString(label, Font, brush, 0, CSng(pos + 2))
                        End If
                    ElseIf mDivisions Mod 2 = 0 AndAlso i Mod mDivisions = mDivisions \ 2 Then
                        markLen = depth * mMiddleMarkFactor \ 10
                    Else
                        markLen = depth * mDivisionMarkFactor \ 20
                    End If
                    DrawMark(g, pen, CInt(pos), markLen, depth, horizontal)
                    i += 1
                    pos = i * stepPx
                End While
                If mMouseTrackingOn AndAlso mMousePos >= 0 Then
                    Using trackPen As New Pen(Color.Red)
                        DrawMark(g, trackPen, mMousePos, depth, depth, horizontal)
                    End Using
                End If
            End Using
        End Sub

        Private Sub DrawMark(g As Graphics, pen As Pen, pos As Integer, markLen As Integer, depth As Integer, horizontal As Boolean)
            Dim a As Integer, b As Integer
            Select Case mAlignment
                Case enumRulerAlignment.raTopOrLeft : a = 0 : b = markLen
                Case enumRulerAlignment.raMiddle : a = (depth - markLen) \ 2 : b = a + markLen
                Case Else : a = depth - markLen : b = depth
            End Select
            If horizontal Then g.DrawLine(pen, pos, a, pos, b) Else g.DrawLine(pen, a, pos, b, pos)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If mMouseTrackingOn Then
                mMousePos = If(mOrientation = enumOrientation.orHorizontal, e.X, e.Y)
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            mMousePos = -1
            Invalidate()
        End Sub
    End Class

End Namespace
