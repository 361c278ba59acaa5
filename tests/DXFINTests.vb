Public Class DXFINTests
    ' Imports a drawing through the main window's DXFIN button over a loaded model with results.
    ' The sort question is answered OK, which is not Yes, so the data stays in drawing order.
    Private Sub Import(file As String)
        LoadModel(Sample("portal.MRX"))
        MARIAN = 1
        FileNames.Clear()
        FileNames.Enqueue(file)
        Invoke(Main, "DXF01_Click", Main.DXF01, EventArgs.Empty)
    End Sub

    ' SAMPLE.DXF with extra entities ahead of its end, and text swaps given in pairs; both are
    ' written "code|value|..." with | for each line break.
    Private Function Drawing(extra As String, ParamArray swaps As String()) As String
        Dim file = Sample("SAMPLE.DXF")
        Dim text = IO.File.ReadAllText(file).Replace("  0" & vbLf & "ENDSEC", extra.Replace("|", vbLf) & "  0" & vbLf & "ENDSEC")
        For i = 0 To swaps.Length - 1 Step 2
            text = text.Replace(swaps(i).Replace("|", vbLf), swaps(i + 1).Replace("|", vbLf))
        Next
        IO.File.WriteAllText(file, text)
        Return file
    End Function

    Private Const LineHead = "  0|LINE|  5|120|330|1F|100|AcDbEntity|  8|"

    <Fact>
    Public Sub ImportGivesFrameSupportsForceAndLoad()
        Import(Sample("SAMPLE.DXF"))
        Assert.Equal("SAMPLE", TITLEX)
        Assert.Equal({4, 3, 2, 1, 1, 2}, {NPOIN, NELEM, NBOUN, NFORC, NLOAD, NMATS})
        Assert.Equal({400.0, 0.0, 300.0}, {COORD(4, 1), COORD(4, 2), COORD(4, 3)})
        Assert.Equal({2, 4}, {LNODS(3, 1), LNODS(3, 2)})
        Assert.Equal({0, 1, 3}, LBOUN)
        Assert.Equal({0L, 111111L, 111000L}, FIXED)
        Assert.Equal(2, LFORC(1))
        Assert.Equal(2.0F, FORCE(1, 1))
        Assert.Equal(3, LLOAD(1))
        Assert.Equal(-1.5F, VLOAD(1, 1))
        Assert.Equal(-3, HLOAD(1, 1))
    End Sub

    <Fact>
    Public Sub StrayNotesDoNotShiftForceAndLoad()
        ' A force note and a load note that match no node or member go ahead of the real ones.
        Dim file = Sample("SAMPLE.DXF")
        Dim real = "  0" & vbLf & "TEXT" & vbLf & "  5" & vbLf & "108"
        Dim stray = "  0|TEXT|  5|1F0|100|AcDbText| 10|1000.0| 20|0.0| 30|1000.0|  1|FCY=-9|100|AcDbText|" &
                    "  0|TEXT|  5|1F1|100|AcDbText| 10|1000.0| 20|0.0| 30|2000.0|  1|WLX=7|100|AcDbText|"
        IO.File.WriteAllText(file, IO.File.ReadAllText(file).Replace(real, stray.Replace("|", vbLf) & real))
        Import(file)
        Assert.Equal({1, 1}, {NFORC, NLOAD})
        Assert.Equal(2, LFORC(1))
        Assert.Equal({2.0F, 0.0F}, {FORCE(1, 1), FORCE(1, 2)})
        Assert.Equal(3, LLOAD(1))
        Assert.Equal(-1.5F, VLOAD(1, 1))
    End Sub

    <Fact>
    Public Sub ImportWarnsOfCloseNodesOpenEndsAndDoubleMembers()
        ' Member 1 drawn a second time, and a 5 cm stub from node 4 whose far end meets nothing.
        Messages.Clear()
        Import(Drawing(LineHead & "C1|100|AcDbLine| 10|0.0| 20|0.0| 30|3000.0| 11|0.0| 21|0.0| 31|0.0|" &
                       LineHead & "C1|100|AcDbLine| 10|4000.0| 20|0.0| 30|3000.0| 11|4050.0| 21|0.0| 31|3000.0|"))
        Assert.Equal(5, NELEM)
        Assert.Contains(Messages, Function(m) m.Contains("節点が接近しています") AndAlso m.Contains("節点No,4～節点No,5 = 5"))
        Assert.Contains(Messages, Function(m) m.Contains("部材端に接続部材がありません") AndAlso m.Contains("=5,"))
        Assert.Contains(Messages, Function(m) m.Contains("部材が二重になっています") AndAlso m.Contains("1=4,"))
    End Sub

    <Fact>
    Public Sub LoadOnInclinedMemberAndDeepHSection()
        ' Member 3 drawn right to left, so its local z points down; then a load on a 3-4-5 member
        ' whose local z lies on no global axis. Material 2 becomes the 700 mm H-section.
        Import(Drawing(LineHead & "C2|100|AcDbLine| 10|4000.0| 20|0.0| 30|3000.0| 11|7000.0| 21|0.0| 31|7000.0|" &
                       "  0|TEXT|  5|121|330|1F|100|AcDbEntity|  8|0|100|AcDbText| 10|5500.0| 20|0.0| 30|5000.0| 40|100.0|  1|WLZ=-2|100|AcDbText|",
                       " 10|0.0| 20|0.0| 30|3000.0| 11|4000.0|", " 10|4000.0| 20|0.0| 30|3000.0| 11|0.0|",
                       "MAT2=H300*150", "MAT2=H700*300"))
        Assert.Equal({3, 4}, {LLOAD(1), LLOAD(2)})
        Assert.Equal({1.5F, -2.0F}, {VLOAD(1, 1), VLOAD(2, 1)})
        Assert.Equal("H700*300*13*24", MATER(2))
        Assert.Equal(721.0F, PROPS(2, 8))
    End Sub

    ' A member sort that exchanges members 2 and 3 moves both loads of member 2 with it.
    <Fact>
    Public Sub MemberSortMovesEveryLoadOfAMember()
        Dim file = Sample("cantilever4.MRX")
        IO.File.WriteAllText(file, IO.File.ReadAllText(file).Replace(" 1  4  1  3 ", " 1  5  1  3 ").Replace(" 1 H200", " 2 -0.03 -0.03  0  0 -3  0 " & vbLf & " 1 H200"))
        LoadModel(file)
        Dim loads = Function() Enumerable.Range(1, NLOAD).Select(Function(l) LNODS(LLOAD(l), 1) & "-" & LNODS(LLOAD(l), 2) & ":" & VLOAD(l, 1)).OrderBy(Function(x) x).ToList()
        Dim before = loads()
        Dim s As New ISSOR
        s.Show()
        s.CheckBox1.Checked = False
        Invoke(s, "Button1_Click", s.Button1, EventArgs.Empty)
        Assert.Equal({1, 2, 4, 5}, Enumerable.Range(1, NELEM).Select(Function(i) LNODS(i, 1)))
        Assert.Equal(before, loads())
    End Sub

    <Fact>
    Public Sub ImportedModelIsNewAndSavedElsewhere()
        Dim file = Sample("SAMPLE.DXF")
        Dim drawing = IO.File.ReadAllText(file)
        Import(file)
        Assert.Equal(0, KEYWORD)
        Assert.Equal(0, MARIAN)
        Assert.NotEqual(file, FL0)
        Dim saved = Path.Combine(Path.GetDirectoryName(file), "SAMPLE.MRX")
        FileNames.Enqueue(saved)
        Invoke(Main, "CMDF2_Click", Main.CMDF2, EventArgs.Empty)
        Assert.Equal("SAMPLE", IO.File.ReadAllLines(saved)(0))
        Assert.Equal(drawing, IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub SortAfterImportLeavesMainWindowUsable()
        OnModal(Of ISSOR)(Sub(f) f.Button1.PerformClick())
        Replies.Enqueue(MsgBoxResult.Yes)
        Import(Sample("SAMPLE.DXF"))
        Assert.Equal(3, NELEM)
        ' Mono disables the other windows while a dialog is modal; its window system tells whether
        ' the main window took input again.
        Dim xplat = Type.GetType("System.Windows.Forms.XplatUI, System.Windows.Forms")
        Assert.True(CBool(xplat.GetMethod("IsEnabled", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(Nothing, {Main.Handle})))
    End Sub
End Class
