Public Class OPSIONTests
    <Fact>
    Public Sub OptionsStoreTheDxfItems()
        OUTPO = "False" : OUTMT = Nothing
        Dim f As New OPSION
        f.Show()
        Assert.False(f.CheckBox1.Checked)
        Assert.True(f.CheckBox11.Checked)
        f.CheckBox1.Checked = True
        f.CheckBox11.Checked = False
        Invoke(f, "OK_Click", f.OK, EventArgs.Empty)
        Assert.Equal("True", OUTPO)
        Assert.Equal("True", OUTEL)
        Assert.Equal("False", OUTMT)
    End Sub

    <Fact>
    Public Sub BucklingLengthFromOptionOneReachesTheReport()
        Dim file = Sample("frame.MRX")
        LoadModel(file)
        Dim f As New OPSION
        f.Show()
        Dim seen As String = Nothing
        OnModal(Of ISELE)(Sub(s)
                              seen = s.TextBox10.Text
                              s.TextBox16.Text = "250"
                              Invoke(s, "OK_Click", s.OK, EventArgs.Empty)
                          End Sub)
        Invoke(f, "Button1_Click", f.Button1, EventArgs.Empty)
        Assert.Equal("X", seen)
        Assert.Equal(250.0F, ZAKTL(1))

        Calculate()
        Dim report = System.IO.File.ReadAllLines(Path.ChangeExtension(file, ".TXT"))
        Dim head = Array.FindIndex(report, Function(s) s.Contains("座屈長さ"))
        Assert.True(head > 0)
        Assert.EndsWith(" 250", report(head + 1).TrimEnd())
    End Sub

    ' The bar raises Scroll before its Value moves; the grid follows the value the event carries.
    <Fact>
    Public Sub ScrollBarShowsTheRowsItMovesTo()
        LoadModel(Sample("portal.MRX"))
        NBOUN = 7 : ReDim LBOUN(7), FIXED(7), VFIXD(7, 6)
        NMATS = 7 : ReDim PROPS(7, 13), MATER(7)
        For m As Integer = 1 To 7 : LBOUN(m) = m : PROPS(m, 1) = 2000 + m : Next
        Dim b As New ISBOU
        b.Show()
        Invoke(b, "VScrollBar1_Scroll", b.VScrollBar1, New ScrollEventArgs(ScrollEventType.ThumbTrack, 2))
        Assert.Equal({"3", "3"}, {b.Label11.Text, b.TextBox10.Text})
        Dim s As New ISMAT
        s.Show()
        Invoke(s, "VScrollBar1_Scroll", s.VScrollBar1, New ScrollEventArgs(ScrollEventType.ThumbTrack, 2))
        Assert.Equal({"3", "2003"}, {s.Label11.Text, s.TextBox11.Text})
    End Sub

    <Fact>
    Public Sub ReleaseCancelAfterPagingKeepsTheCodes()
        LoadModel(Sample("portal.MRX"))
        NELEM = 7 : ReDim LCODE(7, 12)
        Dim f As New ISELC
        f.Show()
        f.TextBox101.Text = "1"
        Key(f, "TextBoxKD_KeyDown", f.TextBox101, Keys.PageDown)
        Assert.Equal(1, LCODE(1, 1))
        Invoke(f, "Cancel_Click", f.Button2, EventArgs.Empty)
        Assert.Equal(0, LCODE(1, 1))
    End Sub

    ' Node 3 moved off the X-Z plane: members 2 and 3 lie along no axis, member 1 along Z.
    <Fact>
    Public Sub AxisCodeKeysOnSlopingMembers()
        LoadModel(Sample("portal.MRX"))
        COORD(3, 2) = 300
        Dim f As New ISELE
        f.Show()
        Invoke(f, "TextBoxKP0_KeyPress", f.TextBox10, New KeyPressEventArgs("x"c))
        Invoke(f, "TextBoxKP0_KeyPress", f.TextBox20, New KeyPressEventArgs("z"c))
        Assert.Equal("Z", f.TextBox20.Text)
        Invoke(f, "TextBoxKP0_KeyPress", f.TextBox30, New KeyPressEventArgs("="c))
        Assert.Equal({"Z", "0", "1"}, {f.TextBox30.Text, f.TextBox32.Text, f.TextBox33.Text})
    End Sub
End Class
