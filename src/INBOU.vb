' Edits a list of NBOUN records five rows at a time, each record being a number LBOUN,
' range-checked against NPOIN, and a FIXED value shown as six 0/1 digit boxes. K is the offset of
' the first visible record and L the offset to move to. KEYSUB2 writes the visible rows back to
' the shared arrays, and KEYSUB2X redraws them from L and sets K to L. Arrow keys, page keys and
' the scroll bar all move through that pair. F1 and F6 insert or remove the record under the
' cursor, and OK saves the window, sorts every record by LBOUN and closes.
Option Strict Off
Option Explicit On

Public Class INBOU
    ''' <summary>
    ''' First index is the visible row 1 to 5, with index 0 unused. Column 0 is the LBOUN box and
    ''' columns 1 to 6 are the digit boxes.
    ''' </summary>
    Dim datain(5, 6) As TextBox
    ''' <summary>
    ''' Row captions show the record number of each visible row; index 0 is unused.
    ''' </summary>
    Dim labelin(5) As Label

    Private Sub INBOU_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Iwork, Twork, Jwork As Object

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

        ' Every box selects its text on entry and moves by keys. Digit boxes accept only 0 or 1,
        ' while column 0 accepts digits and is range-checked when focus leaves it.
        For I = 1 To 5
            For J = 0 To 6
                AddHandler Datain(I, J).KeyDown, New System.Windows.Forms.KeyEventHandler(AddressOf TextBoxKD_KeyDown)
                If J > 0 Then AddHandler Datain(I, J).KeyPress, New System.Windows.Forms.KeyPressEventHandler(AddressOf TextBoxKP_KeyPress)
                AddHandler Datain(I, J).Enter, New System.EventHandler(AddressOf TextBoxE_Enter)
            Next J
            AddHandler Datain(I, 0).KeyPress, New System.Windows.Forms.KeyPressEventHandler(AddressOf TextBoxKP0_KeyPress)
            AddHandler Datain(I, 0).Leave, New System.EventHandler(AddressOf TextBoxL_Leave)
        Next I

        For I = 1 To 5
            For J = 0 To 6
                datain(I, J).Enabled = True
                ' Rows past the record count are disabled, so with NBOUN = 3 rows 4 and 5 stay
                ' greyed.
                If I > NBOUN Then
                    datain(I, J).Enabled = False
                End If
            Next
        Next I

        Label200.Text = NBOUN
        ' **********************************
        K = 0
        ' K = L = 0 starts the window at record 1. N is the row of the current box, used by F1 and
        ' F6.
        L = 0
        N = 1
        ' **********************************
        II = 5
        If II > NBOUN Then II = NBOUN

        For I = 1 To II
            labelin(I).Text = I
            Datain(I, 0).Text = LBOUN(I)
            Iwork = FIXED(I)
            ' Digits are peeled from the highest place down. With NDOFS = 6 and FIXED = 101100,
            ' Twork starts at 100000 and the six boxes get 1, 0, 1, 1, 0, 0.
            Twork = 10 ^ (NDOFS - 1)
            Jwork = Int(Iwork / Twork)
            Datain(I, 1).Text = Jwork
            For J = 2 To 6
                Iwork = Iwork - Twork * Jwork
                Twork = Twork / 10
                Jwork = Int(Iwork / Twork)
                Datain(I, J).Text = Jwork
            Next J
        Next I

        datain(1, 1).Focus()
        VScrollBar1.Enabled = True
        If NBOUN <= 5 Then VScrollBar1.Enabled = False

        ' The top offset can run from 0 to NBOUN - 5, so with 12 records Maximum is set to 8.
        If NBOUN > 5 Then
            VScrollBar1.Maximum = NBOUN - 4
            VScrollBar1.Value = 0
        End If

    End Sub

    Private Sub TextBoxKD_KeyDown(ByVal sender As Object, ByVal _
                     e As System.Windows.Forms.KeyEventArgs)
        ' Relies on each box's TabIndex being two digits, row then column. TabIndex 23 gives N =
        ' 2, M = 3.
        N = CStr(sender.TabIndex).Substring(0, 1)
        M = CStr(sender.TabIndex).Substring(1, 1)
        ' MM picks the follow-up: 5 is a page move, 11 a one-row scroll, 9 Home, and 21 or 26
        ' insert or delete.
        MM = 0
        e.Handled = True
        Select Case e.KeyCode
            Case Keys.Up
                If N > 1 Then datain(N - 1, M).Focus()
                ' On the top row, Up scrolls the window one record back instead of moving focus.
                If N = 1 And K > 0 Then
                    L = K - 1
                    MM = 11
                End If
            Case Keys.Down
                ' N + K < NBOUN stops the cursor at the last record even when rows below it exist.
                If N < 5 And N + K < NBOUN Then datain(N + 1, M).Focus()
                If N = 5 And N + K < NBOUN Then
                    L = K + 1
                    MM = 11
                End If
            Case Keys.Right
                If M < 6 Then datain(N, M + 1).Focus()
                If M = 6 Then
                    If N < 5 And N + K < NBOUN Then datain(N + 1, 0).Focus()
                    ' At the last cell of row 5, Right scrolls one record and returns to column 0
                    ' of the same row, which now shows the next record.
                    If N = 5 And N + K < NBOUN Then
                        L = K + 1
                        Call KEYSUB2()
                        datain(N, 0).Focus()
                    End If
                End If
            Case Keys.Left
                If M > 0 Then datain(N, M - 1).Focus()
            Case Keys.PageDown
                MM = 5
                If NBOUN > 5 Then
                    L = K + 5
                    ' Clamped so the window stays full. With 12 records and K = 5, L becomes 10,
                    ' then 7, showing records 8 to 12.
                    If L + 5 > NBOUN Then L = NBOUN - 5
                End If
            Case Keys.PageUp
                MM = 5
                If NBOUN > 5 Then
                    L = K - 5
                    If L < 0 Then L = 0
                End If
            Case Keys.Home
                MM = 9
                OK.Focus()
            Case Keys.F1
                ' The window is saved first so typed edits reach the arrays before the insert or
                ' delete shifts records. L = K keeps the window where it is.
                L = K : Call KEYSUB2()
                Call KEYSUBF1()
                MM = 21
            Case Keys.F6
                If NBOUN > 1 Then
                    L = K : Call KEYSUB2()
                    Call KEYSUBF6()
                    MM = 26
                End If
        End Select
        If MM = 5 Or MM = 11 Then
            Call KEYSUB2()
            Dim TXTB As TextBox
            TXTB = sender
            TXTB.SelectAll()
        End If
        ' After an insert or delete the arrays have changed size, so the window is redrawn and the
        ' scroll range refit.
        If MM > 20 Then
            Call KEYSUB2X()
        End If
        If MM > 20 And NBOUN >= 5 Then
            VScrollBar1.Maximum = NBOUN - 4
        End If
        If MM > 20 Then VScrollBar1.Enabled = NBOUN > 5
    End Sub

    ''' <summary>
    ''' Writes the visible rows back to records K+1 to K+5, then redraws from L. K must still
    ''' be the old offset when this runs, and KEYSUB2X moves it to L. On a conversion error the
    ''' message is shown and no redraw happens.
    ''' </summary>
    Private Sub KEYSUB2()
        Dim Jwork As Object
        On Error GoTo err1
        ' *** UPDATED DATA ***
        For I = 1 To 5
            If I > NBOUN Then Exit For
            Jwork = ""
            ' J is the record shown on visible row I.
            J = I + K
            For JJ = 0 To 6
                If Datain(I, JJ).Text = "" Then Datain(I, JJ).Text = "0"
            Next JJ
            LBOUN(J) = CInt(Datain(I, 0).Text)
            For JJ = 1 To 6
                Jwork = Jwork + Datain(I, JJ).Text
            Next JJ
            ' Column texts are joined as a string, so "0", "1", "0", "0", "1", "1" becomes 10011.
            FIXED(J) = CLng(Jwork)
        Next I

        Call KEYSUB2X()
        Exit Sub
