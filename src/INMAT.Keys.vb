Option Strict Off
Option Explicit On
Partial Public Class INMAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the designer controls into row-indexed arrays, so row I, column J can be reached by
    ''' number, then hooks the shared handlers and shows the window from offset 0.
    ''' </summary>
    Private Sub INMAT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        buttonin(1) = Button1
        comboin(1) = ComboBox10
        labelin(1) = Label11
        buttonin(2) = Button2
        comboin(2) = ComboBox20
        labelin(2) = Label12
        buttonin(3) = Button3
        comboin(3) = ComboBox30
        labelin(3) = Label13
        buttonin(4) = Button4
        comboin(4) = ComboBox40
        labelin(4) = Label14
        buttonin(5) = Button5
        comboin(5) = ComboBox50
        labelin(5) = Label15
        datain(1, 1) = TextBox11
        datain(1, 2) = TextBox12
        datain(1, 3) = TextBox13
        datain(1, 4) = TextBox14
        datain(1, 5) = TextBox15
        datain(1, 6) = TextBox16
        datain(1, 7) = TextBox17
        datain(2, 1) = TextBox21
        datain(2, 2) = TextBox22
        datain(2, 3) = TextBox23
        datain(2, 4) = TextBox24
        datain(2, 5) = TextBox25
        datain(2, 6) = TextBox26
        datain(2, 7) = TextBox27
        datain(3, 1) = TextBox31
        datain(3, 2) = TextBox32
        datain(3, 3) = TextBox33
        datain(3, 4) = TextBox34
        datain(3, 5) = TextBox35
        datain(3, 6) = TextBox36
        datain(3, 7) = TextBox37
        datain(4, 1) = TextBox41
        datain(4, 2) = TextBox42
        datain(4, 3) = TextBox43
        datain(4, 4) = TextBox44
        datain(4, 5) = TextBox45
        datain(4, 6) = TextBox46
        datain(4, 7) = TextBox47
        datain(5, 1) = TextBox51
        datain(5, 2) = TextBox52
        datain(5, 3) = TextBox53
        datain(5, 4) = TextBox54
        datain(5, 5) = TextBox55
        datain(5, 6) = TextBox56
        datain(5, 7) = TextBox57

        ' Pointers within dialog box ******************************************

        For I = 1 To 5
            ' Every row shares the same handlers, and they tell rows apart only by TabIndex.
            AddHandler buttonin(I).Click, AddressOf Me.buttonC_Click
            AddHandler comboin(I).KeyDown, AddressOf Me.Combo_KeyDown
            AddHandler comboin(I).SelectionChangeCommitted, AddressOf Me.Combo_Selection
            AddHandler comboin(I).Leave, AddressOf Me.Combo_Leave
            comboin(I).MaxDropDownItems = 40

            For J = 1 To 7
                'textbox set
                AddHandler datain(I, J).KeyDown, AddressOf Me.TextBoxKD_KeyDown
                AddHandler datain(I, J).KeyPress, AddressOf Me.TextBoxKP_KeyPress
                AddHandler datain(I, J).Enter, AddressOf Me.TextBoxE_Enter
                AddHandler datain(I, J).Leave, AddressOf Me.TextBoxL_Leave
            Next
        Next

        '
        ' ********************************************************************
        '****************** 値の書き込み *****************

        ' enable process

        For I = 1 To 5
            comboin(I).Enabled = True
            ' Rows past NMATS start disabled, and F1 enables them as materials are added.
            If I > NMATS Then comboin(I).Enabled = False
            For J = 1 To 7
                datain(I, J).Enabled = True
                If I > NMATS Then datain(I, J).Enabled = False
            Next
        Next

        '*************** Properties

        Label200.Text = NMATS

        LK = 0
        LN = 1
        LL = 1
        ' II caps the rows filled at the smaller of 5 and NMATS. For example, NMATS=3 fills rows 1
        ' to 3 and leaves rows 4 and 5 unfilled.
        II = 5
        If II > NMATS Then
            II = NMATS
        End If

        For I = 1 To II

            labelin(I).Text = I
            ' A blank name is written back into MATER as "-" as well as being shown.
            If MATER(I) = "" Then MATER(I) = "-"
            comboin(I).Text = MATER(I)

            For J = 1 To 7
                ' Text boxes 1 to 7 map to PROPS columns 3 to 9, so columns 1, 2 and anything past
                ' 9 never appear in the grid.
                datain(I, J).Text = PROPS(I, J + 2)
            Next
        Next I

        datain(1, 1).Focus()

        VScrollBar1.Enabled = True : If NMATS <= 5 Then VScrollBar1.Enabled = False
        If NMATS > 5 Then
            ' The scroll bar Value follows LK, whose largest offset is NMATS-5. For example,
            ' NMATS=12 gives Maximum 8.
            VScrollBar1.Maximum = NMATS - 4
            VScrollBar1.Value = 0
        End If

        For J = 1 To 5
            With comboin(J)
                ' The same fixed list goes into each combo: L, C and H size strings in groups
                ' split by "-" entries, followed by short codes.
                .Items.Add("-")
                .Items.Add("L50*50*6")
                .Items.Add("L65*65*6")
                .Items.Add("L75*75*6")
                .Items.Add("L75*75*9")
                .Items.Add("L90*90*10")
                .Items.Add("L100*100*10")
                .Items.Add("-")
                .Items.Add("C100*50*5")
                .Items.Add("C125*65*6")
                .Items.Add("C150*75*6.5")
                .Items.Add("C180*75*7")
                .Items.Add("C200*90*8")
                .Items.Add("C250*90*9")
                .Items.Add("C300*90*9")
                .Items.Add("-")
                .Items.Add("H100*100*6*8")
                .Items.Add("H125*125*6.5*9")
                .Items.Add("H148*100*6*9")
                .Items.Add("H150*75*5*7")
                .Items.Add("H150*150*7*10")
                .Items.Add("H175*90*5*8")
                .Items.Add("H175*175*7.5*11")
                .Items.Add("H194*150*6*9")
                .Items.Add("H200*100*5.5*8")
                .Items.Add("H200*200*8*12")
                .Items.Add("H244*175*7*11")
                .Items.Add("H250*125*6*9")
                .Items.Add("H250*250*9*14")
                .Items.Add("H294*200*8*12")
                .Items.Add("H300*150*6.5*9")
                .Items.Add("H300*300*10*15")
                .Items.Add("H340*250*9*14")
                .Items.Add("H350*175*7*11")
                .Items.Add("H350*350*12*19")
                .Items.Add("H390*300*10*16")
                .Items.Add("H400*200*8*13")
                .Items.Add("H400*400*13*21")
                .Items.Add("H414*405*18*28")
                .Items.Add("H428*407*20*35")
                .Items.Add("H440*300*11*18")
                .Items.Add("H450*200*9*14")
                .Items.Add("H458*417*30*50")
                .Items.Add("H488*300*11*18")
                .Items.Add("H498*432*45*70")
                .Items.Add("H500*200*10*16")
                .Items.Add("H588*300*12*20")
                .Items.Add("H600*200*11*17")
                .Items.Add("H700*300*13*24")
                .Items.Add("H800*300*14*26")
                .Items.Add("H900*300*16*28")
                .Items.Add("-")
                .Items.Add("BT")
                .Items.Add("BL")
                .Items.Add("BC")
                .Items.Add("BH")
                .Items.Add("BX")
                .Items.Add("BS")
                .Items.Add("PP")
                .Items.Add("仮想材")
            End With
            comboin(J).MaxDropDownItems = 40
        Next

    End Sub

    'SUB TEXTBOXKD_KEYDOWN

    Private Sub TextBoxKD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Dim box As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)
        ' The two digits of TabIndex give row and column, so a box with TabIndex 34 is row 3,
        ' column 4. The designer tab order must keep this pattern. LL is then the material index
        ' of the focused row.
        LN = CStr(sender.TabIndex).Substring(0, 1)
        M = CStr(sender.TabIndex).Substring(1, 1)
        LL = LN + LK
        ' MM records the action taken and picks the follow-up after the Select: 5 is a page, 11 a
        ' one-row scroll, 9 Home, 21 an add and 26 a delete.
        MM = 0
        ' Every key is marked handled, so the box's own arrow handling is not applied on top of
        ' the grid navigation.
        e.Handled = True
        Select Case e.KeyCode
            Case Keys.Up ' Arrow key up
                If LN > 1 Then datain(LN - 1, M).Focus()
                ' On the top row, Up only flags the scroll and keeps the old offset in LK0. The
                ' save and redraw happen after the Select.
                If LN = 1 And LK > 0 Then MM = 11 : LK0 = LK : LK = LK - 1
            Case Keys.Down
                ' LL < NMATS means a material exists below the focused one, so Down stops at the
                ' last material.
                If LN < 5 And LL < NMATS Then datain(LN + 1, M).Focus()
                If LN = 5 And LL < NMATS Then MM = 11 : LK0 = LK : LK = LK + 1
            Case Keys.Right ' Arrow key right
                If M < 7 Then datain(LN, M + 1).Focus()
                If M = 7 Then
                    If LN < 5 And LL < NMATS Then datain(LN + 1, 1).Focus()
                    ' At the last column of row 5, Right scrolls one material and saves and
                    ' redraws at once, then lands on column 1 of the same row. MM stays 0, so no
                    ' second save follows.
                    If LN = 5 And LL < NMATS Then LK0 = LK : LK = LK + 1 : KEYSUB2() : datain(LN, 1).Focus()
                End If

            Case Keys.Left ' Arrow key left
                If M > 1 Then datain(LN, M - 1).Focus()
                If M = 1 Then comboin(LN).Focus()

                'PageDown
            Case Keys.PageDown
                ' LK is clamped so the window stays full. With NMATS=12 and LK=5, LK becomes 10,
                ' then 12-5=7, and materials 8 to 12 are shown.
                If NMATS > 5 Then MM = 5 : LK0 = LK : LK = LK + 5 : If LK + 5 > NMATS Then LK = NMATS - 5

                'PageUp
            Case Keys.PageUp
                If NMATS > 5 Then MM = 5 : LK0 = LK : LK = LK - 5 : If LK < 0 Then LK = 0

                'Home
            Case Keys.Home
                MM = 9
                OK.Focus()

                'F1 =====  ADD 1 MATs
            Case Keys.F1
                ' KEYSUB2 runs first, with LK0 equal to LK, so edits in the visible rows reach the
                ' arrays before KEYSUBF1 rebuilds them.
                LK0 = LK : KEYSUB2() : KEYSUBF1() : MM = 21

                'F6 =====  DELETE MATs
            Case Keys.F6
                ' The NMATS > 1 guard keeps at least one material.
                If NMATS > 1 Then LK0 = LK : KEYSUB2() : KEYSUBF6() : MM = 26
        End Select

        '   Call Change Condition

        If MM = 5 Or MM = 11 Then
            ' Saves the rows at the old offset LK0 and then redraws them at the new LK.
            KEYSUB2()
            box.SelectAll()
        End If
        ' Insert and delete change the arrays and may change LK, so the grid is redrawn from them.
        If MM > 20 Then KEYSUB2X()
        If MM > 20 And NMATS >= 5 Then VScrollBar1.Maximum = NMATS - 4
        ' F1 past five materials needs the bar that the load left disabled.
        If MM > 20 And NMATS > 5 Then VScrollBar1.Enabled = True

    End Sub

    Private Sub Combo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        ' Combo TabIndex uses only its first digit, the row. M = 0 marks the name column for
        ' KEYSUBF6's focus handling.
        LN = CInt(CStr(sender.TabIndex).Substring(0, 1))
        M = 0
        LL = LN + LK
        MM = 0
        Dim box As System.Windows.Forms.ComboBox = CType(sender, System.Windows.Forms.ComboBox)
        ' An empty name becomes "-" before any save, matching the list's blank entry.
        If box.Text = "" Then
            box.Text = "-"
        End If
        MJ = box.Text
        NN = CInt(CStr(sender.TabIndex).Substring(0, 1))

        Select Case e.KeyCode
            Case Keys.Up ' Arrow key up
                If LN > 1 Then comboin(LN - 1).Focus()
                If LN = 1 And LK > 0 Then
                    COMBOLEAVEX()
                    ' The edge scroll happens only when KEYWORD is not 1 after COMBOLEAVEX.
                    ' KEYWORD is reset to 0 either way.
                    If KEYWORD <> 1 Then MM = 11 : LK0 = LK : LK = LK - 1
                    KEYWORD = 0
                End If
                ' Up and Down are marked handled, so the combo does not also step through its list
                ' items.
                e.Handled = True
            Case Keys.Down
                If LN < 5 And LL < NMATS Then comboin(LN + 1).Focus()
                If LN = 5 And LL < NMATS Then
                    COMBOLEAVEX()
                    If KEYWORD <> 1 Then MM = 11 : LK0 = LK : LK = LK + 1
                    KEYWORD = 0
                End If
                e.Handled = True
            Case Keys.Right
                ' Right always moves to column 1 of the same row.
                datain(LN, 1).Focus()

                'PageDown
            Case Keys.PageDown
                If NMATS > 5 Then MM = 5 : LK0 = LK : LK = LK + 5 : If LK + 5 > NMATS Then LK = NMATS - 5

                'PageUp
            Case Keys.PageUp
                If NMATS > 5 Then MM = 5 : LK0 = LK : LK = LK - 5 : If LK < 0 Then LK = 0

                'Home
            Case Keys.Home
                MM = 9
                OK.Focus()
                'F1 =====  ADD 1 MATs
            Case Keys.F1
                LK0 = LK : KEYSUB2() : KEYSUBF1() : MM = 21
                'F6 =====  DELETE MATs
            Case Keys.F6
                If NMATS > 1 Then LK0 = LK : KEYSUB2() : KEYSUBF6() : MM = 26
        End Select
        If MM = 5 Or MM = 11 Then
            LL = LN + LK : KEYSUB2()
            box.SelectAll()
        End If

        If MM > 20 Then KEYSUB2X()
        If MM > 20 And NMATS >= 5 Then VScrollBar1.Maximum = NMATS - 4
        If MM > 20 And NMATS > 5 Then VScrollBar1.Enabled = True
    End Sub

    '---------------------------------
    '  SUBROUTINE KEYSUB2
    '---------------------------------
    Private Sub KEYSUB2()
        'STORE PROPERTY DATA
        On Error GoTo BLABLA
        ' Only the focused row LN gets defaults: "-" for the name and "0" for empty properties.
        If comboin(LN).Text = "" Then comboin(LN).Text = "-"
        For I = 1 To 7
            If datain(LN, I).Text = "" Then datain(LN, I).Text = "0"
        Next

        For I = 1 To 5
            ' Writes the visible rows that exist back at the offset they were displayed with (LK0),
            ' not the new LK.
            If I > NMATS Then Exit For
            J = LK0 + I
            MATER(J) = comboin(I).Text
            For JJ = 1 To 7
                PROPS(J, JJ + 2) = datain(I, JJ).Text
            Next
        Next I

        ' Redraws at the current LK, which is how a scroll shows its new window after the save.
        KEYSUB2X()
        Exit Sub

