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

    ' portal.MRX with twelve materials, the cross-section area of each its own number.
    Private Sub TwelveMaterials()
        LoadModel(Sample("portal.MRX"))
        NMATS = 12
        ReDim PROPS(12, 13), MATER(12)
        For m As Integer = 1 To 12 : MATER(m) = "-" : PROPS(m, 3) = m : Next
    End Sub

    <Fact>
    Public Sub MaterialPageUpGoesBackFiveRows()
        TwelveMaterials()
        Dim f As New INMAT
        f.Show()
        Key(f, "TextBoxKD_KeyDown", f.TextBox11, Keys.PageDown)
        Key(f, "TextBoxKD_KeyDown", f.TextBox11, Keys.PageDown)
        Assert.Equal("8", f.Label11.Text)
        Key(f, "TextBoxKD_KeyDown", f.TextBox11, Keys.PageUp)
        Assert.Equal("3", f.Label11.Text)
        Key(f, "Combo_KeyDown", f.ComboBox10, Keys.PageDown)
        Key(f, "Combo_KeyDown", f.ComboBox10, Keys.PageDown)
        Key(f, "Combo_KeyDown", f.ComboBox10, Keys.PageUp)
        Assert.Equal("3", f.Label11.Text)
    End Sub

    ' F1 and F6 store the shown page first, with five rows shown (from a box and from a combo)
    ' and with fewer; the members' materials still follow the renumbering.
    <Fact>
    Public Sub MaterialInsertAndDeleteKeepEditsOnScreen()
        TwelveMaterials()
        Dim f As New INMAT
        f.Show()
        f.TextBox31.Text = "30"
        Key(f, "TextBoxKD_KeyDown", f.TextBox51, Keys.F6)
        Assert.Equal(30.0F, PROPS(3, 3))
        f.ComboBox40.Text = "L75*75*6"
        Key(f, "Combo_KeyDown", f.ComboBox20, Keys.F1)
        Assert.Equal("L75*75*6", MATER(5))
        LoadModel(Sample("portal.MRX"))
        Dim g As New INMAT
        g.Show()
        g.TextBox21.Text = "7"
        Key(g, "TextBoxKD_KeyDown", g.TextBox11, Keys.F1)
        Assert.Equal(7.0F, PROPS(3, 3))
        Assert.Equal({0, 2, 3, 2}, LMATS)
    End Sub

    ' BS depth*width*web*flange*edge distance, with and without the rod suffix *0: leaving the
    ' combo (Combo_Leave) and scrolling off it with Down (COMBOLEAVEX).
    <Fact>
    Public Sub BuiltUpSectionReadsItsFifthField()
        TwelveMaterials()
        Dim f As New INMAT
        f.Show()
        f.ComboBox10.Text = "BS300*200*9*12*50"
        Invoke(f, "Combo_Leave", f.ComboBox10, EventArgs.Empty)
        Assert.Equal({"97.68", "13110", "2631"}, {f.TextBox11.Text, f.TextBox12.Text, f.TextBox13.Text})
        f.ComboBox10.Text = "BS300*200*9*12*50*0"
        Invoke(f, "Combo_Leave", f.ComboBox10, EventArgs.Empty)
        Assert.Equal({"97.68", "0", "0"}, {f.TextBox11.Text, f.TextBox12.Text, f.TextBox13.Text})

        f.ComboBox50.Text = "BS300*200*9*12*50"
        Key(f, "Combo_KeyDown", f.ComboBox50, Keys.Down)
        Assert.Equal(2631.0F, PROPS(5, 5))
        f.ComboBox50.Text = "BS300*200*9*12*50*0"
        Key(f, "Combo_KeyDown", f.ComboBox50, Keys.Down)
        Assert.Equal({97.68F, 0.0F, 0.0F}, {PROPS(6, 3), PROPS(6, 4), PROPS(6, 5)})
    End Sub

    <Fact>
    Public Sub MoreMembersKeepTheLastPointCount()
        LoadModel(Sample("cantilever_cut4.MRX"))
        Dim f As New INSET
        f.Show()
        f.TextBox2.Text = "2"
        Invoke(f, "Button1_Click", f.Button1, EventArgs.Empty)
        Assert.Equal({0, 4, 2}, NCUTP)
    End Sub

    ' Materials that differ only in E: t<->kN asks before making them all the same.
    <Fact>
    Public Sub UnitSwitchAsksWhenMaterialsDiffer()
        LoadModel(Sample("portal.MRX"))
        PROPS(2, 1) = 2000
        Dim f As New INSET
        f.Show()
        Messages.Clear()
        Replies.Enqueue(MsgBoxResult.Cancel)
        Invoke(f, "NEWTON1_Click", f.NEWTON1, EventArgs.Empty)
        Replies.Clear()
        Assert.Contains(Messages, Function(m) m.StartsWith("材料特性の違うものが混在"))
        Assert.Equal(2000.0F, PROPS(2, 1))
    End Sub
End Class
