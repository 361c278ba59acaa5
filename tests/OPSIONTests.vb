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

        ' As CMDR1 does: YCHECK, then KEISAN's 実行.
        Dim y As New YCHECK
        y.ShowDialog()
        y.Dispose()
        Dim k As New KEISAN
        k.Show()
        Invoke(k, "Button1_Click", k.Button1, EventArgs.Empty)
        k.Close()
        Dim report = System.IO.File.ReadAllLines(Path.ChangeExtension(file, ".TXT"))
        Dim head = Array.FindIndex(report, Function(s) s.Contains("座屈長さ"))
        Assert.True(head > 0)
        Assert.EndsWith(" 250", report(head + 1).TrimEnd())
    End Sub

    ' Acts on the next modal form of type T once it is shown.
    Private Sub OnModal(Of T As Form)(act As Action(Of T))
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                Dim m = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                If m Is Nothing OrElse Not m.Visible Then Exit Sub
                                tm.Stop()
                                act(m)
                                tm.Dispose()
                            End Sub
        tm.Start()
    End Sub
End Class
