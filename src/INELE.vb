''' <summary>
''' Edits a table of elements held in shared arrays, each with two node numbers, a material number
''' and a code letter, through five rows of text boxes that scroll over all NELEM elements. K is the
''' element offset of the top visible row, L the offset to show next, and N and M are the row and
''' column of the box being handled, read from the two digits of its TabIndex. Each move of the
''' window first writes the five rows back into the arrays and then refills them from offset L, so
''' edits survive scrolling. F1 inserts and F6 deletes an element at the current row, shifting the
''' per-element arrays and renumbering the loads that point at elements. OK writes back and closes,
''' and both OK and Cancel rebuild YCODP from the code letters before closing.
''' </summary>
Public Class INELE

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Indexed datain(row, column) from 1, so index 0 stays empty; columns 1-2 hold node numbers,
    ''' column 3 the material and column 4 the code letter.
    ''' </summary>
    Dim datain(5, 4) As TextBox
    Dim labelin(5) As Label
    ''' <summary>
    ''' The arrays ending in B are snapshots of the per-element arrays, filled by KEYSUBF1 and
    ''' KEYSUBF6 before the originals are ReDim'd (which clears them) and refilled around the
    ''' changed element.
    ''' </summary>
    Dim LNODSB(,) As Integer
    Dim LMATSB() As Integer
    Dim YCODLB() As String
    Dim YCODPB(,) As Double
    Dim CUTLEB() As Double
    Dim NCUTPB() As Integer
    Dim LCODEB(,) As Integer
    Dim WGRAVB() As Integer
    Dim ZAKTLB() As Single

    ''' <summary>
    ''' Axis number 1, 2 or 3 found by YCHECK from node coordinates; it keeps its value between
    ''' calls.
    ''' </summary>
    Dim Y As Integer
    Dim YC As String

    Private Sub INELE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        datain(1, 1) = TextBox1
        datain(1, 2) = TextBox2
        datain(1, 3) = TextBox3
        datain(1, 4) = TextBox4

        datain(2, 1) = TextBox5
        datain(2, 2) = TextBox6
        datain(2, 3) = TextBox7
        datain(2, 4) = TextBox8

        datain(3, 1) = TextBox9
        datain(3, 2) = TextBox10
        datain(3, 3) = TextBox11
        datain(3, 4) = TextBox12

        datain(4, 1) = TextBox13
        datain(4, 2) = TextBox14
        datain(4, 3) = TextBox15
        datain(4, 4) = TextBox16

        datain(5, 1) = TextBox17
        datain(5, 2) = TextBox18
        datain(5, 3) = TextBox19
        datain(5, 4) = TextBox20

        labelin(1) = Label11
        labelin(2) = Label12
        labelin(3) = Label13
        labelin(4) = Label14
        labelin(5) = Label15

        ' Columns 1-3 share the digit-only KeyPress handler and are checked on Leave (nodes
        ' against NPOIN, material against NMATS); column 4 gets its own KeyPress, which turns keys
        ' into code letters.
        For I = 1 To 5
            For J = 1 To 3
                'ハンドラの追加
                AddHandler datain(I, J).KeyDown, AddressOf TextBoxKD_KeyDown
                AddHandler datain(I, J).KeyPress, AddressOf TextBoxKP_KeyPress
                AddHandler datain(I, J).Enter, AddressOf TextBoxE_Enter
            Next J
            AddHandler datain(I, 1).Leave, AddressOf TextBoxL12_Leave
            AddHandler datain(I, 2).Leave, AddressOf TextBoxL12_Leave
            AddHandler datain(I, 3).Leave, AddressOf TextBoxL3_Leave

            AddHandler datain(I, 4).KeyDown, AddressOf TextBoxKD_KeyDown
            AddHandler datain(I, 4).KeyPress, AddressOf TextBoxKP4_KeyPress
            AddHandler datain(I, 4).Enter, AddressOf TextBoxE_Enter
        Next I

        ' Rows past the last element are disabled in columns 1-3 so nothing is typed for an
        ' element that does not exist; NELEM = 3 disables rows 4 and 5.
        For I = 1 To 5
            For J = 1 To 3
                datain(I, J).Enabled = True
                If I > NELEM Then
                    datain(I, J).Enabled = False
                End If
            Next J
        Next

        Label200.Text = NELEM

        '追加／削除 初期ｾｯﾄ
        K = 0
        L = 0
        N = 1

        II = 5
        If NELEM < 5 Then II = NELEM
        For I = 1 To II
            labelin(I).Text = I
            datain(I, 1).Text = LNODS(I, 1)
            datain(I, 2).Text = LNODS(I, 2)
            datain(I, 3).Text = LMATS(I)
            datain(I, 4).Text = YCODL(I)
        Next

        datain(1, 1).Focus()

        VScrollBar1.Enabled = True
        If NELEM <= 5 Then VScrollBar1.Enabled = False

        ' The scroll value is used directly as the offset L, so its maximum follows the element
        ' count; NELEM = 12 gives Maximum 8.
        If NELEM > 5 Then
            VScrollBar1.Maximum = NELEM - 4
            VScrollBar1.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' MM records what the key did: 5 for a page move, 11 for a one-row scroll, 9 for Home, 21 or
    ''' 26 for insert or delete, and the steps after the Select act on it. Setting Handled stops the
    ''' text box's own handling of the key, but typed characters still reach the KeyPress handlers.
    ''' </summary>
    Private Sub TextBoxKD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' TabIndex must be two digits, row then column; 23 means row 2, column 3.
        N = CStr(sender.TabIndex).Substring(0, 1) '行番号を取得
        M = CStr(sender.TabIndex).Substring(1, 1) '列番号を取得
        MM = 0
        e.Handled = True
        '矢印キー以外は取り込まない

        Select Case e.KeyCode
            Case Keys.Up
                If N > 1 Then datain(N - 1, M).Focus()
                ' On the top row, Up scrolls the window by one instead of moving focus, as long as
                ' elements lie above it.
                If N = 1 And K > 0 Then L = K - 1 : MM = 11

            Case Keys.Down
                ' N + K is the element number of the current row, so focus moves down only when a
                ' next element exists.
                If N < 5 And N + K < NELEM Then datain(N + 1, M).Focus()
                If N = 5 And N + K < NELEM Then L = K + 1 : MM = 11

            Case Keys.Right
                If M < 3 Then datain(N, M + 1).Focus()
                ' Right from column 3 wraps to column 1 of the next row; on row 5 the window
                ' scrolls by one through KEYSUB2 and focus stays on row 5, which now shows the
                ' next element. Right from column 4 does nothing.
                If M = 3 Then
                    If N < 5 And N + K < NELEM Then datain(N + 1, 1).Focus()
                    '(改行動作の不具合修正)
                    If N = 5 And N + K < NELEM Then
                        L = K + 1 : KEYSUB2()
                        datain(N, 1).Focus()
                    End If
                End If

            Case Keys.Left
                If M > 1 Then datain(N, M - 1).Focus()

            Case Keys.PageDown
                MM = 5
                ' The last page is kept full: NELEM = 12 and K = 5 give L = 10, and 10 + 5 > 12
                ' clamps it to 7, showing elements 8 to 12. With five or fewer elements L is left
                ' as it was.
                If NELEM > 5 Then
                    L = K + 5
                    If L + 5 > NELEM Then L = NELEM - 5
                End If

            Case Keys.PageUp
                MM = 5
                ' K = 3 gives L = -2, clamped to 0.
                If NELEM > 5 Then
                    L = K - 5
                    If L < 0 Then L = 0
                End If

            Case Keys.Home
                MM = 9 'データのチェック後ボタンにフォーカス
                OK.Focus()

            Case Keys.F1
                ' L = K keeps the window in place while KEYSUB2 stores the visible rows, so the
                ' insert shifts current data.
                L = K : KEYSUB2()
                Call KEYSUBF1()
                MM = 21

            Case Keys.F6
                ' Deleting is refused when one element is left.
                If NELEM > 1 Then
                    L = K : KEYSUB2()
                    Call KEYSUBF6()
                    MM = 26
                End If
        End Select

        ' 入力データのチェックは【Leave】で行うので、OK.Focusは危険！

        If MM = 5 Or MM = 11 Then
            KEYSUB2()
            Dim buffer As TextBox = CType(sender, TextBox)
            buffer.SelectAll()
        End If

        ' After an insert or delete the rows are refilled and the scroll bar is fitted to the new
        ' count, enabled only above five elements.
        If MM > 20 Then KEYSUB2X()
        If MM > 20 And NELEM >= 5 Then VScrollBar1.Maximum = NELEM - 4
        If MM > 20 Then VScrollBar1.Enabled = NELEM > 5

    End Sub
    Private Sub KEYSUB2()
        On Error GoTo L0
        For I = 1 To 3
            If datain(N, I).Text = "" Then datain(N, I).Text = "0"
        Next I
        For I = 1 To 5
            If I > NELEM Then Exit For
            J = I + K
            LNODS(J, 1) = datain(I, 1).Text
            LNODS(J, 2) = datain(I, 2).Text
            LMATS(J) = datain(I, 3).Text
            YCODL(J) = datain(I, 4).Text
        Next I
        Call KEYSUB2X()
        Exit Sub
