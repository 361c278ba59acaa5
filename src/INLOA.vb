''' <summary>
''' An editing form for a table of element loads held in shared arrays: LLOAD holds element numbers,
''' VLOAD holds four values per load, and HLOAD holds two direction codes per load. On load it
''' builds, for each element, a local axis frame in TC from its end nodes and YCODP, and turns two
''' of those axes into arrow text in VL. Five rows of text boxes act as a window on the table,
''' starting at offset K. Moving, scrolling and inserting write the window back to the arrays before
''' the offset changes. OK sorts the table by element number, fills HLOAD from the signs of the
''' value pairs and the element frames, then closes the form.
''' </summary>
Public Class INLOA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid indexed (row 1-5, column 0-6): column 0 is the element number, columns 1-4 are the
    ''' values, and columns 5-6 show the VL text. Row 0 is unused.
    ''' </summary>
    Dim datain(5, 6) As System.Windows.Forms.TextBox
    Dim labelin(5) As Label
    ''' <summary>
    ''' Backup copies used by KEYSUBF1 and KEYSUBF6 while LLOAD, VLOAD and HLOAD are reallocated at
    ''' the new size.
    ''' </summary>
    Dim LLOADB() As Integer
    Dim VLOADB(,) As Double
    Dim HLOADB(,) As Integer
    ''' <summary>
    ''' EQ is a vector in the element's local (u,v,w) axes. EF is that vector mapped to global
    ''' components through TC.
    ''' </summary>
    Dim EQ(3) As Double, EF(4) As Double
    Dim VL(,) As String
    ''' <summary>
    ''' TC(e, i, j) holds global component i of local axis j of element e, with columns u, v and w.
    ''' </summary>
    Dim TC(,,) As Double

    Private Sub INLOA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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

        ' Only columns 0-4 get handlers. Column 0 accepts whole numbers only, and its Leave
        ' handler refreshes columns 5-6.
        For I = 1 To 5
            AddHandler datain(I, 0).KeyDown, AddressOf TextBoxKD_KeyDown
            AddHandler datain(I, 0).KeyPress, AddressOf TextBoxKP0_KeyPress
            AddHandler datain(I, 0).Enter, AddressOf TextBoxE_Enter
            AddHandler datain(I, 0).Leave, AddressOf TextBoxL0_Leave
            For J = 1 To 4
                AddHandler datain(I, J).KeyDown, AddressOf TextBoxKD_KeyDown
                AddHandler datain(I, J).KeyPress, AddressOf TextBoxKP_KeyPress
                AddHandler datain(I, J).Enter, AddressOf TextBoxE_Enter
                AddHandler datain(I, J).Leave, AddressOf TextBoxL_Leave
            Next J
        Next I
        ' Rows past NLOAD are disabled, so with three loads rows 4 and 5 cannot be edited.
        For I = 1 To 5
            For J = 0 To 6
                datain(I, J).Enabled = True
                If I > NLOAD Then datain(I, J).Enabled = False
            Next J
        Next I

        Label200.Text = NLOAD

        ReDim VL(NELEM, 2)
        ReDim TC(NELEM, 3, 3)
        ' For each element, u is the unit vector from node 1 to node 2. w is u × YCODP,
        ' normalized. v is w × u. Together they give a right-handed frame.
        For IELEM = 1 To NELEM
            Dim N1, N2
            N1 = LNODS(IELEM, 1) : N2 = LNODS(IELEM, 2)
            Dim Z1, Y1, X1, CL, Z2, Y2, X2
            Z1 = COORD(N1, 1) : Y1 = COORD(N1, 2) : X1 = COORD(N1, 3)
            Z2 = COORD(N2, 1) : Y2 = COORD(N2, 2) : X2 = COORD(N2, 3)
            CL = Math.Sqrt((Z2 - Z1) ^ 2 + (Y2 - Y1) ^ 2 + (X2 - X1) ^ 2)
            ' A zero-length element skips the frame, so its TC entries stay zero and both of its
            ' labels become "**".
            If CL = 0 Then GoTo 40
            CU(1) = (Z2 - Z1) / CL
            CU(2) = (Y2 - Y1) / CL
            CU(3) = (X2 - X1) / CL

            For I = 1 To 3
                CC(I) = YCODP(IELEM, I)
            Next I
            CW(1) = CU(2) * CC(3) - CU(3) * CC(2)
            CW(2) = CU(3) * CC(1) - CU(1) * CC(3)
            CW(3) = CU(1) * CC(2) - CU(2) * CC(1)
            ACW = Math.Sqrt(CW(1) ^ 2 + CW(2) ^ 2 + CW(3) ^ 2)
            For I = 1 To NDIME
                CW(I) = CW(I) / ACW
            Next I

            CV(1) = CW(2) * CU(3) - CW(3) * CU(2)
            CV(2) = CW(3) * CU(1) - CW(1) * CU(3)
            CV(3) = CW(1) * CU(2) - CW(2) * CU(1)

            For I = 1 To NDIME
                TC(IELEM, I, 1) = CU(I)
                TC(IELEM, I, 2) = CV(I)
                TC(IELEM, I, 3) = CW(I)
            Next I
