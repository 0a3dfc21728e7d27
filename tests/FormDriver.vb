''' <summary>
''' Drives the real form as a user would: reaches its controls by name and raises their
''' protected mouse events by reflection.
''' </summary>
Friend Module FormDriver

    Public Function Ctl(ByVal f As Form, ByVal name As String) As Control
        Return f.Controls(name)
    End Function

    Public Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {e})
    End Sub

    Public Function Mouse(ByVal button As MouseButtons, ByVal x As Integer, ByVal y As Integer) As MouseEventArgs
        Return New MouseEventArgs(button, 1, x, y, 0)
    End Function

    ''' <summary>
    ''' Shows the form with the pointer away from it, and lets it paint, so the screen holds what
    ''' the user sees.
    ''' </summary>
    Public Sub ShowAndPaint(ByVal f As Form)
        Cursor.Position = Point.Empty
        f.Show()
        For i As Integer = 1 To 20
            f.Refresh()
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>Runs the message loop until the form's Timer1 has ticked and stopped itself.</summary>
    Public Sub WaitForTimer(ByVal f As Form)
        Dim timer As Timer = f.GetType().GetProperty("Timer1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
        Dim until As Date = Date.Now.AddSeconds(5)
        Do While timer.Enabled AndAlso Date.Now < until
            Application.DoEvents()
        Loop
        Assert.False(timer.Enabled, "Timer1 did not tick")
    End Sub

    Public Function ScreenPixel(ByVal p As Point) As Color
        Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp)
            g.CopyFromScreen(p, Point.Empty, bmp.Size)
            Return bmp.GetPixel(0, 0)
        End Using
    End Function

End Module