err1:
        MsgBox("キャンセルします", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub

    Private Sub KEYSUB2X()
        Dim Iwork, Twork, Jwork, IIwork As Object
        IIwork = 5
        ' With fewer than five records only that many rows are redrawn.
        If NBOUN < 5 Then IIwork = NBOUN
        For I = 1 To IIwork
            ' K takes the new offset before J is computed, so the labels and boxes use L.
            K = L
            J = I + K
            labelin(I).Text = J
            Datain(I, 0).Text = LBOUN(J)

            Iwork = FIXED(J)
            Twork = 10 ^ (NDOFS - 1)
            Jwork = Int(Iwork / Twork)
            Datain(I, 1).Text = Jwork

            For JJ = 2 To 6
                Iwork = Iwork - Twork * Jwork
                Twork = Twork / 10
                Jwork = Int(Iwork / Twork)
                Datain(I, JJ).Text = Jwork
            Next JJ
        Next I
        ' Setting Value raises ValueChanged but not Scroll, so this does not re-enter the scroll
        ' handler.
        VScrollBar1.Value = L
    End Sub

    Private Sub KEYSUBF1()
        Dim LCBOUN(NBOUN)
        Dim LCFIXED(NBOUN)
        Dim VCFIXD(NBOUN, 6)
        Dim Kcop As Object

        For I = 1 To NBOUN
            LCBOUN(I) = LBOUN(I)
            LCFIXED(I) = FIXED(I)
            For J = 1 To 6
                VCFIXD(I, J) = VFIXD(I, J)
            Next J
        Next I

        ' ReDim without Preserve clears the arrays, which is why they were copied out first.
        NBOUN = NBOUN + 1
        ReDim LBOUN(NBOUN)
        ReDim FIXED(NBOUN)
        ReDim VFIXD(NBOUN, 6)

        ' The new record goes in at K + N, the row under the cursor. With K = 2 and N = 3, records
        ' 1 to 4 stay put, old 5 onward move down one, and record 5 keeps the values ReDim left.
        Kcop = K + N

        For I = 1 To Kcop - 1
            LBOUN(I) = LCBOUN(I)
            FIXED(I) = LCFIXED(I)
            For J = 1 To 6
                VFIXD(I, J) = VCFIXD(I, J)
            Next J
        Next I

        For I = Kcop + 1 To NBOUN
            LBOUN(I) = LCBOUN(I - 1)
            FIXED(I) = LCFIXED(I - 1)
            For J = 1 To 6
                VFIXD(I, J) = VCFIXD(I - 1, J)
            Next J
        Next I

        Label200.Text = CStr(NBOUN)
        ' The new last row becomes editable only while it fits in the five visible rows.
        If NBOUN <= 5 Then
            For I = 0 To 6
                datain(NBOUN, I).Enabled = True
            Next I
        End If

    End Sub

    Private Sub KEYSUBF6()
        Dim LCBOUN(NBOUN)
        Dim LCFIXED(NBOUN)
        Dim VCFIXD(NBOUN, 6)
        Dim Kcop As Object

        For I = 1 To NBOUN
            LCBOUN(I) = LBOUN(I)
            LCFIXED(I) = FIXED(I)
            For J = 1 To 6
                VCFIXD(I, J) = VFIXD(I, J)
            Next J
        Next I

        NBOUN = NBOUN - 1
        ReDim LBOUN(NBOUN)
        ReDim FIXED(NBOUN)
        ReDim VFIXD(NBOUN, 6)

        ' Record K + N is dropped and later ones move up. With NBOUN going from 8 to 7 and K + N =
        ' 4, old records 5 to 8 become 4 to 7.
        Kcop = K + N
        For I = 1 To Kcop - 1
            LBOUN(I) = LCBOUN(I)
            FIXED(I) = LCFIXED(I)
            For J = 1 To 6
                VFIXD(I, J) = VCFIXD(I, J)
            Next J
        Next I

        For I = Kcop To NBOUN
            LBOUN(I) = LCBOUN(I + 1)
            FIXED(I) = LCFIXED(I + 1)
            For J = 1 To 6
                VFIXD(I, J) = VCFIXD(I + 1, J)
            Next J
        Next I

        Label200.Text = CStr(NBOUN)
        ' Keeps the window full after a removal near the end. With 7 records left and K = 3, L
        ' drops to 2 so records 3 to 7 show.
        If K > 0 And K + 5 > NBOUN Then L = L - 1

        ' The row freed at the bottom is marked "*" and disabled. Focus steps up if it sat on a
        ' row past the end.
        If NBOUN < 5 Then
            If N > 1 And N > NBOUN Then datain(N - 1, 0).Focus()
            For I = 0 To 6
                datain(NBOUN + 1, I).Text = "*"
                datain(NBOUN + 1, I).Enabled = False
            Next I
        End If

    End Sub

    Private Sub TextBoxKP0_KeyPress(ByVal sender As System.Object, ByVal _
        e As System.Windows.Forms.KeyPressEventArgs)
        ' Only digits and Backspace reach the box; other keys are swallowed.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxKP_KeyPress(ByVal sender As System.Object, ByVal _
        e As System.Windows.Forms.KeyPressEventArgs)
        N = CStr(sender.TabIndex).Substring(0, 1)
        M = CStr(sender.TabIndex).Substring(1, 1)
        ' Clearing the box before the key is inserted makes each keystroke replace the digit, so
        ' the box holds a single 0 or 1.
        If e.KeyChar = "0"c Or e.KeyChar = "1"c Then
            datain(N, M).Text = ""
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxE_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim TXTB As TextBox
        TXTB = sender
        TXTB.SelectAll()
    End Sub

    Private Sub TextBoxL_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        N = CStr(sender.TabIndex).Substring(0, 1)
        M = CStr(sender.TabIndex).Substring(1, 1)
        Dim TXTB As TextBox
        TXTB = sender
        ' CHK carries the text into DATACHECK and the checked value back.
        CHK = TXTB.Text
        Call DATACHECK()
        TXTB.Text = CHK
    End Sub

    Private Sub DATACHECK()
        On Error GoTo Err1
        ' *** DATA CHECK ***
        KEYWORD = 0
        If CHK = "" Then CHK = "0"
        ' Non-numeric text fails CInt and jumps to Err1, as does any value above NPOIN. Either way
        ' KEYWORD becomes 1 and the box is reset to "0".
        CHK = CInt(CHK)
        If CHK > NPOIN Then GoTo Err1
        Exit Sub
