Public Class PRINTOUTTests
    <Fact>
    Public Sub ShowsTxtAndNoDocBeforeCalculation()
        Dim file = Sample("cantilever.MRX")
        LoadModel(file)
        Dim f As New PRINTOUT
        f.Show()
        Assert.True(IO.File.Exists(Path.ChangeExtension(file, ".TXT")))
        Assert.Contains("ﾌｧｲﾙ名 = cantilever", f.TextBox1.Text)
        Assert.False(f.RadioButton2.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub ShowsDocAndPrintsItOverAllPages()
        LoadModel(Sample("cantilever.MRX"))
        Calculate(True)
        Dim f As New PRINTOUT
        f.Show()
        f.RadioButton2.Checked = True
        Assert.Contains("-7.18681", f.TextBox1.Text)   ' tip w -0.71868 in the exponent format chosen
        Dim g = Drawing.Graphics.FromImage(New Drawing.Bitmap(850, 1100))
        Dim perPage = Math.Floor(310 * 0.72 / (6.5 * 1.25))   ' 6.5-point type, 1.25 line pitch, 3.1-inch margin box
        Dim pages = 0
        Dim e As Drawing.Printing.PrintPageEventArgs
        Do
            e = New Drawing.Printing.PrintPageEventArgs(g, New Drawing.Rectangle(100, 100, 650, 310), New Drawing.Rectangle(0, 0, 850, 1100), Nothing)
            Invoke(f, "PrintDocument1_PrintPage", f.PrintDocument1, e)
            pages += 1
        Loop While e.HasMorePages
        Assert.Equal(CInt(Math.Ceiling(f.TextBox1.Lines.Length / perPage)), pages)
        Assert.True(pages > 1)
        f.Close()
    End Sub

    ' The calculation report stopped by a damaged result file leaves no file open: the next
    ' calculation runs and writes its report.
    <Fact>
    Public Sub ReportStoppedByDamagedResultLeavesNoFileOpen()
        Dim file = Sample("cantilever.MRX")
        LoadModel(file)
        Calculate()
        IO.File.WriteAllText(Path.ChangeExtension(file, ".INF"), "1")
        Messages.Clear()
        KEYWORDT = 1
        Dim t As New TXTOUT
        t.ShowDialog()
        t.Dispose()
        KEYWORDT = 0
        Assert.Contains("キャンセルします！", Messages)
        Calculate()
        Assert.Contains("-0.718", IO.File.ReadAllText(Path.ChangeExtension(file, ".DOC")))
    End Sub
End Class
