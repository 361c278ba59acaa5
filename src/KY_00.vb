''' <summary>
''' Edits per-material stress settings: two numeric values and a check flag for each material, shown
''' five rows at a time, plus one Poisson ratio. Load sizes the shared arrays to NMATS, reads the
''' .KYD file, decides which materials may be checked, and fills the grid. K is the offset of the
''' first visible row and L the offset to move to. KEYSUB2 copies the visible rows back into
''' SPROP/KPROP at the old K, then KEYSUB2X redraws at L, so that order must hold. OK writes the
''' same file and opens KY_XX modally.
''' </summary>
Public Class KY_00
    Dim labelin(5) As Label
    Dim checkin(5) As CheckBox
    ''' <summary>
    ''' Column 0 holds the material name; columns 1 and 2 hold the two editable values stored in
    ''' SPROP. Row index 0 is never assigned.
    ''' </summary>
    Dim datain(5, 2) As TextBox

    Private Sub KY_00_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim KX As Integer

        ReDim EPROP(NMATS)
        ReDim KPROP(NMATS)
        ReDim SPROP(NMATS, 2)
        '
        labelin(1) = Label11
        checkin(1) = CheckBox1
        labelin(2) = Label12
        checkin(2) = CheckBox2
        labelin(3) = Label13
        checkin(3) = CheckBox3
        labelin(4) = Label14
        checkin(4) = CheckBox4
        labelin(5) = Label15
        checkin(5) = CheckBox5
        '
        datain(1, 0) = TextBox10
        datain(1, 1) = TextBox15
        datain(1, 2) = TextBox16
        datain(2, 0) = TextBox20
        datain(2, 1) = TextBox25
        datain(2, 2) = TextBox26
        datain(3, 0) = TextBox30
        datain(3, 1) = TextBox35
        datain(3, 2) = TextBox36
        datain(4, 0) = TextBox40
        datain(4, 1) = TextBox45
        datain(4, 2) = TextBox46
        datain(5, 0) = TextBox50
        datain(5, 1) = TextBox55
        datain(5, 2) = TextBox56
        '
        For I = 1 To 5
            For J = 1 To 2
                AddHandler datain(I, J).KeyDown, AddressOf TextBoxKD_KeyDown      ' KeyDown
                AddHandler datain(I, J).KeyPress, AddressOf TextBoxKP_KeyPress    ' KeyPress
                AddHandler datain(I, J).Enter, AddressOf TextBoxE_Enter           ' Enter
                AddHandler datain(I, J).Leave, AddressOf TextBoxL_Leave           ' Leave
            Next J
        Next I
        '
        On Error GoTo ERX
        FL9 = DR1 & TITLEX & ".KYD"
        ' Each record is an index, which is read into J and discarded, then SPROP 1 and 2, EPROP
        ' and KPROP. The order must match what OK_Click writes.
        FileOpen(1, FL9, OpenMode.Input)
        Input(1, POISSON)
        For I = 1 To NMATS
            Input(1, J)
            Input(1, SPROP(I, 1))
            Input(1, SPROP(I, 2))
            Input(1, EPROP(I))
            Input(1, KPROP(I))
        Next I
RX:
        FileClose(1)

        ' A missing file or a stored zero falls back to 0.3.
        If POISSON = 0.0 Then
            POISSON = 0.3
        End If
        '
        For I = 1 To NMATS
            If EPROP(I) <> "True" Then EPROP(I) = False
            If KPROP(I) <> "True" Then KPROP(I) = False
            '1997.07.05.S ｴﾗｰ確認 Useで極値を抽出しているときになる
            If MATER(I) = "-" Then
                EPROP(I) = False
                GoTo KX1
            End If
            '1997.07.05.E
            '
            If MATER(I).Substring(0, 1) = "H" _
            Or MATER(I).Substring(0, 2) = "BH" _
            Or MATER(I).Substring(0, 2) = "BX" _
            Or MATER(I).Substring(0, 2) = "BS" _
            Or MATER(I).Substring(0, 2) = "PP" Then
                ' Only names starting with H, BH, BX, BS or PP get an enabled check box.
                EPROP(I) = True
            End If
            '断面に（*0）があれば除外
            KX = Len(MATER(I)) - InStrRev(MATER(I), "*")
            If KX = 1 And Strings.Right(MATER(I), 1) = "0" Then
                EPROP(I) = False
            End If
