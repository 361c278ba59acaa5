''' <summary>
''' Edits per-element settings through a five-row window of text boxes: a code letter (W, X, Y or
''' Z), three direction components, a cut length, a division count and a value kept in ZAKTL. Rows
''' show elements K+1 to K+5. Each scroll first writes the visible rows back into the element arrays
''' at the old offset K (KEYSUB2), then reloads them at the new offset L (KEYSUB2X), so L must be
''' set before either is called. Key handlers find the sending box from its TabIndex digits. OK
''' writes back the last window and derives the largest division count MCUTN, while Button2 restores
''' the copies taken on load.
''' </summary>
Public Class ISELE
    Inherits System.Windows.Forms.Form
    ' PART of Weldania
    Dim datain(5, 6) As TextBox
    ''' <summary>
    ''' Each label holds the element number shown in its row, and YCHECK and DATACHECK read it back
    ''' to look up that element's nodes in LNODS.
    ''' </summary>
    Dim labelin(5) As Label
    Dim Y As Integer
    ''' <summary>
    ''' Code letter chosen in TextBoxKP0_KeyPress and handed to YCHECK, which may swap it before
    ''' writing it into column 0.
    ''' </summary>
    Dim YC As String
    Dim YCODL0() As String
    Dim YCODP0(,), CUTLE0(), ZAKTL0() As Single
    Dim NCUTP0() As Integer

    Private Sub ISELE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        datain(1, 0) = TextBox10 : datain(1, 1) = TextBox11 : datain(1, 2) = TextBox12
        datain(1, 3) = TextBox13 : datain(1, 4) = TextBox14 : datain(1, 5) = TextBox15
        datain(1, 6) = TextBox16
        '
        datain(2, 0) = TextBox20 : datain(2, 1) = TextBox21 : datain(2, 2) = TextBox22
        datain(2, 3) = TextBox23 : datain(2, 4) = TextBox24 : datain(2, 5) = TextBox25
        datain(2, 6) = TextBox26
        '
        datain(3, 0) = TextBox30 : datain(3, 1) = TextBox31 : datain(3, 2) = TextBox32
        datain(3, 3) = TextBox33 : datain(3, 4) = TextBox34 : datain(3, 5) = TextBox35
        datain(3, 6) = TextBox36
        '
        datain(4, 0) = TextBox40 : datain(4, 1) = TextBox41 : datain(4, 2) = TextBox42
        datain(4, 3) = TextBox43 : datain(4, 4) = TextBox44 : datain(4, 5) = TextBox45
        datain(4, 6) = TextBox46
        '
        datain(5, 0) = TextBox50 : datain(5, 1) = TextBox51 : datain(5, 2) = TextBox52
        datain(5, 3) = TextBox53 : datain(5, 4) = TextBox54 : datain(5, 5) = TextBox55
        datain(5, 6) = TextBox56
        '
        labelin(1) = Label11 : labelin(2) = Label12 : labelin(3) = Label13
        labelin(4) = Label14 : labelin(5) = Label15
        '
        For I = 1 To 5
            For J = 0 To 6
                AddHandler datain(I, J).KeyDown, AddressOf Me.TextBoxKD_KeyDown
                AddHandler datain(I, J).Enter, AddressOf Me.TextBoxE_Enter
            Next J
            AddHandler datain(I, 0).KeyPress, AddressOf Me.TextBoxKP0_KeyPress
            For J = 1 To 3
                AddHandler datain(I, J).KeyPress, AddressOf Me.TextBoxKP13_KeyPress
            Next J
            AddHandler datain(I, 4).KeyPress, AddressOf Me.TextBoxKP46_KeyPress
            AddHandler datain(I, 5).KeyPress, AddressOf Me.TextBoxKP5_KeyPress
            AddHandler datain(I, 6).KeyPress, AddressOf Me.TextBoxKP46_KeyPress
            For J = 4 To 6
                AddHandler datain(I, J).Leave, AddressOf Me.TextBoxL456_Leave
            Next J
        Next I
        '
        For I = 1 To 5
            For J = 0 To 6
                datain(I, J).Enabled = True
                ' Rows past the element count stay disabled, e.g. with NELEM = 3 rows 4 and 5
                ' cannot be edited.
                If I > NELEM Then : datain(I, J).Enabled = False : End If
            Next J
        Next I
        Label200.Text = NELEM
        ' Copies kept for Cancel, since scrolling writes the rows back as it goes.
        YCODL0 = YCODL.Clone() : YCODP0 = YCODP.Clone() : CUTLE0 = CUTLE.Clone()
        NCUTP0 = NCUTP.Clone() : ZAKTL0 = ZAKTL.Clone()
        ' K is the offset of the shown window and L the offset to show next; both start at the
        ' first element.
        K = 0 : L = 0 : N = 1
        II = 5
        If II > NELEM Then : II = NELEM : End If
        For I = 1 To II
            labelin(I).Text = I                                     '前ラベル
            datain(I, 0).Text = YCODL(I)
            ' The three direction columns are typed in only for code W; for X, Y and Z, YCHECK
            ' fills them.
            If YCODL(I) = "W" Then
                For JJ = 1 To 3
                    datain(I, JJ).Enabled = True
                Next JJ
            Else
                For JJ = 1 To 3
                    datain(I, JJ).Enabled = False
                Next JJ
            End If
            For JJ = 1 To 3
                datain(I, JJ).Text = YCODP(I, JJ)
            Next JJ
            datain(I, 4).Text = CUTLE(I)
            datain(I, 5).Text = NCUTP(I)
            datain(I, 6).Text = ZAKTL(I)
        Next I
        datain(1, 0).Focus()
        VScrollBar1.Enabled = True
        If NELEM <= 5 Then : VScrollBar1.Enabled = False : End If
        If NELEM > 5 Then
            ' e.g. 12 elements give Maximum 8, and the scroll value is used directly as the new
            ' offset L.
            VScrollBar1.Maximum = NELEM - 4
            VScrollBar1.Value = 0
        End If
    End Sub
    Private Sub TextBoxKD_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' A TabIndex of 34 gives row N = 3 and column M = 4, so every box needs a two-digit
        ' TabIndex in this layout.
        N = sender.TabIndex.ToString.Substring(0, 1)
        M = sender.TabIndex.ToString.Substring(1, 1)
        ' MM records the action: 0 only moves focus, 11 scrolls one row, 5 scrolls a page, 9 jumps
        ' to OK.
        MM = 0 '変更なし
        e.Handled = True
        Select Case e.KeyCode
            Case Keys.Up
                If N > 1 Then : datain(N - 1, M).Focus() : End If
                ' On the top row Up scrolls the window back one element instead of moving focus.
                If N = 1 And K > 0 Then : L = K - 1 : MM = 11 : End If
            Case Keys.Down
                ' N + K is the element shown in row N, so this stops focus and scrolling at the
                ' last element.
                If N < 5 And N + K < NELEM Then : datain(N + 1, M).Focus() : End If
                If N = 5 And N + K < NELEM Then : L = K + 1 : MM = 11 : End If
            Case Keys.Right
                If M = 0 Then    'Y
                    ' Moving right from the code column skips the direction columns unless the
                    ' code is W; Left from column 4 mirrors this.
                    If datain(N, 0).Text = "W" Then : datain(N, 1).Focus()
                    Else : datain(N, 4).Focus() : End If
                ElseIf M < 6 Then : datain(N, M + 1).Focus()
                ElseIf M = 6 Then
                    If N < 5 And N + K < NELEM Then : datain(N + 1, 0).Focus() : End If
                    ' Right from the last column wraps to the next row; on the bottom row it
                    ' scrolls one element and lands on column 0 of the same row.
                    If N = 5 And N + K < NELEM Then
                        L = K + 1
                        KEYSUB2() : datain(N, 0).Focus()
                    End If
                End If
            Case Keys.Left
                If M = 4 Then
                    If datain(N, 0).Text = "W" Then : datain(N, 3).Focus()
                    Else : datain(N, 0).Focus() : End If
                ElseIf M > 0 Then : datain(N, M - 1).Focus() : End If
            Case Keys.PageDown
                MM = 5
                If NELEM > 5 Then
                    ' e.g. NELEM = 12 and K = 5: L becomes 10, but 10 + 5 passes 12, so L = 7 and
                    ' elements 8 to 12 are shown.
                    L = K + 5
                    If L + 5 > NELEM Then : L = NELEM - 5 : End If
                End If
            Case Keys.PageUp
                MM = 5
                If NELEM > 5 Then
                    L = K - 5
                    If L < 0 Then : L = 0 : End If
                End If
            Case Keys.Home
                MM = 9
                OK.Focus()
        End Select
        ' After a scroll the focused box stays in place but holds another element, so its text is
        ' reselected.
        If MM = 5 Or MM = 11 Then
            KEYSUB2()
            Dim txtbox As TextBox = sender
            txtbox.SelectAll()
        End If
        If MM > 20 Then : KEYSUB2X() : End If
        If MM > 20 And NELEM >= 5 Then : VScrollBar1.Maximum = NELEM - 4 : End If
    End Sub
    ''' <summary>
    ''' Saves the five visible rows into the element arrays at the current offset K, then reloads
    ''' the window at offset L.
    ''' </summary>
    Private Sub KEYSUB2()
        On Error GoTo LABK1
        For I = 1 To 5
            ' With fewer than five elements the unused rows hold no element and are not written
            ' back.
            If I > NELEM Then Exit For
            J = I + K
            YCODL(J) = datain(I, 0).Text
            For II = 1 To 3
                J = I + K
                YCODP(J, II) = datain(I, II).Text
            Next II
            CUTLE(J) = datain(I, 4).Text
            NCUTP(J) = datain(I, 5).Text
            ZAKTL(J) = datain(I, 6).Text
        Next I
        KEYSUB2X()
        Exit Sub
' A failed conversion lands here: rows from the failing one on are not saved, and the window is
' not moved.
LABK1:
        MsgBox("キャンセルします", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub
    Private Sub KEYSUB2X()

        Dim III
        III = 5
        ' III is the number of rows that hold an element, at most five.
        If NELEM < 5 Then : III = NELEM : End If
        ' Labels are blanked first so rows without an element show no number.
        For I = 1 To 5
            labelin(I).Text = "   "
        Next I
        For I = 1 To III
            ' The target offset becomes the current one, so the next KEYSUB2 writes back to the
            ' elements now shown.
            K = L
            J = I + K
            labelin(I).Text = J                                     '前ラベル
            datain(I, 0).Text = YCODL(J)
            If YCODL(J) = "W" Then
                For JJ = 1 To 3
                    datain(I, JJ).Enabled = True
                Next JJ
            Else
                For JJ = 1 To 3
                    datain(I, JJ).Enabled = False
                Next JJ
            End If
            For JJ = 1 To 3
                datain(I, JJ).Text = YCODP(J, JJ)
            Next JJ
            datain(I, 4).Text = CUTLE(J)
            datain(I, 5).Text = NCUTP(J)
            datain(I, 6).Text = ZAKTL(J)
        Next I
        ' Keeps the scroll bar in step when the window was moved by the keyboard.
        VScrollBar1.Value = L
    End Sub
    Private Sub TextBoxKP13_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        N = sender.TabIndex.ToString.Substring(0, 1)
        M = sender.TabIndex.ToString.Substring(1, 1)
        ' The equals key copies the value from the row above; the filter below then drops the "="
        ' itself, so only the copied text remains.
        If N > 1 And e.KeyChar = "=" Then : datain(N, M).Text = datain(N - 1, M).Text : End If
        ' Direction components accept digits, backspace, a decimal point and a minus sign.
        If (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> vbBack _
         And e.KeyChar <> "." And e.KeyChar <> "-" Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBoxKP46_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        N = sender.TabIndex.ToString.Substring(0, 1)
        M = sender.TabIndex.ToString.Substring(1, 1)
        If N > 1 And e.KeyChar = "=" Then : datain(N, M).Text = datain(N - 1, M).Text : End If
        ' Columns 4 and 6 take no minus sign, so only non-negative numbers can be typed.
        If (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> vbBack _
         And e.KeyChar <> "." Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBoxKP5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        N = sender.TabIndex.ToString.Substring(0, 1)
        M = sender.TabIndex.ToString.Substring(1, 1)
        If N > 1 And e.KeyChar = "=" Then : datain(N, M).Text = datain(N - 1, M).Text : End If
        ' The division count takes whole numbers only.
        If (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBoxKP0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        N = sender.TabIndex.ToString.Substring(0, 1)
        YC = ""
        ' Equals copies the code from the row above and reruns YCHECK with it, so the direction
        ' columns are refilled for this row's member.
        If N > 1 And e.KeyChar = "=" Then
            datain(N, 0).Text = datain(N - 1, 0).Text
            YC = datain(N, 0).Text
        End If
        ' Digits 1, 2, 3 and 0 are shortcuts for X, Y, Z and W; any other key leaves the row
        ' unchanged.
        If e.KeyChar = "1" Or e.KeyChar = "x" Or e.KeyChar = "X" Then : YC = "X" : End If
        If e.KeyChar = "2" Or e.KeyChar = "y" Or e.KeyChar = "Y" Then : YC = "Y" : End If
        If e.KeyChar = "3" Or e.KeyChar = "z" Or e.KeyChar = "Z" Then : YC = "Z" : End If
        If e.KeyChar = "0" Or e.KeyChar = "w" Or e.KeyChar = "W" Then : YC = "W" : End If
        If Not (YC = "") Then : YCHECK() : End If
        ' Every key is suppressed, so the box only ever holds what YCHECK writes.
        e.Handled = True
    End Sub
    Private Sub YCHECK()
        'Y
        If YC <> "W" Then               'W以外時'LABEL(N, 4).TEXT=1の時有効な軸を自動設定
            Dim N1, N2, LX, LY, LZ As Object
            N1 = LNODS(labelin(N).Text, 1)
            N2 = LNODS(labelin(N).Text, 2)
            LX = COORD(N2, 1) - COORD(N1, 1)
            LY = COORD(N2, 2) - COORD(N1, 2)
            LZ = COORD(N2, 3) - COORD(N1, 3)
            ' Y marks the global axis the member runs along (1 X, 2 Y, 3 Z), 0 for none. A
            ' requested y axis parallel to the member is swapped for a perpendicular one below.
            Y = 0
            If LY = 0 And LZ = 0 Then : Y = 1 : End If
            If LX = 0 And LZ = 0 Then : Y = 2 : End If
            If LX = 0 And LY = 0 Then : Y = 3 : End If
            ' e.g. a member running along the global X axis with X requested becomes Y, so the
            ' direction columns read 0, 1, 0.
            If Y = 1 And YC = "X" Then : YC = "Y" : End If
            If Y = 2 And YC = "Y" Then : YC = "X" : End If
            If Y = 3 And YC = "Z" Then : YC = "Y" : End If
            ' The three columns become a unit vector: all set to 0, then the chosen axis set to 1.
            For I = 1 To 3
                datain(N, I).Text = 0
            Next I
            If YC = "X" Then : datain(N, 1).Text = 1 : End If
            If YC = "Y" Then : datain(N, 2).Text = 1 : End If
            If YC = "Z" Then : datain(N, 3).Text = 1 : End If
        End If
        datain(N, 0).Text = YC
        ' Only code W leaves the direction columns open for typing.
        For I = 1 To 3
            If YC = "W" Then : datain(N, I).Enabled = True
            Else : datain(N, I).Enabled = False : End If
        Next I
    End Sub
    Private Sub TextBoxE_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim txtbox As TextBox = sender
        txtbox.SelectAll()
    End Sub
    ''' <summary>
    ''' Runs when focus leaves columns 4 to 6; DATACHECK works on the shared CHK value, and the
    ''' result it leaves is written back into the box.
    ''' </summary>
    Private Sub TextBoxL456_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        N = sender.TabIndex.ToString.Substring(0, 1)
        M = sender.TabIndex.ToString.Substring(1, 1)
        Dim txtbox As TextBox = sender
        CHK = txtbox.Text
        DATACHECK()
        txtbox.Text = CHK
    End Sub
    Private Sub DATACHECK()
        On Error GoTo LABC1
        ' For numeric columns CSng either yields the number or jumps to LABC1, which resets the
        ' value.
        If M > 0 Then : KEYWORD = 0 : CHK = CSng(CHK) : End If
        If M = 4 Then                                           '部材長
            Dim N1, N2, LX, LY, LZ As Object
            N1 = LNODS(labelin(N).Text, 1)
            N2 = LNODS(labelin(N).Text, 2)
            LX = COORD(N2, 1) - COORD(N1, 1)
            LY = COORD(N2, 2) - COORD(N1, 2)
            LZ = COORD(N2, 3) - COORD(N1, 3)
            ' Member length from the node coordinates, e.g. a 3, 4, 0 offset gives 5.
            BUZAIL(N) = Math.Sqrt(LX ^ 2 + LY ^ 2 + LZ ^ 2)
            ' A cut length longer than the member is rejected and reset to 0, e.g. 6 on a 5 long
            ' member.
            If CHK > BUZAIL(N) Then
                MsgBox("部材長より長いのはNGです！")
                CHK = 0
            End If
        End If
        ' A division count below 2 is raised to 2.
        If M = 5 And CHK < 2 Then                                '分割数
            MsgBox("2より小さいのはNGです！")
            CHK = 2
        End If
        Exit Sub
' KEYWORD = 1 marks the failed check, and the box is set to 0.
LABC1:
        KEYWORD = 1
        CHK = 0
        MsgBox("キャンセル・データを修正して下さい！", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        On Error GoTo LABOK1
        II = 5
        If II > NELEM Then : II = NELEM : End If
        ' The window still on screen has not been written back yet, so it is saved here at offset
        ' K.
        For I = 1 To II
            J = I + K
            YCODL(J) = datain(I, 0).Text                        'データー回収
            For JJ = 1 To 3
                YCODP(J, JJ) = datain(I, JJ).Text
            Next JJ
            CUTLE(J) = datain(I, 4).Text
            NCUTP(J) = datain(I, 5).Text
            ZAKTL(J) = datain(I, 6).Text
        Next I
        Dim DIVVV, CUTMC, NC1 As Object
        For NC1 = 1 To NELEM
            ' With no cut length the typed division count is used, raised to at least 2.
            If CUTLE(NC1) <= 0 Then
                If NCUTP(NC1) < 2 Then : NCUTP(NC1) = 2 : End If
                DIVVV = NCUTP(NC1)
            Else
                Dim N1, N2, N3, LX, LY, LZ, LL As Object
                I = LNODS(NC1, 1) : J = LNODS(NC1, 2)
                N1 = COORD(I, 1) : N2 = COORD(I, 2) : N3 = COORD(I, 3)
                LX = COORD(J, 1) : LY = COORD(J, 2) : LZ = COORD(J, 3)
                LL = Math.Sqrt((LX - N1) ^ 2 + (LY - N2) ^ 2 + (LZ - N3) ^ 2)
                ' Negating around Int rounds the quotient up, e.g. length 10 and cut 3 give 4
                ' pieces and DIVVV = 5.
                CUTMC = -Int(-LL / CUTLE(NC1))
                DIVVV = CUTMC + 1
                ' e.g. length 2 and cut 3 give DIVVV = 2, and the cut length is cleared to 0.
                If LL < CUTLE(NC1) Then : CUTLE(NC1) = 0 : End If
            End If
            ' MCUTN ends as the largest DIVVV over all elements, seeded from the first.
            If NC1 = 1 Then : MCUTN = DIVVV : End If
            If DIVVV > MCUTN Then : MCUTN = DIVVV : End If
        Next NC1
        Me.Close()
        Exit Sub
LABOK1:
        MsgBox("キャンセルします", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
        Exit Sub
    End Sub
    Private Sub VScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        ' Value still holds the old offset while Scroll runs, so the new one is taken from the event.
        L = e.NewValue
        ' KEYSUB2 saves the rows at the old offset K before loading those at L.
        KEYSUB2()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Rows already written back while scrolling are put back from the copies.
        YCODL = YCODL0 : YCODP = YCODP0 : CUTLE = CUTLE0 : NCUTP = NCUTP0 : ZAKTL = ZAKTL0
        Me.Close()
    End Sub
End Class
