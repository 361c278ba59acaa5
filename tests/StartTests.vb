Public Class StartTests
    <Fact>
    Public Sub MainWindowLoadsAndShowsTitle()
        LoadModel(Sample("portal.MRX"))
        Dim m As New WindowsApplication1.MAINMENU
        NPROP = 0 : NDOFS = 0
        m.Show()
        Assert.Equal(13, NPROP)
        Assert.Equal(6, NDOFS)
        Assert.Equal("portal", m.TextBox1.Text)
        m.Close()
    End Sub

    <Fact>
    Public Sub LoadAndSaveUseBareNameAndFolder()
        Dim file = Sample("cantilever.MRX")
        Messages.Clear()
        LoadModel(file)
        Assert.Equal("cantilever", TITLEX)
        Assert.Equal(Path.GetDirectoryName(file) & "/", DR1)
        Assert.Empty(Messages)
        Dim saved = Path.Combine(Path.GetDirectoryName(file), "copy.MRX")
        FileNames.Enqueue(saved)
        KEYWORD = 0
        Dim s As New IDSAVE
        s.ShowDialog()
        Assert.Equal("cantilever", IO.File.ReadAllLines(saved)(0))
    End Sub
End Class
