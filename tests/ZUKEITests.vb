' The drawing window ZUKEI, as the main window's 図形 opens it.
Public Class ZUKEITests
    Private xg, yg As Integer()

    ' Opens ZUKEI with all of its picture on the screen.
    Private Function Draw() As ZUKEI
        Invoke(Main, "DrawZukei")
        Dim z As New ZUKEI With {.StartPosition = FormStartPosition.Manual, .Location = System.Drawing.Point.Empty}
        z.Show()
        For i = 1 To 10 : Application.DoEvents() : Threading.Thread.Sleep(50) : Next
        Return z
    End Function

    ' Draws with 描画 and takes the picture as shown on the screen, with the node positions.
    Private Function Shot(z As ZUKEI) As System.Drawing.Bitmap
        Invoke(z, "Button1_Click", z.Button1, EventArgs.Empty)
        xg = CType(GetType(ZUKEI).GetField("XG", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(z), Integer())
        yg = CType(GetType(ZUKEI).GetField("YG", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(z), Integer())
        Dim size = z.PictureBox1.Size
        Shot = New System.Drawing.Bitmap(size.Width, size.Height)
        System.Drawing.Graphics.FromImage(Shot).CopyFromScreen(z.PictureBox1.PointToScreen(System.Drawing.Point.Empty), System.Drawing.Point.Empty, size)
        z.Close()
    End Function

    <Fact>
    Public Sub MomentArrowheadStaysAtNode()
        LoadModel(Sample("frame.MRX"))
        Dim z = Draw()
        z.CheckBox3.Checked = True
        Dim pic = Shot(z)
        ' Blue strokes (the axis letters at the lower left aside) lie around the loaded node 3.
        Dim far = 0, near = 0
        For x = 0 To pic.Width - 1
            For y = 0 To pic.Height - 1
                Dim c = pic.GetPixel(x, y)
                If c.B > 200 And c.R < 80 And c.G < 80 And Not (x < 120 And y > 450) Then
                    If Math.Abs(x - xg(3)) < 12 And Math.Abs(y - yg(3)) < 12 Then near += 1 Else far += 1
                End If
            Next
        Next
        Assert.True(near > 0)
        Assert.Equal(0, far)
    End Sub

    <Fact>
    Public Sub EmptyScaleBoxesDrawAtDefault()
        LoadModel(Sample("frame.MRX"))
        Calculate()
        Dim z = Draw()
        z.CheckBox6.Checked = True : z.TextBox1.Text = ""
        Invoke(z, "Button1_Click", z.Button1, EventArgs.Empty)
        Assert.True(IsNumeric(z.Label2.Text))        'the displaced shape drawn, its scale shown
        z.CheckBox7.Checked = True : z.TextBox2.Text = ""
        Invoke(z, "Button1_Click", z.Button1, EventArgs.Empty)
        z.Close()
    End Sub

    ' A load along oblique Y on the sloped member 2 (node 3 raised to z = 500): its hatching stays
    ' within the hatch length (30 pixels) of the member.
    <Fact>
    Public Sub ObliqueLoadHatchingStaysOnSlopedMember()
        Dim file = Sample("frame.MRX")
        IO.File.WriteAllText(file, IO.File.ReadAllText(file).Replace(" 3  400  0  300 ", " 3  400  0  500 ").Replace(" -0.05  0  0 -3 ", " -0.05  0  0 -2 "))
        LoadModel(file)
        Dim z = Draw()
        z.CheckBox4.Checked = True
        Dim pic = Shot(z)
        ' Red strokes away from the axes at the lower left and the support at node 1.
        Dim near = 0, far = 0
        For x = 0 To pic.Width - 1
            For y = 0 To pic.Height - 1
                Dim c = pic.GetPixel(x, y)
                If c.R > 200 And c.G < 80 And c.B < 80 And Not (x < 120 And y > 450) And Math.Abs(x - xg(1)) + Math.Abs(y - yg(1)) > 30 Then
                    If x > Math.Min(xg(2), xg(3)) - 32 And x < Math.Max(xg(2), xg(3)) + 32 And y > Math.Min(yg(2), yg(3)) - 32 And y < Math.Max(yg(2), yg(3)) + 32 Then near += 1 Else far += 1
                End If
            Next
        Next
        Assert.True(near > 0)
        Assert.Equal(0, far)
    End Sub
End Class
