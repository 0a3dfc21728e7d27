<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ColorPicker
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ColorPicker))
        Me.CBB = New SynoBex.SynoBex()
        Me.CBG = New SynoBex.SynoBex()
        Me.CBR = New SynoBex.SynoBex()
        Me.HC = New System.Windows.Forms.Panel()
        Me.MC = New System.Windows.Forms.Panel()
        Me.LR = New System.Windows.Forms.Label()
        Me.C1 = New System.Windows.Forms.PictureBox()
        Me.HexC = New System.Windows.Forms.TextBox()
        Me.R = New System.Windows.Forms.TextBox()
        Me.LH = New System.Windows.Forms.Label()
        Me.G = New System.Windows.Forms.TextBox()
        Me.B = New System.Windows.Forms.TextBox()
        Me.LG = New System.Windows.Forms.Label()
        Me.LB = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.C1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CBB
        '
        Me.CBB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CBB.BarBoarderColor = System.Drawing.Color.Black
        Me.CBB.BarGradientColor1 = System.Drawing.Color.Black
        Me.CBB.BarGradientColor2 = System.Drawing.Color.Blue
        Me.CBB.BarImage = CType(resources.GetObject("CBB.BarImage"), System.Drawing.Bitmap)
        Me.CBB.GradientTrackColor = System.Drawing.Color.Gray
        Me.CBB.ImageLocation = New System.Drawing.Point(6, 0)
        Me.CBB.ImageSize = New System.Drawing.Size(436, 9)
        Me.CBB.Location = New System.Drawing.Point(39, 94)
        Me.CBB.MaximumValue = 255
        Me.CBB.MinimumValue = 0
        Me.CBB.MouseDownGradientTrackColor = System.Drawing.Color.Red
        Me.CBB.MouseDownTrackColor = System.Drawing.Color.Gray
        Me.CBB.MouseMoveGradientTrackColor = System.Drawing.Color.Silver
        Me.CBB.MouseMoveTrackColor = System.Drawing.Color.Gray
        Me.CBB.Name = "CBB"
        Me.CBB.Size = New System.Drawing.Size(450, 18)
        Me.CBB.SizeMode = SynoBex.SynoBex.MyReturnedValues.Vertical
        Me.CBB.TabIndex = 45
        Me.CBB.Track_Y = 9
        Me.CBB.TrackBarBoarderWidth = 1
        Me.CBB.TrackColor = System.Drawing.Color.Black
        Me.CBB.Value = 0
        '
        'CBG
        '
        Me.CBG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CBG.BarBoarderColor = System.Drawing.Color.Black
        Me.CBG.BarGradientColor1 = System.Drawing.Color.Black
        Me.CBG.BarGradientColor2 = System.Drawing.Color.Lime
        Me.CBG.BarImage = CType(resources.GetObject("CBG.BarImage"), System.Drawing.Bitmap)
        Me.CBG.GradientTrackColor = System.Drawing.Color.Gray
        Me.CBG.ImageLocation = New System.Drawing.Point(6, 0)
        Me.CBG.ImageSize = New System.Drawing.Size(436, 9)
        Me.CBG.Location = New System.Drawing.Point(38, 67)
        Me.CBG.MaximumValue = 255
        Me.CBG.MinimumValue = 0
        Me.CBG.MouseDownGradientTrackColor = System.Drawing.Color.Red
        Me.CBG.MouseDownTrackColor = System.Drawing.Color.Gray
        Me.CBG.MouseMoveGradientTrackColor = System.Drawing.Color.Silver
        Me.CBG.MouseMoveTrackColor = System.Drawing.Color.Gray
        Me.CBG.Name = "CBG"
        Me.CBG.Size = New System.Drawing.Size(450, 18)
        Me.CBG.SizeMode = SynoBex.SynoBex.MyReturnedValues.Vertical
        Me.CBG.TabIndex = 44
        Me.CBG.Track_Y = 9
        Me.CBG.TrackBarBoarderWidth = 1
        Me.CBG.TrackColor = System.Drawing.Color.Black
        Me.CBG.Value = 0
        '
        'CBR
        '
        Me.CBR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CBR.BarBoarderColor = System.Drawing.Color.Black
        Me.CBR.BarGradientColor1 = System.Drawing.Color.Black
        Me.CBR.BarGradientColor2 = System.Drawing.Color.Red
        Me.CBR.BarImage = CType(resources.GetObject("CBR.BarImage"), System.Drawing.Bitmap)
        Me.CBR.GradientTrackColor = System.Drawing.Color.Gray
        Me.CBR.ImageLocation = New System.Drawing.Point(6, 0)
        Me.CBR.ImageSize = New System.Drawing.Size(436, 9)
        Me.CBR.Location = New System.Drawing.Point(39, 41)
        Me.CBR.MaximumValue = 255
        Me.CBR.MinimumValue = 0
        Me.CBR.MouseDownGradientTrackColor = System.Drawing.Color.Red
        Me.CBR.MouseDownTrackColor = System.Drawing.Color.Gray
        Me.CBR.MouseMoveGradientTrackColor = System.Drawing.Color.Silver
        Me.CBR.MouseMoveTrackColor = System.Drawing.Color.Gray
        Me.CBR.Name = "CBR"
        Me.CBR.Size = New System.Drawing.Size(450, 18)
        Me.CBR.SizeMode = SynoBex.SynoBex.MyReturnedValues.Vertical
        Me.CBR.TabIndex = 43
        Me.CBR.Track_Y = 9
        Me.CBR.TrackBarBoarderWidth = 1
        Me.CBR.TrackColor = System.Drawing.Color.Black
        Me.CBR.Value = 0
        '
        'HC
        '
        Me.HC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HC.BackColor = System.Drawing.Color.Black
        Me.HC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HC.Location = New System.Drawing.Point(439, 17)
        Me.HC.Margin = New System.Windows.Forms.Padding(0)
        Me.HC.Name = "HC"
        Me.HC.Size = New System.Drawing.Size(20, 20)
        Me.HC.TabIndex = 41
        '
        'MC
        '
        Me.MC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MC.BackColor = System.Drawing.Color.Black
        Me.MC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MC.Location = New System.Drawing.Point(458, 17)
        Me.MC.Margin = New System.Windows.Forms.Padding(0)
        Me.MC.Name = "MC"
        Me.MC.Size = New System.Drawing.Size(20, 20)
        Me.MC.TabIndex = 42
        '
        'LR
        '
        Me.LR.AutoSize = True
        Me.LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LR.ForeColor = System.Drawing.Color.Silver
        Me.LR.Location = New System.Drawing.Point(15, 41)
        Me.LR.Name = "LR"
        Me.LR.Size = New System.Drawing.Size(18, 16)
        Me.LR.TabIndex = 34
        Me.LR.Text = "R"
        '
        'C1
        '
        Me.C1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1.Image = CType(resources.GetObject("C1.Image"), System.Drawing.Image)
        Me.C1.Location = New System.Drawing.Point(39, 117)
        Me.C1.Name = "C1"
        Me.C1.Size = New System.Drawing.Size(450, 95)
        Me.C1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.C1.TabIndex = 32
        Me.C1.TabStop = False
        '
        'HexC
        '
        Me.HexC.BackColor = System.Drawing.Color.DarkGray
        Me.HexC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HexC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.HexC.Location = New System.Drawing.Point(61, 17)
        Me.HexC.MaxLength = 6
        Me.HexC.Name = "HexC"
        Me.HexC.Size = New System.Drawing.Size(72, 20)
        Me.HexC.TabIndex = 39
        Me.HexC.Text = "000000"
        Me.HexC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'R
        '
        Me.R.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.R.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.R.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R.ForeColor = System.Drawing.Color.LightGray
        Me.R.Location = New System.Drawing.Point(495, 38)
        Me.R.MaxLength = 3
        Me.R.Name = "R"
        Me.R.Size = New System.Drawing.Size(20, 18)
        Me.R.TabIndex = 33
        Me.R.Text = "00"
        Me.R.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LH
        '
        Me.LH.AutoSize = True
        Me.LH.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LH.ForeColor = System.Drawing.Color.Silver
        Me.LH.Location = New System.Drawing.Point(15, 19)
        Me.LH.Name = "LH"
        Me.LH.Size = New System.Drawing.Size(45, 16)
        Me.LH.TabIndex = 40
        Me.LH.Text = "Hex  #"
        '
        'G
        '
        Me.G.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.G.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.G.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.G.ForeColor = System.Drawing.Color.LightGray
        Me.G.Location = New System.Drawing.Point(495, 65)
        Me.G.MaxLength = 3
        Me.G.Name = "G"
        Me.G.Size = New System.Drawing.Size(20, 18)
        Me.G.TabIndex = 35
        Me.G.Text = "00"
        Me.G.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'B
        '
        Me.B.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.B.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B.ForeColor = System.Drawing.Color.LightGray
        Me.B.Location = New System.Drawing.Point(495, 91)
        Me.B.MaxLength = 3
        Me.B.Name = "B"
        Me.B.Size = New System.Drawing.Size(20, 18)
        Me.B.TabIndex = 37
        Me.B.Text = "00"
        Me.B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LG
        '
        Me.LG.AutoSize = True
        Me.LG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LG.ForeColor = System.Drawing.Color.Silver
        Me.LG.Location = New System.Drawing.Point(15, 67)
        Me.LG.Name = "LG"
        Me.LG.Size = New System.Drawing.Size(18, 16)
        Me.LG.TabIndex = 36
        Me.LG.Text = "G"
        '
        'LB
        '
        Me.LB.AutoSize = True
        Me.LB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB.ForeColor = System.Drawing.Color.Silver
        Me.LB.Location = New System.Drawing.Point(15, 93)
        Me.LB.Name = "LB"
        Me.LB.Size = New System.Drawing.Size(17, 16)
        Me.LB.TabIndex = 38
        Me.LB.Text = "B"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.Yellow
        Me.ToolTip1.ForeColor = System.Drawing.Color.Maroon
        '
        'ColorPicker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(531, 230)
        Me.Controls.Add(Me.CBB)
        Me.Controls.Add(Me.CBG)
        Me.Controls.Add(Me.CBR)
        Me.Controls.Add(Me.HC)
        Me.Controls.Add(Me.MC)
        Me.Controls.Add(Me.LR)
        Me.Controls.Add(Me.C1)
        Me.Controls.Add(Me.HexC)
        Me.Controls.Add(Me.R)
        Me.Controls.Add(Me.LH)
        Me.Controls.Add(Me.G)
        Me.Controls.Add(Me.B)
        Me.Controls.Add(Me.LG)
        Me.Controls.Add(Me.LB)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ColorPicker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ColorPicker"
        CType(Me.C1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CBB As SynoBex.SynoBex
    Friend WithEvents CBG As SynoBex.SynoBex
    Friend WithEvents CBR As SynoBex.SynoBex
    Friend WithEvents HC As System.Windows.Forms.Panel
    Friend WithEvents MC As System.Windows.Forms.Panel
    Friend WithEvents LR As System.Windows.Forms.Label
    Friend WithEvents C1 As System.Windows.Forms.PictureBox
    Friend WithEvents HexC As System.Windows.Forms.TextBox
    Friend WithEvents R As System.Windows.Forms.TextBox
    Friend WithEvents LH As System.Windows.Forms.Label
    Friend WithEvents G As System.Windows.Forms.TextBox
    Friend WithEvents B As System.Windows.Forms.TextBox
    Friend WithEvents LG As System.Windows.Forms.Label
    Friend WithEvents LB As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