L0:         MsgBox("キャンセルします", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub
    ''' <summary>
    ''' Makes L the window offset K and refills the rows from the arrays; labels are blanked first
    ''' so rows past the last element show no number, and the scroll bar is moved to L to stay in
    ''' step with keyboard moves.
    ''' </summary>
    Private Sub KEYSUB2X()
        Dim II
        II = 5
        If NELEM < 5 Then II = NELEM
        For I = 1 To 5 : labelin(I).Text = "   " : Next
        For I = 1 To II
            K = L
            J = I + K
            labelin(I).Text = J
            datain(I, 1).Text = LNODS(J, 1)
            datain(I, 2).Text = LNODS(J, 2)
            datain(I, 3).Text = LMATS(J)
            datain(I, 4).Text = YCODL(J)
        Next I
        VScrollBar1.Value = L
    End Sub

    ''' <summary>
    ''' Inserts an element at I0 = K + N, the one on the current row. With NELEM = 8, K = 2, N = 3,
    ''' I0 is 5: elements 1-4 stay, old 5-8 move to 6-9 and element 5 starts cleared with code Y.
    ''' The caller must have stored the visible rows first, since the arrays are the source of the
    ''' copy.
    ''' </summary>
    Private Sub KEYSUBF1()
        '追加
        Dim I0
        ReDim LNODSB(NELEM, 2)
        ReDim LMATSB(NELEM)
        ReDim YCODLB(NELEM)
        ReDim YCODPB(NELEM, 3)
        ReDim CUTLEB(NELEM)
        ReDim NCUTPB(NELEM)
        ReDim LCODEB(NELEM, 12)
        ReDim WGRAVB(NELEM)
        ReDim ZAKTLB(NELEM)
        For I = 1 To NELEM
            For J = 1 To 2
                LNODSB(I, J) = LNODS(I, J)
            Next J
            LMATSB(I) = LMATS(I)
            YCODLB(I) = YCODL(I)
            For J = 1 To 3
                YCODPB(I, J) = YCODP(I, J)
            Next J
            CUTLEB(I) = CUTLE(I)
            NCUTPB(I) = NCUTP(I)
            WGRAVB(I) = WGRAV(I)
            For J = 1 To 12
                LCODEB(I, J) = LCODE(I, J)
            Next J
            ZAKTLB(I) = ZAKTL(I)
        Next I

        NELEM = NELEM + 1
        ' ReDim without Preserve clears the arrays, which is why the snapshot is taken first.
        ReDim LNODS(NELEM, 2)
        ReDim LMATS(NELEM)
        ReDim LMATS(NELEM)
        ReDim YCODL(NELEM)
        ReDim YCODP(NELEM, 3)
        ReDim CUTLE(NELEM)
        ReDim LCODE(NELEM, 12)
        ReDim WGRAV(NELEM)
        ReDim NCUTP(NELEM)
        ReDim BUZAIL(NELEM)
        ReDim ZAKTL(NELEM)

        ' I0 itself is skipped by both copy loops (the first ends at I0 - 1, the second starts at
        ' I0 + 1) and so keeps cleared values.
        I0 = K + N
        For I = 1 To I0 - 1
            For J = 1 To 2
                LNODS(I, J) = LNODSB(I, J)
            Next J
            LMATS(I) = LMATSB(I)
            YCODL(I) = YCODLB(I)
            For J = 1 To 3
                YCODP(I, J) = YCODPB(I, J)
            Next J
            CUTLE(I) = CUTLEB(I)
            NCUTP(I) = NCUTPB(I)
            WGRAV(I) = WGRAVB(I)
            For J = 1 To 12
                LCODE(I, J) = LCODEB(I, J)
            Next J
            ZAKTL(I) = ZAKTLB(I)
        Next I
        For I = I0 + 1 To NELEM
            For J = 1 To 2
                LNODS(I, J) = LNODSB(I - 1, J)
            Next J
            LMATS(I) = LMATSB(I - 1)
            YCODL(I) = YCODLB(I - 1)
            For J = 1 To 3
                YCODP(I, J) = YCODPB(I - 1, J)
            Next J
            CUTLE(I) = CUTLEB(I - 1)
            NCUTP(I) = NCUTPB(I - 1)
            For J = 1 To 12
                LCODE(I, J) = LCODEB(I - 1, J)
            Next J
            WGRAV(I) = WGRAVB(I - 1)
            ZAKTL(I) = ZAKTLB(I - 1)
        Next I

        ' The new element gets code Y with the YCODP row YCODPIN would give it.
        YCODL(I0) = "Y"
        YCODP(I0, 2) = 1.0
        Label200.Text = NELEM

        ' While the list fits in five rows, the row for the new last element is enabled.
        If NELEM <= 5 Then
            datain(NELEM, 1).Enabled = True
            datain(NELEM, 2).Enabled = True
            datain(NELEM, 3).Enabled = True
        End If

        ' Loads on I0 and the elements after it are renumbered to follow their element.
        For I = 1 To NLOAD
            If LLOAD(I) >= I0 Then LLOAD(I) = LLOAD(I) + 1
        Next I

    End Sub

    Private Sub KEYSUBF6()
        Dim I0
        ReDim LNODSB(NELEM, 2)
        ReDim LMATSB(NELEM)
        ReDim YCODLB(NELEM)
        ReDim YCODPB(NELEM, 3)
        ReDim CUTLEB(NELEM)
        ReDim NCUTPB(NELEM)
        ReDim LCODEB(NELEM, 12)
        ReDim WGRAVB(NELEM)
        ReDim ZAKTLB(NELEM)
        For I = 1 To NELEM
            For J = 1 To 2
                LNODSB(I, J) = LNODS(I, J)
            Next J
            LMATSB(I) = LMATS(I)
            YCODLB(I) = YCODL(I)
            For J = 1 To 3
                YCODPB(I, J) = YCODP(I, J)
            Next J
            CUTLEB(I) = CUTLE(I)
            NCUTPB(I) = NCUTP(I)
            WGRAVB(I) = WGRAV(I)
            For J = 1 To 12
                LCODEB(I, J) = LCODE(I, J)
            Next J
            ZAKTLB(I) = ZAKTL(I)
        Next I

        NELEM = NELEM - 1
        ReDim LNODS(NELEM, 2)
        ReDim LMATS(NELEM)
        ReDim YCODL(NELEM)
        ReDim YCODP(NELEM, 3)
        ReDim CUTLE(NELEM)
        ReDim LCODE(NELEM, 12)
        ReDim WGRAV(NELEM)
        ReDim NCUTP(NELEM)

        I0 = K + N
        For I = 1 To I0 - 1
            For J = 1 To 2
                LNODS(I, J) = LNODSB(I, J)
            Next J
            LMATS(I) = LMATSB(I)
            YCODL(I) = YCODLB(I)
            For J = 1 To 3
                YCODP(I, J) = YCODPB(I, J)
            Next J
            CUTLE(I) = CUTLEB(I)
            NCUTP(I) = NCUTPB(I)
            WGRAV(I) = WGRAVB(I)
            For J = 1 To 12
                LCODE(I, J) = LCODEB(I, J)
            Next J
            ZAKTL(I) = ZAKTLB(I)
        Next I

        For I = I0 To NELEM
            For J = 1 To 2
                LNODS(I, J) = LNODSB(I + 1, J)
            Next J

            LMATS(I) = LMATSB(I + 1)
            YCODL(I) = YCODLB(I + 1)
            For J = 1 To 3
                YCODP(I, J) = YCODPB(I + 1, J)
            Next J
            CUTLE(I) = CUTLEB(I + 1)
            NCUTP(I) = NCUTPB(I + 1)
            WGRAV(I) = WGRAVB(I + 1)
            For J = 1 To 12
                LCODE(I, J) = LCODEB(I + 1, J)
            Next J
            ZAKTL(I) = ZAKTLB(I + 1)
        Next I

        Label200.Text = NELEM
        ' Keeps the window full after the list shrinks: NELEM going from 8 to 7 with K = 3 gives 3
        ' + 5 > 7, so L drops from 3 to 2 and the rows show 3-7.
        If K > 0 And K + 5 > NELEM Then L = L - 1

        ' With fewer than five elements the row after the last shows "*" and is disabled, and
        ' focus on that row moves up one.
        If NELEM < 5 Then
            If N > 1 And N > NELEM Then
                datain(N - 1, 1).Focus()
                N = N - 1
            End If
            For I = 1 To 4
                datain(NELEM + 1, I).Text = "*"
                datain(NELEM + 1, I).Enabled = False
            Next I
        End If

        KEYWORD = 0
        For I = 1 To NLOAD
            ' Loads on the deleted element are marked -1 and flagged; loads on later
            ' elements are renumbered down.
            If LLOAD(I) = I0 Then LLOAD(I) = -1 : KEYWORD = 1
            If LLOAD(I) > I0 Then LLOAD(I) = LLOAD(I) - 1
        Next I

        ' Once KEYWORD reaches 2 it stays, so every entry from the first marked one on takes
        ' the next entry's values, and the list shrinks by one; this repeats while a marked
        ' entry remains.
        Do While KEYWORD = 1
            For I = 1 To NLOAD - 1
                If LLOAD(I) = -1 Then KEYWORD = 2
                If KEYWORD = 2 Then
                    LLOAD(I) = LLOAD(I + 1)
                    For J = 1 To 4
                        VLOAD(I, J) = VLOAD(I + 1, J)
                    Next J
                    For J = 1 To 2
                        HLOAD(I, J) = HLOAD(I + 1, J)
                    Next J
                End If
            Next I
            NLOAD = NLOAD - 1
            KEYWORD = 0
            ' Rescans for entries still marked; two loads on the deleted element take two passes.
            For I = 1 To NLOAD
                If LLOAD(I) = -1 Then KEYWORD = 1
            Next I
        Loop

    End Sub

    '中間・左の処理
    Private Sub TextBoxKP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Typed characters other than digits and Backspace are swallowed; "=" on rows below the
        ' first copies the value from the same column of the row above and is itself swallowed.
        N = CStr(sender.TabIndex).Substring(0, 1) '行番号を取得
        M = CStr(sender.TabIndex).Substring(1, 1) '列番号を取得
        If N > 1 And e.KeyChar = "=" Then datain(N, M).Text = datain(N - 1, M).Text
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then e.Handled = True
    End Sub
    '右の処理
    Private Sub TextBoxKP4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Column 4 never takes typed text. 1/X, 2/Y, 3/Z and 0/W pick a letter and "=" copies the
        ' row above, then YCHECK runs; any choice but W is replaced there by X or Y from the
        ' element's direction, so W is the one choice kept as typed.
        N = CStr(sender.TabIndex).Substring(0, 1) '行番号を取得
        M = CStr(sender.TabIndex).Substring(1, 1) '列番号を取得
        YC = ""
        If N > 1 And e.KeyChar = "=" Then
            datain(N, M).Text = datain(N - 1, M).Text
            YC = UCase(e.KeyChar)
        End If

        If e.KeyChar = "1"c Or e.KeyChar = "x"c Or e.KeyChar = "X"c Then YC = "X"
        If e.KeyChar = "2"c Or e.KeyChar = "y"c Or e.KeyChar = "Y"c Then YC = "Y"
        If e.KeyChar = "3"c Or e.KeyChar = "z"c Or e.KeyChar = "Z"c Then YC = "Z"
        If e.KeyChar = "0"c Or e.KeyChar = "w"c Or e.KeyChar = "W"c Then YC = "W"
        If YC <> "" Then Call YCHECK()

        e.Handled = True
    End Sub

    ''' <summary>
    ''' For any code but W, A, B and C are the differences of the two end nodes' coordinates along
    ''' axes 1-3; an element along axis 2 (A = C = 0) gets X and any other gets Y. Nodes at (0,0,0)
    ''' and (0,4,0) give Y = 2 and code X; (0,0,0) and (3,0,0) give Y = 1 and code Y. When no two
    ''' differences are zero, Y keeps its last value.
    ''' </summary>
    Private Sub YCHECK()
        Dim I0, J0, A, B, C
        If YC <> "W" Then
            I0 = datain(N, 1).Text : J0 = datain(N, 2).Text
            A = COORD(J0, 1) - COORD(I0, 1)
            B = COORD(J0, 2) - COORD(I0, 2)
            C = COORD(J0, 3) - COORD(I0, 3)
            If B = 0 And C = 0 Then Y = 1
            If A = 0 And C = 0 Then Y = 2
            If A = 0 And B = 0 Then Y = 3
            If Y = 2 Then
                YC = "X"
            Else
                YC = "Y"
            End If
        End If
        If YC = "" Then YC = "W"
        datain(N, 4).Text = YC
    End Sub

    ''' <summary>
    ''' X, Y and Z give a unit vector along axis 1, 2 or 3; any other letter but W gives all zeros,
    ''' and W rows keep their YCODP values.
    ''' </summary>
    Private Sub YCODPIN()
        For I = 1 To NELEM
            If YCODL(I) <> "W" Then YCODP(I, 1) = 0.0 : YCODP(I, 2) = 0.0 : YCODP(I, 3) = 0.0
            If YCODL(I) = "X" Then YCODP(I, 1) = 1.0
            If YCODL(I) = "Y" Then YCODP(I, 2) = 1.0
            If YCODL(I) = "Z" Then YCODP(I, 3) = 1.0
        Next I
    End Sub

    ''' <summary>
    ''' Selecting the whole text on entry lets typing replace the old value.
    ''' </summary>
    Private Sub TextBoxE_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim buffer As TextBox = CType(sender, TextBox)
        buffer.SelectAll()
    End Sub
    ''' <summary>
    ''' Blank counts as 0, the value must convert to an integer in 0..NPOIN, and the box is
    ''' rewritten in converted form, so "007" becomes "7". When the node differs from the stored
    ''' one, YCHECK refreshes the code for the new geometry, keeping W. On failure KEYWORD is set to
    ''' 1 and focus returns to the box.
    ''' </summary>
    Private Sub TextBoxL12_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error GoTo L0
        N = CStr(sender.TabIndex).Substring(0, 1) '行番号を取得
        M = CStr(sender.TabIndex).Substring(1, 1) '列番号を取得
        Dim buffer As TextBox = CType(sender, TextBox)
        CHK = buffer.Text
        If CHK = "" Then CHK = "0"
        KEYWORD = 0

        CHK = CInt(CHK)
        If CHK < 0 Or CHK > NPOIN Then GoTo L0
        buffer.Text = CHK
        If CHK <> LNODS(K + N, M) Then
            YC = datain(N, 4).Text
            Call YCHECK()
        End If
        Exit Sub
L0:         KEYWORD = 1 : CHK = 0
        MsgBox("キャンセル・データを修正して下さい！", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
        datain(N, M).Focus()
    End Sub
    ''' <summary>
    ''' The same check for the material box, with NMATS as the one bound and no code refresh.
    ''' </summary>
    Private Sub TextBoxL3_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error GoTo L0
        N = CStr(sender.TabIndex).Substring(0, 1) '行番号を取得
        M = CStr(sender.TabIndex).Substring(1, 1) '列番号を取得
        Dim buffer As TextBox = CType(sender, TextBox)
        CHK = buffer.Text
        If CHK = "" Then CHK = "0"
        KEYWORD = 0

        CHK = CInt(CHK)
        If CHK > NMATS Then GoTo L0
        buffer.Text = CHK
        Exit Sub
L0:         KEYWORD = 1 : CHK = 0
        MsgBox("キャンセル・データを修正して下さい！", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
        datain(N, M).Focus()
    End Sub


    ''' <summary>
    ''' Checks that CHK converts and that the box at N, M is within NPOIN for columns 1-2 or NMATS
    ''' for column 3, setting KEYWORD to 1 with a message otherwise.
    ''' </summary>
    Private Sub DATACHECK()
        On Error GoTo L1
        KEYWORD = 0
        If CHK = "" Then CHK = "0"

        CHK = CInt(CHK)
        If (M = 1 Or M = 2) And datain(N, M).Text > NPOIN Then GoTo L1
        If M = 3 And datain(N, M).Text > NMATS Then GoTo L1
        Exit Sub
L1:         KEYWORD = 1 : CHK = 0
        MsgBox("キャンセル・データを修正して下さい！", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub

    ''' <summary>
    ''' Stores the visible rows, rebuilds YCODP and closes; an error shows a message and leaves the
    ''' form open.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        On Error GoTo L0
        II = 5
        If II > NELEM Then II = NELEM
        For I = 1 To II
            J = I + K
            LNODS(J, 1) = datain(I, 1).Text
            LNODS(J, 2) = datain(I, 2).Text
            LMATS(J) = datain(I, 3).Text
            YCODL(J) = datain(I, 4).Text
        Next I
        Call YCODPIN()
        Me.Close()
        Exit Sub
L0:         MsgBox("キャンセルします", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub

    ''' <summary>
    ''' Closes without storing the visible rows, so edits made since the window last moved are not
    ''' kept; YCODP is still rebuilt from the arrays.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call YCODPIN()

        Me.Close()
    End Sub

    ''' <summary>
    ''' Stores the current rows, then shows the window from the new scroll value.
    ''' </summary>
    Private Sub VScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        L = e.NewValue
        Call KEYSUB2()
    End Sub
End Class
