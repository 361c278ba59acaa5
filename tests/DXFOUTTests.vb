' DXF export through DXFOUT_MENU: the input drawing read back by DXFIN, and the result drawing.
Public Class DXFOUTTests

    ' DXFOUT copies its templates from the program's folder, which under the test runner is the
    ' runner's own: the build puts them beside the tests, and they are copied there.
    Private Function Export(button As String, name As String, Optional mz As Boolean = False) As String
        For Each f In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "DXF00*.DX0")
            File.Copy(f, Path.Combine(Application.StartupPath, Path.GetFileName(f)), True)
        Next
        Dim dxf = Path.Combine(DR0, name)
        FileNames.Enqueue(dxf)
        Dim m As New DXFOUT_MENU
        m.RadioButton2.Checked = mz
        Invoke(m, button, m, EventArgs.Empty)
        m.Dispose()
        Return dxf
    End Function

    ' The model as the drawing carries it: geometry, releases, supports, loads and materials.
    Private Function Model() As String
        Dim s = String.Join(" ", NPOIN, NELEM, NBOUN, NFORC, NLOAD, NMATS)
        For Each a As Array In New Array() {COORD, LNODS, LMATS, YCODL, YCODP, LCODE, LBOUN, FIXED, LFORC, FORCE, LLOAD, VLOAD, HLOAD, MATER}
            s &= vbLf & String.Join(" ", a.Cast(Of Object))
        Next
        For I = 1 To NMATS
            s &= vbLf & String.Join(" ", PROPS(I, 1), PROPS(I, 2), PROPS(I, 10), PROPS(I, 11), PROPS(I, 12))
        Next
        Return s
    End Function

    Private Function Count(lines As String(), kind As String, layer As String) As Integer
        Return Enumerable.Range(0, lines.Length - 6).Count(Function(i) lines(i) = kind AndAlso lines(i + 6) = layer)
    End Function

    <Fact>
    Public Sub InputDrawingReadsBackToSameModel()
        LoadModel(Sample("frame.MRX"))
        LCODE(2, 5) = 1 : LCODE(2, 11) = 1        ' the loaded member released for My at both ends
        Dim before = Model(), model0 = FL0
        Messages.Clear()
        Dim dxf = Export("Button1_Click", "frame-DI.DXF")
        Assert.Empty(Messages)
        Assert.Equal(model0, FL0)
        Assert.Equal(0, KEYWORD)
        FileNames.Enqueue(dxf)
        Dim d As New DXFIN
        d.ShowDialog()
        d.Dispose()
        Assert.Equal(before, Model())
    End Sub

    <Fact>
    Public Sub ResultDrawingHoldsSupportLoadAndDisplacement()
        LoadModel(Sample("frame.MRX"))
        Calculate()
        Messages.Clear()
        Dim lines = File.ReadAllLines(Export("Button2_Click", "frame-DO.DXF"))
        Assert.Empty(Messages)
        Assert.Equal("EOF", lines.Last())
        Assert.Equal(3, Count(lines, "CIRCLE", CLRB))      'support 111111: three circles
        Assert.True(Count(lines, "LINE", CLRL1) > 3)       'load outline and hatching
        Assert.Equal(NELEM, Count(lines, "LINE", CLRH))    'displaced members
    End Sub

    ' Load outlines without their labels: the table handle and the handle seed the header gives
    ' lie above every entity handle.
    <Fact>
    Public Sub ResultDrawingWithoutLoadLabelsKeepsHandlesApart()
        LoadModel(Sample("frame.MRX"))
        Calculate()
        Dim was = OUTLN
        OUTLN = "False"
        Dim lines = File.ReadAllLines(Export("Button2_Click", "frame-DO.DXF"))
        OUTLN = was
        Dim ids = Enumerable.Range(0, lines.Length \ 2).Where(Function(i) lines(2 * i).Trim() = "5").Select(Function(i) CInt(lines(2 * i + 1))).ToList()
        Assert.Equal(ids.Count, ids.Distinct().Count())
        Assert.Equal(ids.Max(), ids(0))          '$HANDSEED comes first
    End Sub

    ' A plane frame has no Mz: the My/Mz = Mz moment figure is left out rather than drawn at NaN.
    <Fact>
    Public Sub MzDrawingOfPlaneFrameHoldsNoNaN()
        LoadModel(Sample("portal.MRX"))
        Calculate()
        OUTMT = "True"
        Dim lines = File.ReadAllLines(Export("Button2_Click", "portal-DO.DXF", True))
        Assert.Equal("EOF", lines.Last())
        Assert.DoesNotContain("NaN", lines)
    End Sub
End Class
