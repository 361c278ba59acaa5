Public Class EditorSlipTests
    <Fact>
    Public Sub SetupOkAfterRefusedCountLeavesNoCancel()
        LoadModel(Sample("portal.MRX"))
        Dim f As New INSET
        f.Show()
        f.TextBox1.Text = "1"
        Invoke(f, "Button1_Click", f.Button1, EventArgs.Empty)
        Assert.Equal(9, KEYWORD)
        f.TextBox1.Text = "4"
        Invoke(f, "Button1_Click", f.Button1, EventArgs.Empty)
        Assert.Equal(0, KEYWORD)
    End Sub

    ' 新規作成 as the main window starts it: no title, no counts; t←→kN, then OK.
    <Fact>
    Public Sub NewModelSwitchedToKnStoresItsStrengths()
        LoadModel(Sample("portal.MRX"))
        TITLEX = "" : NPOIN = 0 : NELEM = 0 : NBOUN = 0 : NFORC = 0 : NLOAD = 0 : NMATS = 0
        Dim f As New INSET
        f.Show()
        f.TextBox0.Text = "new"
        f.TextBox1.Text = "2" : f.TextBox2.Text = "1" : f.TextBox3.Text = "1" : f.TextBox6.Text = "1"
        Invoke(f, "NEWTON1_Click", f.NEWTON1, EventArgs.Empty)
        Invoke(f, "Button1_Click", f.Button1, EventArgs.Empty)
        Assert.Equal({20500.0F, 23.5F, 15.6F}, {PROPS(1, 1), PROPS(1, 10), PROPS(1, 11)})
    End Sub

    <Fact>
    Public Sub NodalLoadRightOnLastCellScrolls()
        LoadModel(Sample("portal.MRX"))
        NFORC = 6
        ReDim LFORC(6), FORCE(6, 6)
        For I = 1 To 6 : LFORC(I) = I Mod 4 + 1 : Next
        Dim f As New INFOR
        f.Show()
        Key(f, "TextBoxKD_KeyDown", f.TextBox56, Keys.Right)
        Assert.Equal("6", f.Label15.Text)
        Assert.Equal(1, f.VScrollBar1.Value)
    End Sub

    <Fact>
    Public Sub DeleteKeepsTheOnlySupport()
        LoadModel(Sample("portal.MRX"))
        NBOUN = 1
        Dim f As New INBOU
        f.Show()
        Key(f, "TextBoxKD_KeyDown", f.TextBox10, Keys.F6)
        Assert.Equal(1, NBOUN)
    End Sub

    <Fact>
    Public Sub MemberInsertKeepsPointCountsAndLoad()
        LoadModel(Sample("portal.MRX"))
        Dim f As New INELE
        f.Show()
        Key(f, "TextBoxKD_KeyDown", f.TextBox5, Keys.F1)
        Assert.Equal({0, 2, 0, 5, 2}, NCUTP)
        Assert.Equal(3, LLOAD(1))
        Key(f, "TextBoxKD_KeyDown", f.TextBox5, Keys.F6)
        Assert.Equal({0, 2, 5, 2}, NCUTP)
    End Sub

    <Fact>
    Public Sub LoadInsertSetsScrollByLoadCount()
        LoadModel(Sample("portal.MRX"))
        NLOAD = 6
        ReDim LLOAD(6), VLOAD(6, 4), HLOAD(6, 2)
        For I = 1 To 6 : LLOAD(I) = I Mod 3 + 1 : Next
        Dim f As New INLOA
        f.Show()
        Key(f, "TextBoxKD_KeyDown", f.TextBox10, Keys.F1)
        Assert.Equal(3, f.VScrollBar1.Maximum)
    End Sub

    <Fact>
    Public Sub PageDownStoresFewerThanFiveRows()
        LoadModel(Sample("portal.MRX"))
        NBOUN = 3
        ReDim LBOUN(3), FIXED(3), VFIXD(3, 6)
        LBOUN(1) = 1 : LBOUN(2) = 4 : LBOUN(3) = 2
        Dim f As New INBOU
        f.Show()
        f.TextBox30.Text = "3"
        Messages.Clear()
        Key(f, "TextBoxKD_KeyDown", f.TextBox10, Keys.PageDown)
        Assert.DoesNotContain("キャンセルします", Messages)
        Assert.Equal(3, LBOUN(3))
    End Sub

    ' A flag emptied through the text box menu counts as 0 (free), in any shown row.
    <Fact>
    Public Sub EmptiedSupportFlagCountsAsFree()
        LoadModel(Sample("portal.MRX"))
        Dim f As New INBOU
        f.Show()
        f.TextBox22.Text = ""
        Key(f, "TextBoxKD_KeyDown", f.TextBox10, Keys.PageDown)
        Assert.Equal(101111L, FIXED(2))
        f.TextBox12.Text = ""
        Invoke(f, "OK_Click", f.OK, EventArgs.Empty)
        Assert.Equal(101111L, FIXED(1))
    End Sub

    ' Edits typed on the shown page, then F1 or F6 pressed without scrolling first.
    <Fact>
    Public Sub InsertAndDeleteKeepEditsOnScreen()
        LoadModel(Sample("portal.MRX"))
        Dim e As New INELE
        e.Show()
        e.TextBox3.Text = "2"
        Key(e, "TextBoxKD_KeyDown", e.TextBox5, Keys.F1)
        Assert.Equal(2, LMATS(1))
        e.TextBox11.Text = "1"
        Key(e, "TextBoxKD_KeyDown", e.TextBox5, Keys.F6)
        Assert.Equal({0, 2, 1, 1}, LMATS)
        Dim f As New INFOR
        f.Show()
        f.TextBox11.Text = "5"
        Key(f, "TextBoxKD_KeyDown", f.TextBox10, Keys.F1)
        Assert.Equal(5.0F, FORCE(2, 1))
        f.TextBox21.Text = "7"
        Key(f, "TextBoxKD_KeyDown", f.TextBox10, Keys.F6)
        Assert.Equal(7.0F, FORCE(1, 1))
        Dim d As New INLOA
        d.Show()
        d.TextBox11.Text = "-0.05"
        Key(d, "TextBoxKD_KeyDown", d.TextBox10, Keys.F1)
        Assert.Equal(-0.05F, VLOAD(2, 1))
        Dim b As New INBOU
        b.Show()
        b.TextBox11.Text = "0"
        Key(b, "TextBoxKD_KeyDown", b.TextBox20, Keys.F1)
        Assert.Equal(11111L, FIXED(1))
    End Sub

    ' The scroll bar raises Scroll before it takes the new value, as on a click in its track.
    <Fact>
    Public Sub ScrollDrawsTheBarsNewPosition()
        LoadModel(Sample("portal.MRX"))
        NBOUN = 8
        ReDim LBOUN(8), FIXED(8), VFIXD(8, 6)
        For I = 1 To 8 : LBOUN(I) = I Mod 4 + 1 : Next
        Dim f As New INBOU
        f.Show()
        Invoke(f, "VScrollBar1_Scroll", f.VScrollBar1, New ScrollEventArgs(ScrollEventType.LargeIncrement, 0, 2))
        Assert.Equal("3", f.Label11.Text)
    End Sub

    <Fact>
    Public Sub MemberDeleteDropsAllItsLoads()
        LoadModel(Sample("portal.MRX"))
        NLOAD = 3
        ReDim LLOAD(3), VLOAD(3, 4), HLOAD(3, 2)
        LLOAD(1) = 2 : LLOAD(2) = 3 : LLOAD(3) = 2
        VLOAD(2, 1) = -0.03F
        Dim f As New INELE
        f.Show()
        Key(f, "TextBoxKD_KeyDown", f.TextBox5, Keys.F6)
        Assert.Equal(1, NLOAD)
        Assert.Equal(2, LLOAD(1))
        Assert.Equal(-0.03F, VLOAD(1, 1))
    End Sub

    <Fact>
    Public Sub DeleteKeepsTheOnlyMember()
        LoadModel(Sample("cantilever.MRX"))
        Dim f As New INELE
        f.Show()
        Key(f, "TextBoxKD_KeyDown", f.TextBox1, Keys.F6)
        Assert.Equal(1, NELEM)
    End Sub
End Class
