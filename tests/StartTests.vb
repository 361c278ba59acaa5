''' <summary>
''' Tests start-up and saving through shared module state: LoadModel fills globals such as TITLEX,
''' DR1, MATER and PROPS, and the forms read and write them when shown. Each test loads a sample
''' model before it touches a form.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainWindowLoadsAndShowsTitle()
        LoadModel(Sample("portal.MRX"))
        Dim m As New WindowsApplication1.MAINMENU
        ' Zeroed so that the asserts below show that showing the window, not LoadModel, sets these
        ' values.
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
        ' DR1 keeps the folder with a trailing slash.
        Assert.Equal(Path.GetDirectoryName(file) & "/", DR1)
        Assert.Empty(Messages)
        Dim saved = Path.Combine(Path.GetDirectoryName(file), "copy.MRX")
        ' The queued path is the file the save writes to, as the read-back below checks.
        FileNames.Enqueue(saved)
        KEYWORD = 0
        Dim s As New IDSAVE
        s.ShowDialog()
        Assert.Equal("cantilever", IO.File.ReadAllLines(saved)(0))
    End Sub

    ' Saved with no file name yet (a new model's steps, to BACKUP.MRX in the working folder) and
    ' saved as .MRN (12 properties, no names), the model loads back with its materials intact.
    <Fact>
    Public Sub BackupAndMrnSavesLoadBack()
        Dim file = Sample("frame.MRX")
        Dim dir = Path.GetDirectoryName(file)
        LoadModel(file)
        Dim cwd = Environment.CurrentDirectory
        Environment.CurrentDirectory = dir
        FL0 = "" : KEYWORD = 1
        Dim s As New IDSAVE
        s.ShowDialog()
        ' Restored so that later tests see the original working folder.
        Environment.CurrentDirectory = cwd
        LoadModel(Path.Combine(dir, "BACKUP.MRX"))
        Assert.Equal(1.0, YCODP(2, 2))
        Assert.Equal("PP216.3*8.2", MATER(2))
        ' The third argument compares to three decimal places.
        Assert.Equal(53.6, PROPS(2, 3), 3)

        LoadModel(file)
        FileNames.Enqueue(Path.Combine(dir, "frame.MRN"))
        KEYWORD = 0
        s = New IDSAVE
        s.ShowDialog()
        LoadModel(Path.Combine(dir, "frame.MRN"))
        Assert.Equal(20500.0, PROPS(2, 1))
        Assert.Equal(53.6, PROPS(2, 3), 3)
    End Sub
End Class
