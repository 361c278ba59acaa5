''' <summary>
''' Lets the user edit the material property table PROPS (NMATS rows) through a grid of 5×5 text
''' boxes that shows five rows at a time, mapping grid columns 1–5 to PROPS columns 1, 2, 10, 11 and
''' 13. K is the offset of the row shown at the top and L is the offset to move to. Whenever the
''' view moves, by arrow keys, paging or the scroll bar, KEYSUB2 first writes the visible rows back
''' into PROPS at the old K and then KEYSUB2X reloads the grid at L. OK writes the visible rows and
''' closes, and Cancel puts back the copy taken at load.
''' </summary>
Public Class ISMAT
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        '初期化処理を InitializeComponent() 呼び出しの後で追加します。

    End Sub

    ''' <summary>
    ''' Index 0 of both arrays is left unused, and rows and columns run from 1 to 5.
    ''' </summary>
    Dim labelin(5) As Label
    Dim datain(5, 5) As TextBox
    Dim PROPS0(,) As Single

    Private Sub ISMAT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '== 数値入力確認    KeyDown イベントハンドラ ==
        datain(1, 1) = TextBox11
        datain(1, 2) = TextBox12
        datain(1, 3) = TextBox13
        datain(1, 4) = TextBox14
        datain(1, 5) = TextBox15

        datain(2, 1) = TextBox21
        datain(2, 2) = TextBox22
        datain(2, 3) = TextBox23
        datain(2, 4) = TextBox24
        datain(2, 5) = TextBox25

        datain(3, 1) = TextBox31
        datain(3, 2) = TextBox32
        datain(3, 3) = TextBox33
        datain(3, 4) = TextBox34
        datain(3, 5) = TextBox35

        datain(4, 1) = TextBox41
        datain(4, 2) = TextBox42
        datain(4, 3) = TextBox43
        datain(4, 4) = TextBox44
        datain(4, 5) = TextBox45

        datain(5, 1) = TextBox51
        datain(5, 2) = TextBox52
        datain(5, 3) = TextBox53
        datain(5, 4) = TextBox54
        datain(5, 5) = TextBox55

        labelin(1) = Label11
        labelin(2) = Label12
        labelin(3) = Label13
        labelin(4) = Label14
        labelin(5) = Label15

        For I = 1 To 5
            For J = 1 To 5

                ' All 25 boxes share these four handlers, which find their row and column from the
                ' sender's TabIndex.
                AddHandler datain(I, J).KeyDown, AddressOf TextBoxKD_KeyDown
                AddHandler datain(I, J).KeyPress, AddressOf TextBoxKP_KeyPress
                AddHandler datain(I, J).Enter, AddressOf TextBoxE_Enter
                AddHandler datain(I, J).Leave, AddressOf TextBoxL_Leave
            Next
        Next

        '' 初期値コントロール

        For I = 1 To 5
            For J = 1 To 5
                datain(I, J).Enabled = True
                ' Grid rows past NMATS stay disabled, so with three materials only rows 1–3 can be
                ' edited.
                If I > NMATS Then
                    datain(I, J).Enabled = False
                End If
            Next
        Next


        Label200.Text = NMATS
        ' A copy kept for Cancel, since paging writes the rows back as it goes.
        PROPS0 = PROPS.Clone()

        K = 0
        L = 0

        N = 1
        II = 5
        If II > NMATS Then II = NMATS

        For I = 1 To II
            labelin(I).Text = CStr(I)
            datain(I, 1).Text = PROPS(I, 1)
            datain(I, 2).Text = PROPS(I, 2)
            datain(I, 3).Text = PROPS(I, 10)
            datain(I, 4).Text = PROPS(I, 11)
            datain(I, 5).Text = PROPS(I, 13)
        Next

        datain(1, 1).Focus()
        VScrollBar1.Enabled = True
        If NMATS <= 5 Then VScrollBar1.Enabled = False
        If NMATS > 5 Then
            VScrollBar1.Maximum = NMATS - 4
            VScrollBar1.Value = 0
        End If

    End Sub

    Private Sub TextBoxKD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)


        ' Takes the row from the first digit and the column from the second digit of TabIndex, so
        ' a TabIndex of 23 gives N=2 and M=3.
        N = CInt(CStr(sender.TabIndex).Substring(0, 1))
        M = CInt(CStr(sender.TabIndex).Substring(1, 1))

        MM = 0
        ' Marks every key as handled, so each key's only effect here is the movement coded below.
        e.Handled = True
        Select Case e.KeyCode
            Case Keys.Up
                If N > 1 Then datain(N - 1, M).Focus()
                ' On the top grid row, Up scrolls the view back by one row instead of moving
                ' focus.
                If N = 1 And K > 0 Then
                    L = K - 1
                    MM = 11
                End If

            Case Keys.Down
                If N < 5 And (N + K) < NMATS Then datain(N + 1, M).Focus()
                If N = 5 And (N + K) < NMATS Then
                    L = K + 1
                    MM = 11
                End If

            Case Keys.Right
                If M < 5 Then datain(N, M + 1).Focus()

                If M = 5 Then
                    If N < 5 And (N + K) < NMATS Then datain(N + 1, 1).Focus()
                    ' At the last cell of the bottom row, Right scrolls down by one row and lands
                    ' on column 1 of that same bottom row.
                    If N = 5 And (N + K) < NMATS Then
                        L = K + 1
                        KEYSUB2()
                        datain(N, 1).Focus()
                    End If
                End If

            Case Keys.Left
                If M > 1 Then datain(N, M - 1).Focus()

            Case Keys.PageDown
                MM = 5
                If NMATS > 5 Then
                    L = K + 5
                    ' Clamps so the last page is still full, e.g. NMATS=12 and K=5 give L=10, then
                    ' 15>12, so L=7 and rows 8–12 are shown.
                    If (L + 5) > NMATS Then L = NMATS - 5
                End If

            Case Keys.PageUp
                MM = 5
                If NMATS > 5 Then
                    L = K - 5
                    If L < 0 Then L = 0
                End If

            Case Keys.Home
                MM = 9
                OK.Focus()

        End Select

        If MM = 5 Or MM = 11 Then
            KEYSUB2()
            ' The sender keeps focus but its text has just been reloaded, so it is selected again.
            Dim sd As TextBox = CType(sender, TextBox)
            sd.SelectAll()
        End If

        If MM > 20 Then KEYSUB2X()

        If MM > 20 And NMATS >= 5 Then
            VScrollBar1.Maximum = NMATS - 4
        End If

    End Sub

    Private Sub KEYSUB2()

        On Error GoTo err
        For I = 1 To 5
            ' Only the current row N has its blank cells turned into "0" before saving.
            If datain(N, I).Text = "" Then datain(N, I).Text = "0"
        Next

        For I = 1 To 5
            If I > NMATS Then Exit For
            ' This must still use the old K, because KEYSUB2X sets K to L only after the save.
            J = I + K
            PROPS(J, 1) = datain(I, 1).Text
            PROPS(J, 2) = datain(I, 2).Text
            PROPS(J, 10) = datain(I, 3).Text
            PROPS(J, 11) = datain(I, 4).Text
            PROPS(J, 13) = datain(I, 5).Text
        Next

        ' If a text cannot be converted to Single, control jumps to err, so the grid is not
        ' reloaded and the rows written before the failure stay in PROPS.
        KEYSUB2X()
        Exit Sub

err:
        MsgBox("キャンセルします", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")

    End Sub

    Private Sub KEYSUB2X()
        ' LIN is the smaller of 5 and NMATS, so a short table does not read past its last row.
        Dim LIN As Object = 5
        If NMATS < 5 Then LIN = NMATS

        For I = 1 To 5
            ' Labels are blanked first so that rows with no material show no number.
            labelin(I).Text = "   "
        Next

        For I = 1 To LIN
            K = L
            J = I + K
            labelin(I).Text = CStr(J)
            datain(I, 1).Text = PROPS(J, 1)
            datain(I, 2).Text = PROPS(J, 2)
            datain(I, 3).Text = PROPS(J, 10)
            datain(I, 4).Text = PROPS(J, 11)
            datain(I, 5).Text = PROPS(J, 13)
        Next

        ' Setting Value raises ValueChanged, whose handler is empty, rather than Scroll, so this
        ' does not run KEYSUB2 again.
        VScrollBar1.Value = L

    End Sub

    Private Sub TextBoxKP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        N = CInt(CStr(sender.TabIndex).Substring(0, 1))
        M = CInt(CStr(sender.TabIndex).Substring(1, 1))

        ' "=" copies the value of the cell above in the same column; the "=" itself is then
        ' suppressed by the filter below.
        If N > 1 And e.KeyChar = "=" Then datain(N, M).Text = datain(N - 1, M).Text

        ' Only digits, backspace, '.' and '-' get through, which still allows text such as "1-2"
        ' that DATACHECK later rejects.
        If ((e.KeyChar < "0"c) Or (e.KeyChar > "9"c)) And (e.KeyChar <> vbBack) And (e.KeyChar <> "."c) And (e.KeyChar <> "-"c) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxE_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sd As TextBox = CType(sender, TextBox)
        sd.SelectAll()
    End Sub

    Private Sub TextBoxL_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sd As TextBox = CType(sender, TextBox)
        CHK = sd.Text
        ' DATACHECK rewrites CHK, so leaving a box puts back the converted number, e.g. "1.50"
        ' comes back as "1.5".
        DATACHECK()
        sd.Text = CHK

    End Sub

    Private Sub DATACHECK()

        On Error GoTo err

        KEYWORD = 0

        ' A blank entry counts as zero.
        If CHK = "" Then CHK = "0"
        CHK = CDbl(CHK)

        Exit Sub

err:
        KEYWORD = 1
        ' Text that CDbl cannot read becomes 0, and KEYWORD is set to 1.
        CHK = 0

        MsgBox("キャンセル・データを修正して下さい！", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")

        Exit Sub

    End Sub

    Private Sub OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK.Click

        On Error GoTo err
        II = 5

        If II > NMATS Then II = NMATS

        For I = 1 To II
            ' Saves only the rows now on screen, at offset K, because earlier pages were already
            ' written back when the view moved.
            J = I + K

            PROPS(J, 1) = datain(I, 1).Text
            PROPS(J, 2) = datain(I, 2).Text
            PROPS(J, 10) = datain(I, 3).Text
            PROPS(J, 11) = datain(I, 4).Text
            PROPS(J, 13) = datain(I, 5).Text
        Next

        ' On a conversion error the jump to err skips this line, so the form stays open.
        Me.Close()

        Exit Sub

err:
        MsgBox("キャンセルします", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
        Exit Sub

    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button99.Click
        ' Points PROPS at the copy from load, which discards every edit, including the rows
        ' already saved by paging.
        PROPS = PROPS0
        Me.Close()
    End Sub


    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
    End Sub



    Private Sub VScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        ' Value still holds the old offset while Scroll runs, so the new one is taken from the event.
        L = e.NewValue
        KEYSUB2()
    End Sub

End Class
