Namespace SynoBex

    ''' <summary>
    ''' A colour slider: a bar filled with a gradient from BarGradientColor1 to BarGradientColor2,
    ''' and a marker under it at the current Value. Pressing or dragging with the left button over
    ''' the bar sets Value from the pointer's x.
    ''' </summary>
    Public Class SynoBex
        Inherits Control

        ''' <summary>The direction of the marker's gradient, from TrackColor to GradientTrackColor.</summary>
        Public Enum MyReturnedValues
            ''' <summary>
            ''' Horizontal makes OnPaint shade the marker left to right and Vertical top to bottom;
            ''' Vertical is the default held in _SizeMode.
            ''' </summary>
            Horizontal
            Vertical
        End Enum

        ''' <summary>
        ''' Raised only from the Value setter, after clamping and only when the stored number
        ''' changes, so pressing or dragging the bar and re-clamping after a MinimumValue or
        ''' MaximumValue change all reach handlers through the same path.
        ''' </summary>
        Public Event ValueChanged As EventHandler

        ''' <summary>
        ''' The clamp in the Value setter applies Math.Min with the maximum first and Math.Max with
        ''' the minimum last, so if MinimumValue is above MaximumValue every value becomes
        ''' MinimumValue.
        ''' </summary>
        Private _Value As Integer = 0
        Private _MinimumValue As Integer = 0
        Private _MaximumValue As Integer = 100
        Private _BarGradientColor1 As Color = Color.Black
        Private _BarGradientColor2 As Color = Color.White
        Private _BarBoarderColor As Color = Color.Black
        Private _TrackColor As Color = Color.Black
        Private _GradientTrackColor As Color = Color.Gray
        Private _MouseMoveTrackColor As Color = Color.Gray
        Private _MouseMoveGradientTrackColor As Color = Color.Silver
        Private _MouseDownTrackColor As Color = Color.Gray
        Private _MouseDownGradientTrackColor As Color = Color.Red
        Private _BarImage As Bitmap
        ''' <summary>
        ''' _ImageLocation and _ImageSize define the bar rectangle and also the span that maps the
        ''' value range to x. With the defaults the bar covers x 6 to 106 of a 112-pixel control,
        ''' leaving room for half of the 8-pixel marker at each end.
        ''' </summary>
        Private _ImageLocation As New Point(6, 0)
        Private _ImageSize As New Size(100, 9)
        ''' <summary>
        ''' Top of the marker. The default of 9 equals the default bar height, so the marker starts
        ''' just under the bar and fills the remaining 9 pixels of the default height of 18.
        ''' </summary>
        Private _Track_Y As Integer = 9
        Private _TrackBarBoarderWidth As Integer = 1
        Private _SizeMode As MyReturnedValues = MyReturnedValues.Vertical

        ' True while the pointer is over the control, and while the left button is held on it.
        Private MouseOver As Boolean
        ''' <summary>
        ''' Set only between a left-button press and its release, and checked before MouseOver when
        ''' choosing colours, so pressed colours win while the pointer is also over the control.
        ''' </summary>
        Private MouseIsDown As Boolean

        Public Sub New()
            ' Double buffering draws each repaint off-screen first, which matters because every
            ' value change during a drag invalidates the control.
            DoubleBuffered = True
            ' The default size fits the default layout: 6 + 100 + 6 pixels across, and 9 pixels of
            ' bar plus 9 of marker down.
            Size = New Size(112, 18)
        End Sub

        Public Property Value As Integer
            Get
                Return _Value
            End Get
            Set(ByVal v As Integer)
                ' Clamps before comparing, e.g. with range 0 to 255 an input of 300 gives Min(255,
                ' 300) = 255 and then Max(0, 255) = 255.
                v = Math.Max(_MinimumValue, Math.Min(_MaximumValue, v))
                ' Returning early keeps a repeated or re-clamped equal value from repainting or
                ' raising ValueChanged a second time.
                If v = _Value Then Return
                ' The field is stored before the event is raised, so handlers that read Value get
                ' the new number.
                _Value = v
                Invalidate()
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property MinimumValue As Integer
            Get
                Return _MinimumValue
            End Get
            Set(ByVal v As Integer)
                _MinimumValue = v
                ' Running the setter again re-clamps the current value against the new bound, e.g.
                ' a value of 50 with a new minimum of 80 becomes 80 and raises ValueChanged.
                Value = _Value
                ' Still needed when the value is unchanged, since the setter then returns without
                ' repainting, yet ValueToX places the marker by the range as well as the value.
                Invalidate()
            End Set
        End Property

        Public Property MaximumValue As Integer
            Get
                Return _MaximumValue
            End Get
            Set(ByVal v As Integer)
                _MaximumValue = v
                ' Same re-clamp as for the minimum: a value of 200 with a new maximum of 100
                ' becomes 100.
                Value = _Value
                Invalidate()
            End Set
        End Property

        Public Property BarGradientColor1 As Color
            Get
                Return _BarGradientColor1
            End Get
            Set(ByVal v As Color)
                _BarGradientColor1 = v
                Invalidate()
            End Set
        End Property

        Public Property BarGradientColor2 As Color
            Get
                Return _BarGradientColor2
            End Get
            Set(ByVal v As Color)
                _BarGradientColor2 = v
                Invalidate()
            End Set
        End Property

        Public Property BarBoarderColor As Color
            Get
                Return _BarBoarderColor
            End Get
            Set(ByVal v As Color)
                _BarBoarderColor = v
                Invalidate()
            End Set
        End Property

        Public Property TrackColor As Color
            Get
                Return _TrackColor
            End Get
            Set(ByVal v As Color)
                _TrackColor = v
                Invalidate()
            End Set
        End Property

        Public Property GradientTrackColor As Color
            Get
                Return _GradientTrackColor
            End Get
            Set(ByVal v As Color)
                _GradientTrackColor = v
                Invalidate()
            End Set
        End Property

        Public Property MouseMoveTrackColor As Color
            Get
                Return _MouseMoveTrackColor
            End Get
            Set(ByVal v As Color)
                _MouseMoveTrackColor = v
                Invalidate()
            End Set
        End Property

        Public Property MouseMoveGradientTrackColor As Color
            Get
                Return _MouseMoveGradientTrackColor
            End Get
            Set(ByVal v As Color)
                _MouseMoveGradientTrackColor = v
                Invalidate()
            End Set
        End Property

        Public Property MouseDownTrackColor As Color
            Get
                Return _MouseDownTrackColor
            End Get
            Set(ByVal v As Color)
                _MouseDownTrackColor = v
                Invalidate()
            End Set
        End Property

        Public Property MouseDownGradientTrackColor As Color
            Get
                Return _MouseDownGradientTrackColor
            End Get
            Set(ByVal v As Color)
                _MouseDownGradientTrackColor = v
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Drawn stretched over the whole bar rectangle, above the gradient and below the border;
        ''' Nothing just leaves the gradient showing.
        ''' </summary>
        Public Property BarImage As Bitmap
            Get
                Return _BarImage
            End Get
            Set(ByVal v As Bitmap)
                _BarImage = v
                Invalidate()
            End Set
        End Property

        Public Property ImageLocation As Point
            Get
                Return _ImageLocation
            End Get
            Set(ByVal v As Point)
                _ImageLocation = v
                Invalidate()
            End Set
        End Property

        Public Property ImageSize As Size
            Get
                Return _ImageSize
            End Get
            Set(ByVal v As Size)
                _ImageSize = v
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The marker runs from this y down to the bottom edge, so a value at or beyond Height
        ''' leaves the marker undrawn.
        ''' </summary>
        Public Property Track_Y As Integer
            Get
                Return _Track_Y
            End Get
            Set(ByVal v As Integer)
                _Track_Y = v
                Invalidate()
            End Set
        End Property

        Public Property TrackBarBoarderWidth As Integer
            Get
                Return _TrackBarBoarderWidth
            End Get
            Set(ByVal v As Integer)
                _TrackBarBoarderWidth = v
                Invalidate()
            End Set
        End Property

        Public Property SizeMode As MyReturnedValues
            Get
                Return _SizeMode
            End Get
            Set(ByVal v As MyReturnedValues)
                _SizeMode = v
                Invalidate()
            End Set
        End Property

        ''' <summary>The x of the marker: MinimumValue at the bar's left edge, MaximumValue at its right.</summary>
        Private Function ValueToX() As Integer
            ' An empty range would divide by zero below, so the marker then sits at the bar's left
            ' edge.
            If _MaximumValue = _MinimumValue Then Return _ImageLocation.X
            ' The slash divides as Double and CInt rounds to nearest, e.g. range 0 to 255, bar at
            ' x 6 and 436 wide, value 128: 128 × 436 / 255 ≈ 218.85, which rounds to 219, giving x
            ' 225.
            Return _ImageLocation.X + CInt((_Value - _MinimumValue) * _ImageSize.Width / (_MaximumValue - _MinimumValue))
        End Function

        Private Sub SetValueFromX(ByVal x As Integer)
            ' A zero or negative width would make the divisor below unusable, so the value is left
            ' as it is.
            If _ImageSize.Width <= 0 Then Return
            ' The inverse of ValueToX, with the setter doing the clamping, e.g. x 224 gives 218 ×
            ' 255 / 436 = 127.5, which CInt rounds to the even 128, while x 1000 gives about 581
            ' and x −50 a negative number, clamped to 255 and 0.
            Value = _MinimumValue + CInt((x - _ImageLocation.X) * (_MaximumValue - _MinimumValue) / _ImageSize.Width)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim bar As New Rectangle(_ImageLocation, _ImageSize)
            ' A LinearGradientBrush cannot be built on an empty rectangle, so a zero-sized bar
            ' skips the image and border as well.
            If bar.Width > 0 AndAlso bar.Height > 0 Then
                Using brush As New Drawing2D.LinearGradientBrush(bar, _BarGradientColor1, _BarGradientColor2, Drawing2D.LinearGradientMode.Horizontal)
                    g.FillRectangle(brush, bar)
                End Using
                If _BarImage IsNot Nothing Then g.DrawImage(_BarImage, bar)
                ' The border is drawn last so it lies over both the gradient and the image.
                Using pen As New Pen(_BarBoarderColor, _TrackBarBoarderWidth)
                    g.DrawRectangle(pen, bar)
                End Using
            End If

            Dim x As Integer = ValueToX()
            ' An 8-pixel-wide box centred on the value's x, e.g. value 0 with the defaults gives x
            ' 6 and a box from x 2 to x 10.
            Dim marker As New Rectangle(x - 4, _Track_Y, 8, Height - _Track_Y)
            ' Also keeps the marker's gradient brush from getting an empty rectangle.
            If marker.Height <= 0 Then Return
            Dim c1 As Color = _TrackColor
            Dim c2 As Color = _GradientTrackColor
            If MouseIsDown Then
                c1 = _MouseDownTrackColor
                c2 = _MouseDownGradientTrackColor
            ElseIf MouseOver Then
                c1 = _MouseMoveTrackColor
                c2 = _MouseMoveGradientTrackColor
            End If
            Dim mode As Drawing2D.LinearGradientMode = If(_SizeMode = MyReturnedValues.Horizontal, Drawing2D.LinearGradientMode.Horizontal, Drawing2D.LinearGradientMode.Vertical)
            Using brush As New Drawing2D.LinearGradientBrush(marker, c1, c2, mode)
                ' The triangle's apex sits at the value's x on the top edge and its base along the
                ' bottom, so it points up at the bar.
                g.FillPolygon(brush, New Point() {New Point(x, marker.Top), New Point(marker.Left, marker.Bottom), New Point(marker.Right, marker.Bottom)})
            End Using
        End Sub

        Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
            ' Repaints so the marker switches to the hover colours.
            MouseOver = True
            Invalidate()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            ' Only the hover flag is cleared, so a held button keeps the pressed colours until it
            ' is released.
            MouseOver = False
            Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If e.Button = MouseButtons.Left Then
                MouseIsDown = True
                ' Setting the value on the press itself lets a plain click jump to that point
                ' without any drag.
                SetValueFromX(e.X)
                Invalidate()
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            ' Moves without the left button leave Value alone; no Invalidate is needed here
            ' because the Value setter repaints whenever the value changes.
            If e.Button = MouseButtons.Left Then SetValueFromX(e.X)
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            If e.Button = MouseButtons.Left Then
                ' Hover colours come back after release if the pointer is still over the control.
                MouseIsDown = False
                Invalidate()
            End If
            MyBase.OnMouseUp(e)
        End Sub

    End Class

End Namespace
