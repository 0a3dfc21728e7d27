<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test shows the real form and moves the real pointer, and Hover reads pixels from the
''' screen, so the assembly-level setting stops tests from running in parallel and fighting over the
''' pointer and screen.
''' </summary>
Public Class ColorPickerTests

    ''' <summary>
    ''' Setting Text raises TextChanged just as typing does, and the boxes are filled in R, G, B
    ''' order.
    ''' </summary>
    Private Shared Sub Type(ByVal f As Form, ByVal r As String, ByVal g As String, ByVal b As String)
        Ctl(f, "R").Text = r
        Ctl(f, "G").Text = g
        Ctl(f, "B").Text = b
    End Sub

    Private Shared Sub AssertShows(ByVal f As Form, ByVal c As Color)
        Assert.Equal(c.R.ToString(), Ctl(f, "R").Text)
        Assert.Equal(c.G.ToString(), Ctl(f, "G").Text)
        Assert.Equal(c.B.ToString(), Ctl(f, "B").Text)
        ' Expects two uppercase hex digits per channel, e.g. 10, 0, 255 gives 0A00FF.
        Assert.Equal(c.R.ToString("X2") & c.G.ToString("X2") & c.B.ToString("X2"), Ctl(f, "HexC").Text)
    End Sub

    ''' <summary>Puts the pointer over C1 at p, moves the mouse there and waits for the sample.</summary>
    Private Shared Function Hover(ByVal f As Form, ByVal p As Point) As Color
        Dim c1 As Control = Ctl(f, "C1")
        Cursor.Position = c1.PointToScreen(p)
        Raise(c1, "OnMouseMove", Mouse(MouseButtons.None, p.X, p.Y))
        WaitForTimer(f)
        ' Compares against the pixel actually on screen at the pointer, so the test holds whatever
        ' the chart image looks like.
        Assert.Equal(ScreenPixel(c1.PointToScreen(p)).ToArgb(), Ctl(f, "MC").BackColor.ToArgb())
        AssertShows(f, Ctl(f, "MC").BackColor)
        Return Ctl(f, "MC").BackColor
    End Function

    <Fact>
    Public Sub StartupFormLoadsItsResourcesAndShows()
        ' Checks that Picker is the type declaring the program's entry point, so this is the form
        ' the program starts with.
        Assert.Equal(GetType(Picker), GetType(Picker).Assembly.EntryPoint.DeclaringType)
        Using f As New Picker()
            ShowAndPaint(f)
            Assert.True(f.Visible)
            Assert.NotNull(f.Icon)
            Assert.Equal(New Size(64, 16), CType(Ctl(f, "C1"), PictureBox).Image.Size)
            Assert.NotNull(CType(Ctl(f, "CBR"), Slider).BarImage)
        End Using
    End Sub

    <Fact>
    Public Sub TypingAChannelUpdatesHexSwatchesAndSliders()
        Using f As New Picker()
            ShowAndPaint(f)
            Type(f, "10", "0", "255")
            Assert.Equal("0A00FF", Ctl(f, "HexC").Text)
            Assert.Equal(Color.FromArgb(10, 0, 255).ToArgb(), Ctl(f, "MC").BackColor.ToArgb())
            Assert.Equal(Color.FromArgb(10, 0, 255).ToArgb(), Ctl(f, "HC").BackColor.ToArgb())
            Dim cbr As Slider = Ctl(f, "CBR")
            Assert.Equal({10, 0, 255}, {cbr.Value, CType(Ctl(f, "CBG"), Slider).Value, CType(Ctl(f, "CBB"), Slider).Value})
            ' The bar's ends are the current colour with red set to 0 and to 255 while green and
            ' blue stay fixed, here (0, 0, 255) and (255, 0, 255).
            Assert.Equal(Color.FromArgb(0, 0, 255).ToArgb(), cbr.BarGradientColor1.ToArgb())
            Assert.Equal(Color.FromArgb(255, 0, 255).ToArgb(), cbr.BarGradientColor2.ToArgb())

            ' Numbers outside 0 to 255 are expected to be rewritten to the nearest limit.
            Ctl(f, "G").Text = "300"
            Assert.Equal("255", Ctl(f, "G").Text)
            Ctl(f, "G").Text = "-5"
            Assert.Equal("0", Ctl(f, "G").Text)

            ' An emptied box must still leave the boxes and hex agreeing with whatever colour MC's
            ' BackColor holds.
            Ctl(f, "R").Text = ""
            AssertShows(f, Ctl(f, "MC").BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub DraggingASliderMovesItsBoxHexAndSwatch()
        Using f As New Picker()
            ShowAndPaint(f)
            Dim cbg As Slider = Ctl(f, "CBG")
            ' x 6 and x 442 are the two ends of a 436-pixel bar starting at x 6, which map to 0
            ' and 255 as in SynoBexTests.
            Raise(cbg, "OnMouseDown", Mouse(MouseButtons.Left, 6, 4))
            Raise(cbg, "OnMouseMove", Mouse(MouseButtons.Left, 442, 4))
            Raise(cbg, "OnMouseUp", Mouse(MouseButtons.Left, 442, 4))
            Assert.Equal("255", Ctl(f, "G").Text)
            Assert.Equal("00FF00", Ctl(f, "HexC").Text)
            Assert.Equal(Color.FromArgb(0, 255, 0).ToArgb(), Ctl(f, "MC").BackColor.ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub HoveringOverTheChartSamplesTheScreenAndKeepsHC()
        Using f As New Picker()
            ShowAndPaint(f)
            Type(f, "1", "2", "3")
            Dim left As Color = Hover(f, New Point(5, 5))
            Dim middle As Color = Hover(f, New Point(Ctl(f, "C1").Width \ 2, 5))
            ' Different samples at two points show that the sample follows the pointer.
            Assert.NotEqual(left.ToArgb(), middle.ToArgb())
            ' Hovering alone must not change HC's BackColor from the typed colour.
            Assert.Equal(Color.FromArgb(1, 2, 3).ToArgb(), Ctl(f, "HC").BackColor.ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub ClickingOrDraggingOnTheChartKeepsTheSample()
        Using f As New Picker()
            ShowAndPaint(f)
            Dim c1 As Control = Ctl(f, "C1")
            Dim sample As Color = Hover(f, New Point(5, 5))
            Raise(c1, "OnClick", EventArgs.Empty)
            Assert.Equal(sample.ToArgb(), Ctl(f, "HC").BackColor.ToArgb())

            Dim other As Color = Hover(f, New Point(c1.Width \ 2, 5))
            ' A left-button drag over the chart must keep the sample taken at the new point.
            Raise(c1, "OnMouseMove", Mouse(MouseButtons.Left, c1.Width \ 2, 5))
            Assert.Equal(other.ToArgb(), Ctl(f, "HC").BackColor.ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub LeavingTheChartRestoresTheKeptColour()
        Using f As New Picker()
            ShowAndPaint(f)
            Type(f, "1", "2", "3")
            Hover(f, New Point(5, 5))
            Raise(Ctl(f, "C1"), "OnMouseLeave", EventArgs.Empty)
            ' After leaving, the boxes and hex must show the typed colour again, not the last
            ' hovered sample.
            AssertShows(f, Color.FromArgb(1, 2, 3))
            Assert.Equal(Color.FromArgb(1, 2, 3).ToArgb(), Ctl(f, "MC").BackColor.ToArgb())
        End Using
    End Sub

End Class
