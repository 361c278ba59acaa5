Public Class EditorTests
    <Fact>
    Public Sub MaterialEditorShowsAndStoresProps()
        LoadModel(Sample("portal.MRX"))
        Dim f As New INMAT
        f.Show()
        Assert.Equal("H200*200*8*12", f.ComboBox10.Text)
        Assert.Equal("H200*100*5.5*8", f.ComboBox20.Text)
        Assert.Equal("63.53", f.TextBox11.Text)
        f.TextBox11.Text = "70"
        f.TextBox27.Text = "3.5"
        Invoke(f, "OK_Click", f.OK, EventArgs.Empty)
        Assert.Equal(70.0F, PROPS(1, 3))
        Assert.Equal(3.5F, PROPS(2, 9))
    End Sub

    <Fact>
    Public Sub LoadEditorSortsByMemberAndSetsDirection()
        LoadModel(Sample("portal.MRX"))
        NLOAD = 2
        ReDim LLOAD(2), VLOAD(2, 4), HLOAD(2, 2)
        LLOAD(1) = 3 : VLOAD(1, 1) = -0.01 : VLOAD(1, 2) = -0.01
        LLOAD(2) = 2 : VLOAD(2, 1) = -0.02 : VLOAD(2, 2) = -0.02
        Dim f As New INLOA
        f.Show()
        Invoke(f, "OK_Click", f.OK, EventArgs.Empty)
        Assert.Equal({0, 2, 3}, LLOAD)
        Assert.Equal(-0.02F, VLOAD(1, 1))
        Assert.Equal(-3, HLOAD(1, 1))
    End Sub
End Class