Err1:
        KEYWORD = 1
        MsgBox("データを修正して下さい！", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
        CHK = "0"
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim Iwork As Object
        On Error GoTo Err1
        ' *** CHECK & UPDATED DATA ***

        II = 5
        If II > NBOUN Then II = NBOUN

        ' Same write-back as KEYSUB2 but done inline. A conversion error leaves earlier rows
        ' already stored and the form open.
        For I = 1 To II
            J = I + K
            For JJ = 0 To 6
                If Datain(I, JJ).Text = "" Then Datain(I, JJ).Text = "0"
            Next JJ
            LBOUN(J) = CInt(Datain(I, 0).Text)

            Iwork = ""
            Iwork = Datain(I, 1).Text & Datain(I, 2).Text & Datain(I, 3).Text
            Iwork = Iwork & Datain(I, 4).Text & Datain(I, 5).Text & Datain(I, 6).Text
            FIXED(J) = CLng(Iwork)
        Next I

        '*** SORTING ***
        For I = 1 To NBOUN - 1
            ' Exchange sort into ascending LBOUN. FIXED and VFIXD swap along with LBOUN so each
            ' record stays together.
            For J = I + 1 To NBOUN
                If LBOUN(I) > LBOUN(J) Then
                    Iwork = LBOUN(I)
                    LBOUN(I) = LBOUN(J)
                    LBOUN(J) = Iwork
                    Iwork = FIXED(I)
                    FIXED(I) = FIXED(J)
                    FIXED(J) = Iwork
                    ' K serves as the column counter here, so the window offset is lost, and the
                    ' form closes next.
                    For K = 1 To 6
                        Iwork = VFIXD(I, K)
                        VFIXD(I, K) = VFIXD(J, K)
                        VFIXD(J, K) = Iwork
                    Next K
                End If
            Next J
        Next I

        Me.Close()
        Exit Sub
Err1:
        MsgBox("キャンセルします", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closes without writing the visible rows. Changes already stored by scrolling, F1 or F6
        ' remain in the arrays.
        Me.Close()
    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged

    End Sub

    Private Sub VScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        ' KEYSUB2 still sees the old K, so it saves the rows that were showing before redrawing
        ' from the new offset.
        L = e.NewValue
        Call KEYSUB2()
    End Sub

End Class
