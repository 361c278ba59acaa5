''' <summary>
''' Edits a table of NBOUN rows through a five-row window of text boxes; each row holds one integer
''' in LBOUN and six values in VFIXD. K holds the absolute offset of the top visible row, and L
''' holds the offset to show next. KEYSUB2 writes the visible boxes back to the arrays at offset K,
''' then KEYSUB2X sets K to L and refills the boxes. Arrow keys, page keys, the scroll bar and OK
''' all go through this save-then-redraw path, while Leave turns each entry into a number. Cancel
''' swaps back the copies taken on load.
''' </summary>
Public Class ISBOU
    ''' <summary>
    ''' Indexed as row 1-5 by column 0-6; column 0 shows a row's LBOUN entry and columns 1-6 its six
    ''' VFIXD entries, and row index 0 stays empty.
    ''' </summary>
    Dim datain(5, 6) As System.Windows.Forms.TextBox
    Dim labelin(5) As System.Windows.Forms.Label
    Dim LBOUN0() As Integer
    Dim VFIXD0(,) As Single

    Private Sub ISBOU_Load(ByVal sender As System.Object, _
                      ByVal e As System.EventArgs) Handles MyBase.Load
        '   COORDのデータ入力セット
        datain(1, 0) = TextBox10
        datain(1, 1) = TextBox11
        datain(1, 2) = TextBox12
        datain(1, 3) = TextBox13
        datain(1, 4) = TextBox14
        datain(1, 5) = TextBox15
        datain(1, 6) = TextBox16
        datain(2, 0) = TextBox20
        datain(2, 1) = TextBox21
        datain(2, 2) = TextBox22
        datain(2, 3) = TextBox23
        datain(2, 4) = TextBox24
        datain(2, 5) = TextBox25
        datain(2, 6) = TextBox26
        datain(3, 0) = TextBox30
        datain(3, 1) = TextBox31
        datain(3, 2) = TextBox32
        datain(3, 3) = TextBox33
        datain(3, 4) = TextBox34
        datain(3, 5) = TextBox35
        datain(3, 6) = TextBox36
        datain(4, 0) = TextBox40
        datain(4, 1) = TextBox41
        datain(4, 2) = TextBox42
        datain(4, 3) = TextBox43
        datain(4, 4) = TextBox44
        datain(4, 5) = TextBox45
        datain(4, 6) = TextBox46
        datain(5, 0) = TextBox50
        datain(5, 1) = TextBox51
        datain(5, 2) = TextBox52
        datain(5, 3) = TextBox53
        datain(5, 4) = TextBox54
        datain(5, 5) = TextBox55
        datain(5, 6) = TextBox56
        labelin(1) = Label11
        labelin(2) = Label12
        labelin(3) = Label13
        labelin(4) = Label14
        labelin(5) = Label15

        '   COORDの入力キー処理追加
        For I = 1 To 5
            For J = 1 To 6
                AddHandler datain(I, J).KeyDown, AddressOf TextBoxKD_KeyDown
                AddHandler datain(I, J).KeyPress, AddressOf TextBoxKP_KeyPress
                AddHandler datain(I, J).Enter, AddressOf TextBoxE_Enter
                AddHandler datain(I, J).Leave, AddressOf TextBoxL_Leave
            Next J
        Next I

        '   入力無効処理
        For I = 1 To 5
            For J = 1 To 6

                datain(I, J).Enabled = True
                ' Boxes in rows past NBOUN are disabled, so with NBOUN = 3 rows 4 and 5 cannot be
                ' entered.
                If I > NBOUN Then
                    datain(I, J).Enabled = False
                End If
            Next J
        Next I
        '   COORDの入力
        Label200.Text = NBOUN
        ' Copies kept for Cancel, since scrolling writes the rows back as it goes.
        LBOUN0 = LBOUN.Clone() : VFIXD0 = VFIXD.Clone()
        ' The window starts at the top with K = L = 0 and row 1 current; II becomes the visible
        ' row count, min(5, NBOUN).
        K = 0
        L = 0
        N = 1
        II = 5
        If II > NBOUN Then
            II = NBOUN
        End If

        For I = 1 To II
            labelin(I).Text = I
            datain(I, 0).Text = LBOUN(I)
            For J = 1 To 6
                datain(I, J).Text = VFIXD(I, J)
            Next J
        Next I

        '   入力初期化
        datain(1, 1).Focus()
        VScrollBar1.Enabled = True

        If NBOUN <= 5 Then
            VScrollBar1.Enabled = False
        End If

        If NBOUN > 5 Then
            ' Offsets run from 0 to NBOUN - 5; for example, NBOUN = 12 gives Maximum 8.
            VScrollBar1.Maximum = NBOUN - 4
            VScrollBar1.Value = 0
        End If

    End Sub
    Private Sub TextBoxKD_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        '   COORDの入力キー処理
        N = sender.TabIndex.ToString().Substring(0, 1)
        M = sender.TabIndex.ToString().Substring(1, 1)
        ' MM picks the follow-up after the Select: 5 or 11 saves and redraws at offset L, and 9
        ' (Home) only moves focus to OK.
        MM = 0
        e.Handled = True

        Select Case e.KeyCode
            Case Keys.Up
                If N > 1 Then
                    datain(N - 1, M).Focus()
                End If
                ' On the top row the window scrolls up one row instead of moving focus, so the
                ' same box now shows the row above.
                If N = 1 And K > 0 Then
                    L = K - 1
                    MM = 11
                End If
            Case Keys.Down
                ' N + K is the absolute row, so moving down stops at row NBOUN; with NBOUN = 3 and
                ' K = 0, nothing happens from row 3.
                If N < 5 And N + K < NBOUN Then
                    datain(N + 1, M).Focus()
                End If
                If N = 5 And N + K < NBOUN Then
                    L = K + 1
                    MM = 11
                End If

            Case Keys.Right
                If M < 6 Then
                    datain(N, M + 1).Focus()
                End If
                If M = 6 Then
                    If N < 5 And N + K < NBOUN Then
                        datain(N + 1, 1).Focus()
                    End If
                    ' Going right past the last column of the bottom row scrolls one row and lands
                    ' in column 1 of the new bottom row.
                    If N = 5 And N + K < NBOUN Then
                        L = K + 1
                        KEYSUB2()
                        datain(N, 1).Focus()
                    End If
                End If
            Case Keys.Left
                If M > 1 Then
                    datain(N, M - 1).Focus()
                End If
            Case Keys.PageDown
                MM = 5
                If NBOUN > 5 Then
                    ' For example, NBOUN = 12 and K = 5 give L = 10, which is clamped to 7 so rows
                    ' 8-12 fill the window; with NBOUN up to 5, L keeps its value and the key only
                    ' saves and redraws.
                    L = K + 5
                    If L + 5 > NBOUN Then
                        L = NBOUN - 5
                    End If
                End If
            Case Keys.PageUp
                MM = 5
                If NBOUN > 5 Then
                    ' For example, K = 3 gives -2, which is clamped to 0.
                    L = K - 5
                    If L < 0 Then
                        L = 0
                    End If
                End If
            Case Keys.Home
                MM = 9
                Me.OK.Focus()

        End Select
        If MM = 5 Or MM = 11 Then
            KEYSUB2()
            Dim tt As TextBox = sender
            tt.SelectAll()
        End If
        If MM > 20 Then
            KEYSUB2X()
        End If
        If MM > 20 And NBOUN >= 5 Then
            VScrollBar1.Maximum = NBOUN - 4
        End If


    End Sub

    Private Sub KEYSUB2()
        On Error GoTo ERROR1
        '   COORD入力キー処理部品
        For I = 1 To 6
            ' Blank cells in the current row N become 0 so the conversions below do not fail on
            ' them; blanks in other rows are left as they are.
            If datain(N, I).Text = "" Then
                datain(N, I).Text = "0"
            End If
        Next I

        ' Rows are saved under the old offset K before KEYSUB2X moves K to L; a non-numeric cell
        ' jumps to ERROR1, which keeps the rows already written and skips the redraw.
        For I = 1 To 5        ' ROW
            If I > NBOUN Then Exit For
            J = I + K
            LBOUN(J) = CInt(datain(I, 0).Text)
            For JJ = 1 To 6   ' COLUMN
                VFIXD(J, JJ) = CSng(datain(I, JJ).Text)
            Next JJ
        Next I
        KEYSUB2X()

        Exit Sub
