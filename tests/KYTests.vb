Public Class KYTests
    ' Calculates as MAINMENU's 計算実行 does (YCHECK, then KEISAN's 実行), then selects the stress
    ' extremes of both sections as 応力極値選択実行 does (KY_00, whose OK runs KY_XX).
    Private Function Extremes(principal As Boolean, Optional calculate As Boolean = True, Optional model As String = "frame.MRX") As String()
        If calculate Then
            LoadModel(Sample(model))
            Helpers.Calculate()
        End If
        Dim f As New KY_00
        f.Show()
        f.CheckBox1.Checked = True
        f.CheckBox2.Checked = True
        f.RadioButton1.Checked = Not principal
        f.RadioButton2.Checked = principal
        Invoke(f, "OK_Click", f.OK, EventArgs.Empty)
        Return IO.File.ReadAllLines(DRX & ".KYT")
    End Function

    ' The columns of pipe point 5 of member 2 at x = 0 (the beam's root): shear V = 10 + 0.05 * 400,
    ' torsion T = 500; σT is 0 there.
    Private Function Point5(kyt As String(), Optional member As Integer = 2) As String()
        Dim i = Array.IndexOf(kyt, "[部材No, " & member & "   x= 0 ]")
        Return kyt(i + 5).Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ' boxcant.MRX at the root, web point 5 on the neutral axis: τz = V Q / (I 2t) with
    ' Q = 20·0.9·9.55 + 9.1²·0.9 = 246.43, τx = T / (2 A t) with A = 19.1 · 19.1.
    <Fact>
    Public Sub BoxWebShearAndTorsionMatchHand()
        Dim p = Point5(Extremes(False, True, "boxcant.MRX"), 1)
        Assert.Equal(0.3267, Math.Abs(Val(p(5))), 4)
        Assert.Equal(0.1523, Math.Abs(Val(p(6))), 4)
    End Sub

    <Fact>
    Public Sub BoxAndPipeStressesAreFiniteAndMatchHand()
        Dim kyt = Extremes(False)
        Assert.DoesNotContain(kyt, Function(s) s.Contains("Infinity") Or s.Contains("NaN"))
        ' σS = V / (3/4 (R²+r²) A / (R²+Rr+r²)) + T R / J, R = 10.815, r = 9.995: 1.1181 + 0.9303
        Assert.Equal(2.048, Val(Point5(kyt)(8)), 3)
    End Sub

    <Fact>
    Public Sub MisesAfterPrincipalGivesMises()
        Assert.Equal(2.048, Val(Point5(Extremes(True))(9)), 3)
        ' √(σT² + 3σS²) = √3 * 2.048
        Assert.Equal(3.548, Val(Point5(Extremes(False, False))(9)), 3)
    End Sub

    <Fact>
    Public Sub PrintkyShowsTheKyt()
        Dim kyt = Extremes(False)
        Dim f As New PRINTKY
        f.Show()
        Assert.Equal(kyt, f.TextBox1.Lines.Take(kyt.Length))
        f.Close()
    End Sub
End Class
