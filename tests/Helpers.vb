Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Test helpers: a fresh copy of a sample model, the program's own forms driven through their
' handlers, and the modal boxes they open answered from a timer.
Public Module Helpers
    ' Replies for the next message boxes (MsgBoxResult values); with none left, OK/Yes.
    Public Replies As New Queue(Of MsgBoxResult)
    ' File names typed into the next file dialogs.
    Public FileNames As New Queue(Of String)
    ' Texts of the message boxes seen.
    Public Messages As New List(Of String)
    Private WithEvents Ticker As Timer
    Public Main As WindowsApplication1.MAINMENU

    Public Function Sample(name As String) As String
        Dim dir = Path.Combine(Path.GetTempPath(), "mrx" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(dir)
        Dim target = Path.Combine(dir, name)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", name), target)
        Return target
    End Function

    ' Starts the timer that answers message boxes and file dialogs.
    Public Sub Answer()
        If Ticker Is Nothing Then
            Ticker = New Timer With {.Interval = 100}
            Ticker.Start()
        End If
    End Sub

    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            Dim kind = f.GetType().Name
            If kind = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                Dim reply = If(Replies.Count > 0, Replies.Dequeue(), MsgBoxResult.Ok)
                Dim result = CType(reply, DialogResult)
                f.DialogResult = result
                f.Close()
            ElseIf kind = "DialogForm" AndAlso FileNames.Count > 0 Then
                f.Controls.OfType(Of ComboBox).Last(Function(c) c.GetType() Is GetType(ComboBox)).Text = FileNames.Dequeue()
                f.Controls.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
            End If
        Next
    End Sub

    ' Calls a handler or other member of a form by name, Private ones included.
    Public Function Invoke(target As Object, name As String, ParamArray args As Object()) As Object
        Dim m = target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        Return m.Invoke(target, args)
    End Function

    ' Sends a key to a form's KeyDown handler as the form would get it.
    Public Sub Key(target As Object, handler As String, sender As Object, keys As Keys)
        Invoke(target, handler, sender, New KeyEventArgs(keys))
    End Sub

    ' Loads a model through the program's own IDLOAD, the file dialog answered with the path.
    ' The main window is opened first, as the program does, for the settings its Load makes.
    Public Sub LoadModel(file As String)
        Answer()
        If Main Is Nothing Then Main = New WindowsApplication1.MAINMENU : Main.Show()
        FileNames.Enqueue(file)
        Dim f As New IDLOAD
        f.ShowDialog()
        f.Dispose()
    End Sub

    ' Calculates the loaded model as the main window's 計算実行 does: YCHECK (its warning 4 lets
    ' the calculation go on), then KEISAN's 実行; exponent picks the 指数表示 report format.
    Public Sub Calculate(Optional exponent As Boolean = False)
        Dim y As New YCHECK
        y.ShowDialog()
        y.Dispose()
        If KEYWORD = 4 Then KEYWORD = 0
        Dim k As New KEISAN
        k.Show()
        If exponent Then k.RadioButton2.Checked = True
        Invoke(k, "Button1_Click", k.Button1, EventArgs.Empty)
        k.Close()
    End Sub

    ' Acts on the next modal form of type T once it is shown.
    Public Sub OnModal(Of T As Form)(act As Action(Of T))
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                Dim m = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                If m Is Nothing OrElse Not m.Visible Then Exit Sub
                                tm.Stop()
                                act(m)
                                tm.Dispose()
                            End Sub
        tm.Start()
    End Sub
End Module