ERROR1:
        MsgBox("キャンセルします", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub

    Private Sub KEYSUB2X()
        '   COORD入力キー処理部品
        Dim II As Object
        II = 5
        If NBOUN < 5 Then II = NBOUN
        For I = 1 To II
            K = L
            J = I + K
            labelin(I).Text = J
            datain(I, 0).Text = LBOUN(J)
            For JJ = 1 To 6   ' COLUMN
                datain(I, JJ).Text = VFIXD(J, JJ)
            Next JJ
        Next I
        ' Setting the scroll bar to L makes it follow scrolling done from the keyboard.
        VScrollBar1.Value = L
    End Sub

#Region " テキスト ボックス"

    Private Sub TextBoxKP_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        '   COORDの入力キー処理
        N = sender.TabIndex.ToString().Substring(0, 1)
        M = sender.TabIndex.ToString().Substring(1, 1)
        ' In rows 2-5, '=' copies the cell above; the filter below then drops the '=' itself
        ' because it is not an allowed character.
        If N > 1 And e.KeyChar = "=" Then
            datain(N, M).Text = datain(N - 1, M).Text
        End If

        ' Only digits, Backspace, '.' and '-' reach the box, so text such as '1-2' can still be
        ' typed and is caught on Leave.
        If (e.KeyChar < "0" Or e.KeyChar > "9") And Not (e.KeyChar = Chr(System.Windows.Forms.Keys.Back)) And e.KeyChar <> "." And e.KeyChar <> "-" Then
            e.Handled = True
        End If

    End Sub

    Private Sub TextBoxE_Enter(ByVal sender As Object, ByVal e As EventArgs)
        Dim tt As TextBox = sender
        tt.SelectAll()
    End Sub
    Private Sub TextBoxL_Leave(ByVal sender As Object, ByVal e As EventArgs)
        N = sender.TabIndex.ToString().Substring(0, 1)
        M = sender.TabIndex.ToString().Substring(1, 1)
        Dim t As TextBox = sender
        ' DATACHECK works on the shared CHK: the entry goes in and its converted form comes back,
        ' so '' becomes '0' and '1.50' becomes '1.5'.
        CHK = t.Text
        Call DATACHECK()
        t.Text = CHK
    End Sub

    Private Sub DATACHECK()
        '   データのチェック
        On Error GoTo ERROR1
        KEYWORD = 0

        If CHK = "" Then CHK = "0"
        ' Converting to Single and back to text normalizes the number; text that will not convert
        ' jumps to ERROR1.
        CHK = CSng(CHK)

        Exit Sub
ERROR1:
        ' KEYWORD = 1 flags the failure, and the entry is replaced by 0.
        KEYWORD = 1
        MsgBox("データを修正して下さい！", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
        CHK = "0"

    End Sub

#End Region

    Private Sub OK_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles OK.Click
        '   イベント追加 clickイベント
        '   データのチェック
        On Error GoTo ERROR1

        ' Only the six value columns of the visible rows are written, at offset K; rows shown
        ' earlier were saved by KEYSUB2 during scrolling, and on a conversion error the form stays
        ' open.
        II = 5
        If II > NBOUN Then II = NBOUN
        For I = 1 To II
            J = I + K
            For JJ = 1 To 6   ' COLUMN
                VFIXD(J, JJ) = CSng(datain(I, JJ).Text)
            Next JJ
        Next I
        Me.Close()
        Exit Sub
ERROR1:
        MsgBox("キャンセルします", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub
    Private Sub Cancel_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles Button2.Click
        ' Puts back the arrays cloned on load, which discards every row saved while scrolling.
        LBOUN = LBOUN0 : VFIXD = VFIXD0
        Me.Close()
    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged

    End Sub

    Private Sub VScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        ' L is the new top offset; KEYSUB2 saves under the old K before redrawing. Value still
        ' holds the old offset while Scroll runs, so the new one is taken from the event.
        L = e.NewValue
        KEYSUB2()
    End Sub

End Class