' Any runtime error in the save shows the message and skips the redraw.
BLABLA:
        MsgBox("【データ格納】キャンセルします", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "注意：ﾃﾞｰﾀｴﾗｰ")
        Exit Sub

    End Sub

    Private Sub KEYSUB2X()
        'ターゲット区画名、および区画名変更
        On Error GoTo BLABLA
        Dim LIN
        LIN = 5
        If NMATS < 5 Then LIN = NMATS

        ' All five labels are blanked first, so rows past NMATS show no material number.
        For I = 1 To 5
            labelin(I).Text = "   "
        Next I
        For I = 1 To LIN
            J = I + LK
            labelin(I).Text = J
            comboin(I).Text = MATER(J)
            For JJ = 1 To 7
                datain(I, JJ).Text = PROPS(J, JJ + 2)
            Next JJ
        Next I
        VScrollBar1.Value = LK

        Exit Sub

BLABLA:
        MsgBox("【データ表示】キャンセルします", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "注意：ﾃﾞｰﾀｴﾗｰ")
        Exit Sub
    End Sub

    Private Sub KEYSUBF1()
        '*************** ADD 1 MATs
        Dim PRX(,), MATEX() As Object
        ' PRX and MATEX hold copies because the ReDim of PROPS and MATER below has no Preserve and
        ' empties them.
        ReDim PRX(NMATS, NPROP), MATEX(NMATS)

        For I = 1 To NMATS
            MATEX(I) = MATER(I)
            For J = 1 To NPROP
                PRX(I, J) = PROPS(I, J)
            Next
        Next

        NMATS = NMATS + 1

        ReDim PROPS(NMATS, NPROP), MATER(NMATS)
        ' The new material takes the focused row's index. With LK=2 and LN=3, JMATS=5: old
        ' materials 1 to 4 stay, old 5 onward move down one, and slot 5 is new.
        JMATS = LK + LN

        For I = 1 To JMATS - 1
            MATER(I) = MATEX(I)
            For J = 1 To NPROP
                PROPS(I, J) = PRX(I, J)
            Next
        Next

        For I = JMATS + 1 To NMATS
            MATER(I) = MATEX(I - 1)
            For J = 1 To NPROP
                PROPS(I, J) = PRX(I - 1, J)
            Next
        Next

        ' PROPS columns 10 and 11 of the new material take P3 and P4, or 2.4 and 1.6 when those
        ' are zero.
        If P3 = 0 Then
            PROPS(JMATS, 10) = 2.4
        Else
            PROPS(JMATS, 10) = P3
        End If
        If P4 = 0 Then
            PROPS(JMATS, 11) = 1.6
        Else
            PROPS(JMATS, 11) = P4
        End If

        Label200.Text = NMATS

        ' While the list fits in the window, the row the new material lands in is enabled for
        ' editing.
        If NMATS <= 5 Then
            For I = 1 To 7
                comboin(NMATS).Enabled = True
                datain(NMATS, I).Enabled = True
            Next
        End If

        For I = 1 To NELEM
            ' Element references at or after the insertion point move down one, so each element
            ' still points at the same material.
            If LMATS(I) >= JMATS Then LMATS(I) = LMATS(I) + 1
        Next

    End Sub

    Private Sub KEYSUBF6()
        On Error GoTo BLABLA
        'DELETE MATS
        Dim PRX(,), MATEX() As Object
        ' Same copy-then-ReDim approach as KEYSUBF1, because the ReDim clears the arrays.
        ReDim PRX(NMATS, NPROP), MATEX(NMATS)

        For I = 1 To NMATS
            MATEX(I) = MATER(I)

            For J = 1 To NPROP
                PRX(I, J) = PROPS(I, J)
            Next
        Next

        NMATS = NMATS - 1
        ReDim PROPS(NMATS, NPROP), MATER(NMATS)

        ' LL is the deleted material's index. With LK=3 and LN=2, material 5 goes and old
        ' materials 6 onward move up one.
        LL = LK + LN

        For I = 1 To LL - 1
            MATER(I) = MATEX(I)

            For J = 1 To NPROP
                PROPS(I, J) = PRX(I, J)
            Next
        Next

        If LL <= NMATS Then

            For I = LL To NMATS
                MATER(I) = MATEX(I + 1)

                For J = 1 To NPROP
                    PROPS(I, J) = PRX(I + 1, J)
                Next
            Next
        End If

        Label200.Text = NMATS

        ' Pulls the offset back one when the window would run past the end. With NMATS now 7 and
        ' LK=3, LK becomes 2 and materials 3 to 7 are shown.
        If LK > 0 And LK + 5 > NMATS Then LK = LK - 1

        '**********NMATS<=5
        If NMATS < 5 Then
            ' If the focused row no longer holds a material, focus moves up one row in the same
            ' column.
            If M = 0 And LN > NMATS Then comboin(LN - 1).Focus()
            If M > 0 And LN > NMATS Then datain(LN - 1, M).Focus()
            For I = 1 To 7
                ' The freed row is blanked with "-" and "*" and disabled until F1 refills it.
                comboin(NMATS + 1).Text = "-"
                comboin(NMATS + 1).Enabled = False
                datain(NMATS + 1, I).Text = "*"
                datain(NMATS + 1, I).Enabled = False
            Next
        End If

        For I = 1 To NELEM
            ' Elements using the deleted material get 0, and those using later materials shift
            ' down by one.
            If LMATS(I) = LL Then LMATS(I) = 0
            If LMATS(I) > LL Then LMATS(I) = LMATS(I) - 1
        Next

        Exit Sub

BLABLA:
        ' Any runtime error during the delete shows the message and abandons the rest of the
        ' delete.
        MsgBox("【削除】キャンセルします", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "注意：ﾃﾞｰﾀｴﾗｰ")
        Exit Sub
    End Sub

End Class