40:
            ' III=0 sets EQ=(0,0,1), so EF becomes the w axis and its text goes to column 1. III=1
            ' sets EQ=(0,1,0), so EF becomes v and its text goes to column 2.
            For III = 0 To 1
                Dim KODE
                KODE = 1
                EQ(3 - III) = KODE
                EQ(2 + III) = 0.0#

                For I = 1 To 3
                    EF(I) = 0.0#
                    For J = 2 To 3
                        EF(I) = EF(I) + TC(IELEM, I, J) * EQ(J)
                    Next J
                Next I
                ' An axis gets an arrow only when one global component is within 0.001 of ±1.
                ' Chr(87+I) gives X for component 1 and Y for component 2; component 3 uses an up
                ' or down arrow.
                For I = 1 To 2
                    If EF(I) > 0.999 And EF(I) < 1.001 Then VL(IELEM, III + 1) = Chr(87 + I) & "→"
                    If EF(I) < -0.999 And EF(I) > -1.001 Then VL(IELEM, III + 1) = "←" & Chr(87 + I)
                Next I
                If EF(3) > 0.999 And EF(3) < 1.001 Then VL(IELEM, III + 1) = "↑"
                If EF(3) < -0.999 And EF(3) > -1.001 Then VL(IELEM, III + 1) = "↓"
                ' VL starts empty after ReDim, so an oblique axis falls through to "**".
                If VL(IELEM, III + 1) = "" Then VL(IELEM, III + 1) = "**"
            Next III
        Next IELEM

        datain(1, 1).Focus()
        VScrollBar1.Enabled = True
        ' The bar value is the row offset. With NLOAD=12, Maximum 8 allows offsets 0 to 8.
        If NLOAD <= 5 Then VScrollBar1.Enabled = False
        If NLOAD > 5 Then
            VScrollBar1.Maximum = NLOAD - 4
            VScrollBar1.Value = 0
        End If

        Label200.Text = NLOAD
        ' K is the offset currently shown, and L is the offset to show next. Both start at the top
        ' of the table.
        K = 0 : L = 0 : N = 1
        II = 5
        If II > NLOAD Then II = NLOAD
        For I = 1 To II
            labelin(I).Text = I

            LL = LLOAD(I)
            datain(I, 0).Text = LL
            For J = 1 To 4
                datain(I, J).Text = VLOAD(I, J)
            Next J
            datain(I, 5).Text = VL(LL, 1)
            datain(I, 6).Text = VL(LL, 2)
        Next I

    End Sub

    Private Sub TextBoxKD_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Row N and column M come from the two digits of TabIndex. Box 23 is therefore row 2,
        ' column 3, so every grid box needs a two-digit TabIndex in that pattern.
        N = CStr(sender.TabIndex).Substring(0, 1)
        M = CStr(sender.TabIndex).Substring(1, 1)
        MM = 0
        e.Handled = True
        Select Case e.KeyCode
            Case Keys.Up
                If N > 1 Then datain(N - 1, M).Focus()
                ' Moving past the top or bottom row scrolls by one row (MM=11) instead of moving
                ' focus.
                If N = 1 And K > 0 Then L = K - 1 : MM = 11
            Case Keys.Down
                If N < 5 And N + K < NLOAD Then datain(N + 1, M).Focus()
                If N = 5 And N + K < NLOAD Then L = K + 1 : MM = 11
            Case Keys.Right
                If M < 4 Then datain(N, M + 1).Focus()
                If M = 4 Then
                    If N < 5 And N + K < NLOAD Then datain(N + 1, 0).Focus()
                    ' Right arrow from column 4 of the last visible row scrolls by one and lands
                    ' on column 0 of the same screen row.
                    If N = 5 And N + K < NLOAD Then L = K + 1 : KEYSUB2() : datain(N, 0).Focus()
                End If
            Case Keys.Left
                If M > 0 Then datain(N, M - 1).Focus()
            Case Keys.PageDown
                MM = 5
                If NLOAD > 5 Then
                    L = K + 5
                    ' Example: NLOAD=12 and K=5 give L=10. Since 15>12, L is clamped to 7, which
                    ' shows loads 8 to 12.
                    If L + 5 > NLOAD Then L = NLOAD - 5
                End If
            Case Keys.PageUp
                MM = 5
                If NLOAD > 5 Then
                    L = K - 5
                    If L < 0 Then L = 0
                End If
            Case Keys.Home
                MM = 9
                OK.Focus()

            Case Keys.F1
                ' KEYSUB2 runs before an insert or delete so the on-screen edits are saved at the
                ' old positions first.
                L = K : KEYSUB2() : KEYSUBF1() : MM = 21

            Case Keys.F6
                If NLOAD > 1 Then L = K : KEYSUB2() : KEYSUBF6() : MM = 26

        End Select
        ' Scrolling moves store the rows under the old K, then redraw at L.
        If MM = 5 Or MM = 11 Then KEYSUB2() : CType(sender, TextBox).SelectAll()
        If MM > 20 Then KEYSUB2X()
        If MM > 20 And NLOAD >= 5 Then VScrollBar1.Maximum = NLOAD - 4
        If MM > 20 Then VScrollBar1.Enabled = NLOAD > 5
    End Sub
    ''' <summary>
    ''' Writes the visible rows to LLOAD and VLOAD at index row+K, then redraws at offset L. Callers
    ''' must set L first and leave K unchanged until this runs. A conversion failure shows a
    ''' message, and the redraw is skipped.
    ''' </summary>
    Private Sub KEYSUB2()
        On Error GoTo 30
        ' Blanks in every shown row become "0" before the row is stored.
        For I = 1 To 5
            If I > NLOAD Then Exit For
            J = I + K
            For JJ = 0 To 6
                If datain(I, JJ).Text = "" Then datain(I, JJ).Text = "0"
            Next JJ
            LLOAD(J) = datain(I, 0).Text
            For JJ = 1 To 4
                VLOAD(J, JJ) = datain(I, JJ).Text
            Next JJ
        Next I
        KEYSUB2X()
        Exit Sub
30:
        MsgBox("キャンセルします", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub
    ''' <summary>
    ''' Redraws up to five rows starting at offset L, and this is where K takes the value of L. Row
    ''' labels are blanked first, but the boxes of rows past NLOAD keep their text.
    ''' </summary>
    Private Sub KEYSUB2X()
        Dim I2 = 5 : If NLOAD < 5 Then I2 = NLOAD
        For I = 1 To 5
            labelin(I).Text = "   "
        Next I
        For I = 1 To I2
            K = L
            J = I + K
            labelin(I).Text = J
            LL = LLOAD(J)
            datain(I, 0).Text = LL
            For JJ = 1 To 4
                datain(I, JJ).Text = VLOAD(J, JJ)
            Next JJ
            datain(I, 5).Text = VL(LL, 1)
            datain(I, 6).Text = VL(LL, 2)
        Next I
        VScrollBar1.Value = L
    End Sub

    ''' <summary>
    ''' Inserts a zeroed load at absolute position K+N, the row with focus, and pushes that row and
    ''' later rows down by one. Example: NLOAD=7, K=2, N=3 gives a new row 5, and old rows 5-7
    ''' become 6-8.
    ''' </summary>
    Private Sub KEYSUBF1()
        ReDim LLOADB(NLOAD)
        ReDim VLOADB(NLOAD, 4)
        ReDim HLOADB(NLOAD, 2)

        For I = 1 To NLOAD
            LLOADB(I) = LLOAD(I)
            For J = 1 To 4
                VLOADB(I, J) = VLOAD(I, J)
            Next J
            For J = 1 To 2
                HLOADB(I, J) = HLOAD(I, J)
            Next J
        Next I

        NLOAD = NLOAD + 1
        ' ReDim without Preserve clears the arrays, so everything is copied back from the backups.
        ReDim LLOAD(NLOAD)
        ReDim VLOAD(NLOAD, 4)
        ReDim HLOAD(NLOAD, 2)
        Dim N1 : N1 = K + N
        For I = 1 To N1 - 1
            LLOAD(I) = LLOADB(I)
            For J = 1 To 4
                VLOAD(I, J) = VLOADB(I, J)
            Next J
            For J = 1 To 2
                HLOAD(I, J) = HLOADB(I, J)
            Next J
        Next I

        For I = N1 + 1 To NLOAD
            LLOAD(I) = LLOADB(I - 1)
            For J = 1 To 4
                VLOAD(I, J) = VLOADB(I - 1, J)
            Next J
            For J = 1 To 2
                HLOAD(I, J) = HLOADB(I - 1, J)
            Next J

        Next I

        Label200.Text = NLOAD
        ' When the table still fits on screen, the row that just came into use is enabled.
        If NLOAD > 5 Then Exit Sub
        For I = 0 To 4
            datain(NLOAD, I).Enabled = True
        Next I

    End Sub
    ''' <summary>
    ''' Deletes the load at absolute position K+N and shifts the later loads up by one. The callers
    ''' allow this only while NLOAD&gt;1.
    ''' </summary>
    Private Sub KEYSUBF6()
        ReDim LLOADB(NLOAD)
        ReDim VLOADB(NLOAD, 4)
        ReDim HLOADB(NLOAD, 2)
        For I = 1 To NLOAD
            LLOADB(I) = LLOAD(I)
            For J = 1 To 4
                VLOADB(I, J) = VLOAD(I, J)
            Next J
            For J = 1 To 2
                HLOADB(I, J) = HLOAD(I, J)
            Next J
        Next I
        NLOAD = NLOAD - 1
        ReDim LLOAD(NLOAD)
        ReDim VLOAD(NLOAD, 4)
        ReDim HLOAD(NLOAD, 2)
        Dim N1 : N1 = K + N
        For I = 1 To N1 - 1
            LLOAD(I) = LLOADB(I)
            For J = 1 To 4
                VLOAD(I, J) = VLOADB(I, J)
            Next J
            For J = 1 To 2
                HLOAD(I, J) = HLOADB(I, J)
            Next J
        Next I

        For I = N1 To NLOAD
            LLOAD(I) = LLOADB(I + 1)
            For J = 1 To 4
                VLOAD(I, J) = VLOADB(I + 1, J)
            Next J
            For J = 1 To 2
                HLOAD(I, J) = HLOADB(I + 1, J)
            Next J

        Next I

        Label200.Text = NLOAD
        ' Pulls the window back one row so it stays full. Example: NLOAD 8→7 with K=3 gives L=2,
        ' which shows loads 3 to 7.
        If K > 0 And K + 5 > NLOAD Then L = L - 1
        ' With fewer than five loads, the row that has become empty is filled with "*" and
        ' disabled. Focus moves up if it was on that row.
        If NLOAD < 5 Then
            If N > 1 And N > NLOAD Then datain(N - 1, 0).Focus()
            For I = 0 To 6
                datain(NLOAD + 1, I).Text = "*"
                datain(NLOAD + 1, I).Enabled = False
            Next I
        End If

    End Sub

    Private Sub TextBoxKP0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBoxKP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        N = CStr(sender.TabIndex).Substring(0, 1)
        M = CStr(sender.TabIndex).Substring(1, 1)
        ' "=" copies the value above in the same column. Enter in column 2 or 4 copies column 1 or
        ' 3. The filter below then drops the key itself.
        If N > 1 And e.KeyChar = "=" Then
            datain(N, M).Text = datain(N - 1, M).Text
        End If

        If (M = 2 Or M = 4) And e.KeyChar = ChrW(Keys.Enter) Then
            datain(N, M).Text = datain(N, M - 1).Text
        End If

        ' Allows only digits, backspace, '.' and '-'. Checking the value is left to the Leave
        ' handlers.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
                        And e.KeyChar <> vbBack And e.KeyChar <> "."c And e.KeyChar <> "-"c Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxE_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CType(sender, TextBox).SelectAll()
    End Sub

    ''' <summary>
    ''' Checks the element number as it stands and shows that element's direction text. A failed
    ''' conversion or a number above NELEM sets the shared KEYWORD flag, clears CHK, shows a message
    ''' and puts focus back on the box.
    ''' </summary>
    Private Sub TextBoxL0_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo 30
        N = CStr(sender.TabIndex).Substring(0, 1)
        M = CStr(sender.TabIndex).Substring(1, 1)
        CHK = CType(sender, TextBox).Text
        If CHK = "" Then CHK = "0"
        CHK = CInt(CHK)
        If CHK > NELEM Then GoTo 30


        datain(N, 5).Text = VL(CHK, 1)
        datain(N, 6).Text = VL(CHK, 2)

        Exit Sub

30:     KEYWORD = 1 : CHK = 0
        MsgBox("キャンセル・データを修正して下さい！", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
        datain(N, M).Focus()
    End Sub
    ''' <summary>
    ''' Only checks that the text converts to Double. On failure it sets KEYWORD and shows a
    ''' message, and focus is not returned.
    ''' </summary>
    Private Sub TextBoxL_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo 30
        N = CStr(sender.TabIndex).Substring(0, 1)
        M = CStr(sender.TabIndex).Substring(1, 1)
        CHK = CType(sender, TextBox).Text
        If CHK = "" Then CHK = "0"
        CHK = CDbl(CHK)
        Exit Sub

30:     KEYWORD = 1 : CHK = 0
        MsgBox("キャンセル・データを修正して下さい！", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub

    ''' <summary>
    ''' Stores the visible rows, sorts every load by element number with an exchange sort that moves
    ''' the VLOAD rows too, then computes HLOAD. Any conversion error shows a message and keeps the
    ''' form open.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim icheck, IX
        On Error GoTo 30
        II = 5
        If II > NLOAD Then II = NLOAD
        For I = 1 To II
            J = I + K
            LLOAD(J) = datain(I, 0).Text
            For JJ = 1 To 4
                VLOAD(J, JJ) = datain(I, JJ).Text
            Next JJ
        Next I

        For I = 1 To NLOAD - 1
            For J = I + 1 To NLOAD
                If LLOAD(I) > LLOAD(J) Then
                    icheck = LLOAD(I)
                    LLOAD(I) = LLOAD(J)
                    LLOAD(J) = icheck
                    For JJ = 1 To 4
                        icheck = VLOAD(I, JJ)
                        VLOAD(I, JJ) = VLOAD(J, JJ)
                        VLOAD(J, JJ) = icheck
                    Next JJ
                End If
            Next J
        Next I

        For ILOAD = 1 To NLOAD
            IELEM = LLOAD(ILOAD)
            For III = 0 To 1
                Dim KODE, IMAXW, Q1, Q2
                IX = III * 2 + 1
                KODE = 0
                Q1 = VLOAD(ILOAD, IX)
                Q2 = VLOAD(ILOAD, IX + 1)
                ' A positive value wins over a negative one. Q1=-2, Q2=3 gives KODE=1, and a pair
                ' of two zeros gives HLOAD 0.
                If Q1 < 0 Or Q2 < 0 Then KODE = -1
                If Q1 > 0 Or Q2 > 0 Then KODE = 1
                If KODE = 0 Then HLOAD(ILOAD, III + 1) = 0 : GoTo 35
                ' As in the load step, III=0 maps KODE·w into EF and III=1 maps KODE·v.
                EQ(3 - III) = KODE
                EQ(2 + III) = 0.0#
                For I = 1 To 3
                    EF(I) = 0.0#
                    For J = 2 To 3
                        EF(I) = EF(I) + TC(IELEM, I, J) * EQ(J)
                    Next J
                Next I

                ' The code is ±i when only global component i is nonzero, negative when that
                ' component is. It is 4 when two or more components are nonzero, or none. For
                ' example, EF=(0,-1,0) gives -2 and EF=(0.6,0.8,0) gives 4. The tests are exact,
                ' so any rounding residue gives 4.
                IMAXW = 0
                For I = 1 To 3
                    If IMAXW <> 0 And EF(I) <> 0.0# Then IMAXW = 4 : Exit For
                    If EF(I) <> 0.0# Then IMAXW = I
                Next I
                If EF(IMAXW) < 0.0# Then IMAXW = -IMAXW
                If IMAXW = 0 Then IMAXW = 4
                HLOAD(ILOAD, III + 1) = IMAXW
35:
            Next III
        Next ILOAD
        Close()
        Exit Sub
30: MsgBox("キャンセルします", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub

    ''' <summary>
    ''' Closes without sorting or recomputing HLOAD. Edits already written by scrolling, insert or
    ''' delete stay in the shared arrays.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged

    End Sub

    ''' <summary>
    ''' Saves the current window under the old K, then redraws at the new bar value.
    ''' </summary>
    Private Sub VScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        L = e.NewValue
        KEYSUB2()
    End Sub
End Class
