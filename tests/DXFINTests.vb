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
    Public Sub ImportedModelIsNewAndSavedElsewhere()
        Dim file = Sample("SAMPLE.DXF")
        Dim drawing = IO.File.ReadAllText(file)
        Import(file)
        Assert.Equal(0, KEYWORD)
        Assert.Equal(0, MARIAN)
        Assert.NotEqual(file, FL0)
        Dim saved = Path.Combine(Path.GetDirectoryName(file), "SAMPLE.MRX")
        FileNames.Enqueue(saved)
        Invoke(Main, "CMCF2_Click", Main.CMDF2, EventArgs.Empty)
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
