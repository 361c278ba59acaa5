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

    ' Pipe points 2, 3 and 4 lie 22.5°, 45° and 67.5° round from point 1: σy scales by their cosines.
    <Fact>
    Public Sub PipeBendingFollowsThePointAngle()
        Dim kyt = Extremes(False)
        Dim i = Array.IndexOf(kyt, "[部材No, 2   x= 0 ]")
        Dim sy = Function(k As Integer) Val(kyt(i + k).Split({" "c}, StringSplitOptions.RemoveEmptyEntries)(2))
        Assert.Equal(Math.Cos(Math.PI / 8), sy(2) / sy(1), 3)
        Assert.Equal(Math.Cos(Math.PI / 4), sy(3) / sy(1), 3)
        Assert.Equal(Math.Cos(3 * Math.PI / 8), sy(4) / sy(1), 3)
    End Sub

    ' An emptied Poisson box is refused with a message instead of an exception.
    <Fact>
    Public Sub EmptyPoissonIsRefused()
        LoadModel(Sample("frame.MRX"))
        Dim f As New KY_00
        f.Show()
        f.TextBox21.Text = ""
        Messages.Clear()
        Invoke(f, "OK_Click", f.OK, EventArgs.Empty)
        Assert.Contains("キャンセルします", Messages)
        f.Close()
    End Sub

    ' A section name KY_XX cannot read (no "*") is reported, and leaves no file open: the next run
    ' writes its whole report. A KY_XX left showing 計 算 中 is closed so the test cannot hang.
    <Fact>
    Public Sub UnreadableSectionIsReportedAndNextRunWorks()
        Dim guard As New Timer With {.Interval = 300}
        AddHandler guard.Tick, Sub()
                                   If Application.OpenForms.Cast(Of Form).Any(Function(m) m.GetType().Name = "MessageBoxForm") Then Exit Sub
                                   For Each w As KY_XX In Application.OpenForms.OfType(Of KY_XX).Where(Function(x) x.Visible And x.Label2.Text = "計 算 中").ToList()
                                       w.Close()
                                   Next
                               End Sub
        guard.Start()
        Dim file = Sample("boxcant.MRX")
        IO.File.WriteAllText(file, IO.File.ReadAllText(file).Replace("BX200*200*9*9", "BX200"))
        LoadModel(file)
        Helpers.Calculate()
        Messages.Clear()
        Extremes(False, False)
        Assert.Contains(Messages, Function(m) m.Contains("ｴﾗｰ"))
        Assert.Equal(0.3267, Math.Abs(Val(Point5(Extremes(False, True, "boxcant.MRX"), 1)(5))), 4)
        guard.Dispose()
    End Sub
End Class