KX1:
        Next
        Label200.Text = NMATS
        TextBox21.Text = POISSON
        K = 0
        L = 0
        N = 1
        ' Shows at most five rows, or fewer when NMATS < 5.
        II = 5
        If II > NMATS Then II = NMATS
        For I = 1 To II
            labelin(I).Text = I
            datain(I, 0).Text = MATER(I)
            If EPROP(I) = "True" Then
                checkin(I).Enabled = True
            End If
            checkin(I).Checked = KPROP(I)
            For J = 1 To 2
                datain(I, J).Text = SPROP(I, J)
            Next J
        Next I
        datain(1, 1).Focus()
        VScrollBar1.Enabled = True
        If NMATS <= 5 Then VScrollBar1.Enabled = False
        If NMATS > 5 Then
            ' Offsets run from 0 to NMATS-5. For example, NMATS = 8 gives a maximum of 4.
            VScrollBar1.Maximum = NMATS - 4
            VScrollBar1.Value = 0
        End If
        Exit Sub
ERX:
        ' 53 is file not found and 62 is input past end of file. Both close the file and keep
        ' whatever was read; other errors resume at the next line.
        If Err.Number = 53 Then
            MsgBox("応力極値に関するﾃﾞｰﾀを入力してください")
            Resume RX
        End If
        If Err.Number = 62 Then
            MsgBox("応力極値に関するﾃﾞｰﾀをチェックしてください")
            Resume RX
        End If
        MsgBox("警告 ･･･ ｴﾗｰ No,= " & Err.Number, MsgBoxStyle.Critical, "ﾌｧｲﾙﾛｰﾄﾞｴﾗｰ！")
        Resume Next

    End Sub

    Private Sub TextBoxKD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        ' Depends on each TextBox's TabIndex being two digits, row then column. For example,
        ' TabIndex 21 gives row 2, column 1.
        N = (sender.TabIndex).ToString.Substring(0, 1)
        M = (sender.TabIndex).ToString.Substring(1, 1)
        MM = 0
        '
        e.Handled = True

        ' ｷｰ入力からの操作指定
        Select Case e.KeyCode
            Case Keys.Up '上向き矢印キー
                If N > 1 Then
                    datain(N - 1, M).Focus()
                End If
                ' On the top row, Up scrolls the window back by one instead of moving focus.
                If N = 1 And K > 0 Then
                    L = K - 1
                    MM = 11
                End If
            Case Keys.Down '下向き矢印キー
                If N < 5 And N + K < NMATS Then
                    datain(N + 1, M).Focus()
                End If
                ' On the bottom row, Down scrolls forward by one if another material remains
                ' below.
                If N = 5 And N + K < NMATS Then
                    L = K + 1
                    MM = 11
                End If
            Case Keys.Right '右向き矢印キー
                If M < 2 Then
                    datain(N, 2).Focus()
                End If
                If M = 2 Then
                    If N < 5 And N + K < NMATS Then
                        datain(N + 1, 1).Focus()
                    End If
                    ' Right from column 2 of the last row scrolls one row and lands on column 1 of
                    ' that row.
                    If N = 5 And N + K < NMATS Then
                        L = K + 1
                        KEYSUB2()
                        datain(N, 1).Focus()
                    End If
                End If
            Case Keys.Left '左向き矢印キー
                If M > 1 Then
                    datain(N, 1).Focus()
                End If
            Case Keys.PageDown
                MM = 5
                If NMATS > 5 Then
                    ' Jumps five rows, clamped so a full page still shows. For example, NMATS = 12
                    ' and K = 5 give L = 10, which is clamped to 7, showing materials 8 to 12.
                    L = K + 5
                    If L + 5 > NMATS Then
                        L = NMATS - 5
                    End If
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

        ' MM 5 or 11 means the window moved. Home's MM 9 only moves focus, so nothing is redrawn.
        If MM = 5 Or MM = 11 Then
            KEYSUB2()
            Dim tb As TextBox = sender
            tb.SelectAll()
        End If
    End Sub

    Private Sub KEYSUB2()

        On Error GoTo ERX2

        ' Only blanks in the current row N are set to "0". A blank in another visible row makes
        ' CSng fail, which shows the message and skips the redraw.
        For I = 1 To 2
            If datain(N, I).Text = "" Then
                datain(N, I).Text = "0"
            End If
        Next I

        II = 5
        If II > NMATS Then II = NMATS
        ' Saves with the old K before KEYSUB2X replaces it with L. Reversing this would store the
        ' values into the wrong materials.
        For I = 1 To II
            J = I + K
            KPROP(J) = checkin(I).Checked

            For JJ = 1 To 2
                SPROP(J, JJ) = CSng(datain(I, JJ).Text)
            Next JJ
        Next I
        KEYSUB2X()
        Exit Sub
