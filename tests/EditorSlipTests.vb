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
End Class
