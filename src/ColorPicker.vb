''' <summary>
''' Keeps one RGB color in sync across the R, G and B texts, the bars CBR, CBG and CBB, the hex
''' string in HexC and the swatches MC and HC. Each channel's TextChanged handler clamps its value
''' to 0–255, rebuilds the hex string, repaints MC (and HC unless MM is "M"), recolors all three bar
''' gradients and pushes its value to its bar. Each bar's ValueChanged handler writes back to the
''' text, so the two directions feed each other. Moving over C1 starts Timer1, which samples one
''' screen pixel into the channels; leaving C1 restores the channels from HC.
''' </summary>
Public Class ColorPicker
   
    ''' <summary>
    ''' MM is "M" only between a mouse move over C1 and leaving it, so sampled colors reach MC but
    ''' leave HC alone.
    ''' </summary>
    Private MM As String = ""
    ''' <summary>
    ''' HH is only ever set to "", so the hex rebuild in each channel handler always runs.
    ''' </summary>
    Private HH As String = ""
    Private xr As Integer
    Private xg As Integer
    Private xb As Integer
 
    Private Scroll As String


    Private Sub R_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles R.TextChanged
        ' Non-numeric or empty text makes CDbl or FromArgb throw; each failing statement is
        ' skipped and the handler carries on.
        On Error Resume Next
        ' Setting R.Text here raises this handler again; the nested run sees the clamped value,
        ' e.g. "300" becomes "255".
        If CDbl(R.Text) > 255 Then
            R.Text = 255
        End If
        If CDbl(R.Text) < 0 Then
            R.Text = 0
        End If

        If HH = "" Then
            ' Hex gives unpadded uppercase digits; padding keeps two characters per channel, e.g.
            ' 10, 200, 5 gives "0AC805".
            Dim HexR As String = Hex(R.Text)
            If HexR.Length = 1 Then
                HexR = "0" & HexR
            End If
            Dim HexG As String = Hex(G.Text)
            If HexG.Length = 1 Then
                HexG = "0" & HexG
            End If
            Dim HexB As String = Hex(B.Text)
            If HexB.Length = 1 Then
                HexB = "0" & HexB
            End If
            HexC.Text = HexR & HexG & HexB
        End If

        If MM <> "M" Then
            HC.BackColor = Color.FromArgb(R.Text, G.Text, B.Text)
        End If
        MC.BackColor = Color.FromArgb(R.Text, G.Text, B.Text)

        ' Each gradient runs its own channel from 0 to 255 with the other two held at their
        ' current values.
        CBR.BarGradientColor1 = System.Drawing.Color.FromArgb(0, G.Text, B.Text)
        CBR.BarGradientColor2 = System.Drawing.Color.FromArgb(255, G.Text, B.Text)
        CBG.BarGradientColor1 = System.Drawing.Color.FromArgb(R.Text, 0, B.Text)
        CBG.BarGradientColor2 = System.Drawing.Color.FromArgb(R.Text, 255, B.Text)
        CBB.BarGradientColor1 = System.Drawing.Color.FromArgb(R.Text, G.Text, 0)
        CBB.BarGradientColor2 = System.Drawing.Color.FromArgb(R.Text, G.Text, 255)

        ' Any ValueChanged raised here goes through CBR_ValueChanged and writes the same value
        ' back to R.Text.
        CBR.Value = R.Text


    End Sub

    ''' <summary>
    ''' Same steps as R_TextChanged, clamping and pushing G instead.
    ''' </summary>
    Private Sub G_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles G.TextChanged
        On Error Resume Next
        If CDbl(G.Text) > 255 Then
            G.Text = 255
        End If
        If CDbl(G.Text) < 0 Then
            G.Text = 0
        End If

        If HH = "" Then
            Dim HexR As String = Hex(R.Text)
            If HexR.Length = 1 Then
                HexR = "0" & HexR
            End If
            Dim HexG As String = Hex(G.Text)
            If HexG.Length = 1 Then
                HexG = "0" & HexG
            End If
            Dim HexB As String = Hex(B.Text)
            If HexB.Length = 1 Then
                HexB = "0" & HexB
            End If
            HexC.Text = HexR & HexG & HexB
        End If
        If MM <> "M" Then
            HC.BackColor = Color.FromArgb(R.Text, G.Text, B.Text)
        End If
        MC.BackColor = Color.FromArgb(R.Text, G.Text, B.Text)

        CBR.BarGradientColor1 = System.Drawing.Color.FromArgb(0, G.Text, B.Text)
        CBR.BarGradientColor2 = System.Drawing.Color.FromArgb(255, G.Text, B.Text)
        CBG.BarGradientColor1 = System.Drawing.Color.FromArgb(R.Text, 0, B.Text)
        CBG.BarGradientColor2 = System.Drawing.Color.FromArgb(R.Text, 255, B.Text)
        CBB.BarGradientColor1 = System.Drawing.Color.FromArgb(R.Text, G.Text, 0)
        CBB.BarGradientColor2 = System.Drawing.Color.FromArgb(R.Text, G.Text, 255)

        CBG.Value = G.Text


    End Sub

    ''' <summary>
    ''' Same steps as R_TextChanged, clamping and pushing B instead.
    ''' </summary>
    Private Sub B_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles B.TextChanged
        On Error Resume Next
        If CDbl(B.Text) > 255 Then
            B.Text = 255
        End If
        If CDbl(B.Text) < 0 Then
            B.Text = 0
        End If

        If HH = "" Then
            Dim HexR As String = Hex(R.Text)
            If HexR.Length = 1 Then
                HexR = "0" & HexR
            End If
            Dim HexG As String = Hex(G.Text)
            If HexG.Length = 1 Then
                HexG = "0" & HexG
            End If
            Dim HexB As String = Hex(B.Text)
            If HexB.Length = 1 Then
                HexB = "0" & HexB
            End If
            HexC.Text = HexR & HexG & HexB
        End If

        If MM <> "M" Then
            HC.BackColor = Color.FromArgb(R.Text, G.Text, B.Text)
        End If
        MC.BackColor = Color.FromArgb(R.Text, G.Text, B.Text)

        CBR.BarGradientColor1 = System.Drawing.Color.FromArgb(0, G.Text, B.Text)
        CBR.BarGradientColor2 = System.Drawing.Color.FromArgb(255, G.Text, B.Text)
        CBG.BarGradientColor1 = System.Drawing.Color.FromArgb(R.Text, 0, B.Text)
        CBG.BarGradientColor2 = System.Drawing.Color.FromArgb(R.Text, 255, B.Text)
        CBB.BarGradientColor1 = System.Drawing.Color.FromArgb(R.Text, G.Text, 0)
        CBB.BarGradientColor2 = System.Drawing.Color.FromArgb(R.Text, G.Text, 255)

        CBB.Value = B.Text


    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        HH = ""
        ' A 1x1 bitmap receives a copy of the single screen pixel at the pointer.
        Dim myBitmap As New Bitmap(1, 1)
        Dim myGraphics As Graphics = Graphics.FromImage(myBitmap)
        myGraphics.CopyFromScreen(MousePosition, New Point(0, 0), myBitmap.Size)
        Dim Pixel As Color = myBitmap.GetPixel(0, 0)
        myGraphics.Dispose()
        myBitmap.Dispose()
        MC.BackColor = Pixel
        ' With a String and a number, + adds numerically, so "0" + 200 gives 200; each assignment
        ' fires that channel's handler in turn.
        R.Text = "0" + Pixel.R
        G.Text = "0" + Pixel.G
        B.Text = "0" + Pixel.B
        ' One sample per start; C1_MouseMove restarts the timer, so sampling follows pointer
        ' movement over C1.
        Timer1.Stop()
    End Sub
    Private Sub C1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1.MouseMove
        Timer1.Start()
        MM = "M"
        ' Dragging with the left button copies the current channels into HC.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            HC.BackColor = Color.FromArgb(R.Text, G.Text, B.Text)
        End If
    End Sub
    Private Sub C1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1.MouseLeave
        On Error Resume Next
        ' Round-tripping HC.BackColor through a pixel yields a plain ARGB color whose channels are
        ' written back.
        Dim myBitmap As New Bitmap(1, 1)
        myBitmap.SetPixel(0, 0, HC.BackColor)
        Dim Pixel As Color = myBitmap.GetPixel(0, 0)
        myBitmap.Dispose()
        HC.BackColor = Pixel
        R.Text = "0" + Pixel.R
        G.Text = "0" + Pixel.G
        B.Text = "0" + Pixel.B
        Timer1.Stop()
        ' MM is cleared last, so the handler runs triggered above still leave HC unchanged.
        MM = ""
    End Sub
    Private Sub C1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1.Click
        HC.BackColor = Color.FromArgb(R.Text, G.Text, B.Text)
    End Sub


    Private Sub ColorPicker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A cursor load failure is skipped so the form still loads.
        On Error Resume Next
        C1.Cursor = New Cursor("C:\Users\pc\Desktop\pen_i2.cur")
    End Sub

    Private Sub CBR_ValueChanged(sender As Object, e As EventArgs) Handles CBR.ValueChanged
        ' Bar-to-text direction; R_TextChanged then clamps and repaints.
        R.Text = CBR.Value
    End Sub

    Private Sub CBG_ValueChanged(sender As Object, e As EventArgs) Handles CBG.ValueChanged
        G.Text = CBG.Value
    End Sub

    Private Sub CBB_ValueChanged(sender As Object, e As EventArgs) Handles CBB.ValueChanged
        B.Text = CBB.Value
    End Sub
End Class
