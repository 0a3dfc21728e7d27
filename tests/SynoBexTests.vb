''' <summary>
''' Tests the slider on its own, built as NewSlider lays it out: a 436-pixel bar from x 6 with range
''' 0 to 255, so a pointer x maps to (x − 6) × 255 / 436 before clamping. One test covers clamping
''' and how often ValueChanged fires, and the other raises press and drag events through reflection
''' and checks the mapped values.
''' </summary>
Public Class SynoBexTests

    ''' <summary>A slider laid out as the form's designer lays out CBR, CBG and CBB.</summary>
    Private Shared Function NewSlider() As Slider
        Return New Slider With {.Size = New Size(450, 18), .ImageLocation = New Point(6, 0),
            .ImageSize = New Size(436, 9), .MinimumValue = 0, .MaximumValue = 255, .Track_Y = 9}
    End Function

    <Fact>
    Public Sub ValueIsClampedAndRaisesValueChangedOncePerChange()
        Dim s As Slider = NewSlider()
        Dim raised As Integer = 0
        AddHandler s.ValueChanged, Sub(sender, e) raised += 1
        s.Value = 300
        Assert.Equal(255, s.Value)
        ' 255 is already stored after the clamp, so no second event is raised.
        s.Value = 255
        Assert.Equal(1, raised)
        s.Value = -5
        Assert.Equal(0, s.Value)
        Assert.Equal(2, raised)
    End Sub

    <Fact>
    Public Sub PressAndDragMapThePointerAcrossTheBar()
        Dim s As Slider = NewSlider()
        Raise(s, "OnMouseDown", Mouse(MouseButtons.Left, 442, 4))
        Assert.Equal(255, s.Value)
        ' Each pair is a pointer x and its expected value; 224 gives 127.5, which rounds to 128.
        For Each pair In {({6, 0}), ({224, 128}), ({1000, 255}), ({-50, 0})}
            Raise(s, "OnMouseMove", Mouse(MouseButtons.Left, pair(0), 4))
            Assert.Equal(pair(1), s.Value)
        Next
        Raise(s, "OnMouseMove", Mouse(MouseButtons.None, 224, 4))
        Assert.Equal(0, s.Value)
    End Sub

End Class
