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
End Class