ERX2:
        MsgBox("警告 ･･･ ｴﾗｰ No,= " & Err.Number, MsgBoxStyle.Critical, "ﾃﾞｰﾀｴﾗｰ")
    End Sub
    Private Sub KEYSUB2X()

        Dim H As Object
        H = 5
        If NMATS < 5 Then H = NMATS
        For I = 1 To 5
            labelin(I).Text = "   "
        Next I
        ' K becomes L only here, after the visible values have been saved.
        K = L
        For I = 1 To H
            J = I + K
            labelin(I).Text = J
            datain(I, 0).Text = MATER(J)
            ' Enables the check box from EPROP, so an excluded material can't be ticked.
            checkin(I).Enabled = EPROP(J)
            checkin(I).Checked = KPROP(J)

            For JJ = 1 To 2
                datain(I, JJ).Text = SPROP(J, JJ)
            Next JJ
        Next I
        VScrollBar1.Value = L

    End Sub

    Private Sub TextBoxKP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        N = (sender.TabIndex).ToString.Substring(0, 1)
        M = (sender.TabIndex).ToString.Substring(1, 1)
        ' "=" copies the value from the row above on screen. The filter below then keeps the "="
        ' itself out of the box.
        If N > 1 And e.KeyChar = "=" Then
            datain(N, M).Text = datain(N - 1, M).Text
        End If
        ' Allows only digits, Backspace and ".", so negative values can't be typed.
        If (e.KeyChar < "0" Or e.KeyChar > "9") And _
           e.KeyChar <> vbBack And _
           e.KeyChar <> "." Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxE_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tb As TextBox = sender  ' sender を TextBox にキャスト
        tb.SelectAll()
    End Sub

    Private Sub TextBoxL_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tb As TextBox = sender  ' sender を TextBox にキャスト
        ' DATACHECK works on the shared CHK, which is written back, so leaving a box normalises
        ' its text to a number.
        CHK = tb.Text
        DATACHECK()
        tb.Text = CHK
    End Sub

    '  入力データチェック
    Private Sub DATACHECK()
        On Error GoTo ERX
        KEYWORD = 0
        ' Empty becomes 0. Text that CSng rejects becomes 0 with a message and KEYWORD = 1.
        If CHK = "" Then CHK = "0"
        CHK = CSng(CHK)
        Exit Sub
ERX:
        KEYWORD = 1
        CHK = 0
        MsgBox("キャンセル・データを修正して下さい！", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
        Exit Sub
    End Sub

    ' OK_Click
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' Saves the visible rows here because KEYSUB2 only saves when the window moves.
        II = 5
        If II > NMATS Then II = NMATS
        ' An empty or non-numeric Poisson ratio also goes to ERX.
        On Error GoTo ERX
        POISSON = CSng(TextBox21.Text)
        '
        For I = 1 To II
            J = I + K
            KPROP(J) = checkin(I).Checked
            For JJ = 1 To 2
                SPROP(J, JJ) = datain(I, JJ).Text
            Next JJ
        Next I
        ' KGOUSEI: 1 = principal stress, 0 = Mises.
        If RadioButton2.Checked = True Then KGOUSEI = 1 Else KGOUSEI = 0
        ' 応力計算を書き出す
        ' Overwrites the same file read in Load, in the same field order. On a write error, the
        ' file is closed and the calculation form is not opened.
        FileOpen(1, FL9, OpenMode.Output)
        ' The Poisson ratio goes on its own line, followed by one line per material.
        PrintLine(1, POISSON)
        For I = 1 To NMATS
            If KPROP(I) = False Then KPROP(I) = False
            Print(1, I, SPROP(I, 1), SPROP(I, 2))
            Print(1, EPROP(I))
            Print(1, " , ")
            PrintLine(1, KPROP(I))
        Next I
        FileClose(1)
        '
        Dim frmCHILD2 As New KY_XX  ' 2 のコピーを新規作成
        frmCHILD2.ShowDialog()     ' 新しく作成したコピーをオープン

        frmCHILD2.Dispose()         ' コピーのインスタンスを解放
        '
        KYOKU = 1
        Me.Close()
        Exit Sub
ERX:
        FileClose(1)
        MsgBox("キャンセルします", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
        Exit Sub

    End Sub

    ' CANCEL
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button99.Click
        ' Closes without writing, so edits are kept only in the shared arrays already updated by
        ' scrolling.
        Me.Close()
    End Sub

    Private Sub VScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll

        ' Runs the same save-then-redraw path as the keyboard scroll. Blank filling uses the N of
        ' the last key event.
        L = VScrollBar1.Value
        KEYSUB2()

    End Sub
End Class
