''' <summary>
''' Edits the model's record counts, default material values and self-weight setting, working on
''' shared arrays and counters held outside the form. On load the boxes are filled from those
''' globals: defaults when the title is empty, otherwise the most common value of each property
''' column, which mathantei finds. Leaving an edited property box, picking a self-weight preset or
''' switching units can copy one value into a column for every material, asking first when the
''' materials differ. Button1_Click resizes each array whose count changed, keeps the overlapping
''' rows, fills zero properties, stores the gravity direction and sets KEYWORD to 0, while errors
''' and Button2 set KEYWORD to 9.
''' </summary>
Public Class INSET

    '定義
    Private COORDB(,) As Double
    ''' <summary>
    ''' The arrays ending in B hold copies of the shared arrays while Button1_Click resizes them,
    ''' because ReDim without Preserve clears its target.
    ''' </summary>
    Private LNODSB(,) As Integer
    Private LMATSB() As Integer
    Private YCODLB() As String
    Private YCODPB(,) As Double
    Private CUTLEB() As Double
    Private BUZAILB() As Double
    Private NCUTPB() As Integer
    Private LCODEB(,) As Integer
    Private WGRAVB() As Integer
    Private ZAKTLB() As Single
    Private LBOUNB() As Integer
    Private FIXEDB() As Long
    Private VFIXDB(,) As Double
    Private LFORCB() As Integer
    Private LLOADB() As Integer
    Private FORCEB(,) As Double
    Private VLOADB(,) As Double
    Private PROPSB(,) As Single
    Private MATERB() As String
    Private HLOADB(,) As Integer
    ''' <summary>
    ''' Filled by mathantei with the distinct values of one property column, in order of first
    ''' appearance.
    ''' </summary>
    Private DATX() As Single
    ''' <summary>
    ''' Text of a property box when it gained focus, written back when the user cancels an update to
    ''' all materials.
    ''' </summary>
    Private SJE As Single
    Private SJL As Single


    Private Sub INSET_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '初期値代入

        If TITLEX = "" Then SINKI = 1

        TextBox0.Text = TITLEX
        TextBox1.Text = NPOIN
        TextBox2.Text = NELEM
        TextBox3.Text = NBOUN
        TextBox4.Text = NFORC
        TextBox5.Text = NLOAD
        TextBox6.Text = NMATS

        '新規作成
        If SINKI = 1 Then
            ' New data starts with self-weight 0 and direction -3, which is shown as -Z below.
            P1 = 2100
            P2 = 810
            P3 = 2.4
            P4 = P3 / 1.5
            P5 = 1.0  '許容応力度割増係数
            GRAVI = 0
            HGRAV = -3
        End If

        '既存データをロード、最初の材料で許容値を設定
        If SINKI = 0 Then
            ' Each mathantei call reads PROPS column II and leaves in JJ the index of its most
            ' frequent value, so DATX(JJ) is the value shared by the most materials.
            II = 1
            mathantei()
            P1 = DATX(JJ) '縦弾性係数（Ｅ）
            II = 2
            mathantei()
            P2 = DATX(JJ) '横弾性係数（Ｇ）
            II = 10
            mathantei()
            P3 = DATX(JJ) 'Ｆ値
            II = 11
            mathantei()
            P4 = DATX(JJ) '許容引張応力
            ' This factor is taken from the first material directly, not from the most common
            ' value.
            P5 = PROPS(1, 12) '許容応力度割増係数
            II = 13
            mathantei()
            GRAVI = DATX(JJ) '比重
        End If

        TextBox21.Text = P1
        TextBox22.Text = P2
        TextBox23.Text = P3
        TextBox24.Text = P4
        TextBox25.Text = P5

        ' Each preset ends in a unit in parentheses, and ListBox1_Click keeps only the text before
        ' "(".
        ListBox1.Items.Add("0.00000785(t/cm3)")
        ListBox1.Items.Add("0.00785(kg/cm3)")
        ListBox1.Items.Add("0.00000785(kg/mm3)")
        ListBox1.Items.Add("7.85(t/m3)")
        ListBox1.Items.Add("0(自重は入れない)")
        ListBox1.Items.Add("0.00007693(kN/cm3)")

        TextBox30.Text = GRAVI
        ComboBox1.Items.Add("-Z")
        ComboBox1.Items.Add("-Y")
        ComboBox1.Items.Add("-X")
        ComboBox1.Items.Add("+Z")
        ComboBox1.Items.Add("+Y")
        ComboBox1.Items.Add("+X")

        ' A zero direction is treated as -3. Adding 87 gives a character code, so 1, 2 and 3
        ' become X, Y and Z and -3 shows as "-Z". Button1_Click reverses this with Asc.
        If HGRAV = 0 Then HGRAV = -3  '自重の方向のｲﾝｼﾃﾞｯｸｽ
        II = Math.Abs(HGRAV) + 87
        MJ = Chr(II)
        If HGRAV < 0 Then MJ = "-" & MJ Else MJ = "+" & MJ

        ComboBox1.Text = MJ


        '----------------------------------------------------------


    End Sub


    ''' <summary>
    ''' Collects the distinct values of PROPS column II over materials 1 to NMATS into DATX(1..NN),
    ''' then counts the materials holding each one and sets JJ to the most frequent. A tie keeps the
    ''' earlier value because the test is strict. Example: values 2100, 20500, 2100 give DATX =
    ''' 2100, 20500, NN = 2, counts 2 and 1, and JJ = 1.
    ''' </summary>
    Public Function mathantei()
        Dim LMAX
        ReDim DATX(NMATS)
        NN = 1
        DATX(1) = PROPS(1, II)

        For I = 2 To NMATS '他のデータ群と比較する
            MM = 1
            For J = 1 To NN '他のデータ群と比較する
                If PROPS(I, II) = DATX(J) Then MM = 0
            Next J

            If MM = 1 Then  'データが未登録なのでデータ群を増やして登録
                NN = NN + 1
                DATX(NN) = PROPS(I, II)
            End If

        Next I
        LMAX = 0
        For I = 1 To NN
            L = 0
            For J = 1 To NMATS
                If DATX(I) = PROPS(J, II) Then L = L + 1
            Next J
            If LMAX < L Then '部材数の最も多いものを代表に選ぶ
                LMAX = L
                JJ = I
            End If
        Next I

    End Function

    Private Sub ListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        ' Keeps only the number before the opening parenthesis, so "7.85(t/m3)" becomes "7.85".
        MJ = ListBox1.Text
        L = InStr(MJ, "(")
        MJ = Microsoft.VisualBasic.Left(MJ, L - 1)
        TextBox30.Text = MJ
        TextBox30.Focus()

        Dim II_RESULT As Integer  'If消去指定
        ' When materials exist, column 13 is checked for mixed values. OK (1), or a column holding
        ' one value, writes the preset to every material, while Cancel (2) puts SJE back in the
        ' box and leaves PROPS unchanged.
        If NMATS > 0 Then
            II = 13
            mathantei()

            If NN > 1 Then
                II_RESULT = MsgBox("材料特性の違うものが混在しています。同一に更新しますか？" & vbCrLf & "　     OK=同一に更新する     ｷｬﾝｾﾙ=元のまま", 33, "材料特性")
                If II_RESULT = 2 Then
                    TextBox30.Text = SJE
                End If
            End If

            If NN = 1 Or II_RESULT = 1 Then
                For I = 1 To NMATS
                    PROPS(I, 13) = MJ
                Next I
            End If


        End If
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        Dim II_RESULT As Integer


        '確認、チェック部分

        On Error GoTo ERRORNEW

        ' From here on, any failed conversion jumps to ERRORNEW, which sets KEYWORD to 9 and
        ' closes the form.
        If TextBox0.Text = "" Then TextBox0.Text = "Unname" '最悪はダミー名をつける

        ' A node count below 2 sets KEYWORD to 9 and returns without closing, so the form stays
        ' open.
        If TextBox1.Text < 2 Then : KEYWORD = 9 : Exit Sub : End If
        ' The other counts are converted before any is applied, so an empty one cancels them all.
        MM = CInt(TextBox2.Text) + CInt(TextBox3.Text) + CInt(TextBox4.Text) + CInt(TextBox5.Text) + CInt(TextBox6.Text)

        '変更チェック----------

        If TITLEX <> TextBox0.Text Then
            TITLEX = TextBox0.Text
        End If

        '節点


        If TextBox1.Text <> NPOIN Then
            ' Each section copies its rows out, resizes, and copies back the first min(old, new)
            ' rows. For example, shrinking 10 nodes to 6 keeps rows 1 to 6, and growing keeps all
            ' 10 and leaves the new rows at zero. The same pattern repeats for every section
            ' below.
            ReDim COORDB(NPOIN, 3)
            For I = 1 To NPOIN
                For J = 1 To 3
                    COORDB(I, J) = COORD(I, J)
                Next J
            Next I

            MM = NPOIN
            NPOIN = TextBox1.Text
            ReDim COORD(NPOIN, 3)
            M = NPOIN
            If M > MM Then M = MM

            For I = 1 To M
                For J = 1 To 3
                    COORD(I, J) = COORDB(I, J)
                Next J
            Next I

            '存在しない節点があったときの処理
            For I = 1 To NELEM
                ' Element ends, supports and nodal forces that point past the new node count are
                ' set to 0. This runs before the element pass, so it scans the old element count.
                For J = 1 To 2
                    If LNODS(I, J) > NPOIN Then LNODS(I, J) = 0
                Next J
            Next I


            For I = 1 To NBOUN
                If LBOUN(I) > NPOIN Then LBOUN(I) = 0
            Next I

            For I = 1 To NFORC
                If LFORC(I) > NPOIN Then LFORC(I) = 0
            Next I


        End If


        '要素

        If TextBox2.Text <> NELEM Then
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
                LNODSB(I, 1) = LNODS(I, 1)
                LNODSB(I, 2) = LNODS(I, 2)
                LMATSB(I) = LMATS(I)
                YCODLB(I) = YCODL(I)
                For J = 1 To 3
                    YCODPB(I, J) = YCODP(I, J)
                Next J
                CUTLEB(I) = CUTLE(I)
                NCUTPB(I) = NCUTP(I)
                For J = 1 To 12
                    LCODEB(I, J) = LCODE(I, J)
                Next J

                WGRAVB(I) = WGRAV(I)
                ZAKTLB(I) = ZAKTL(I)
            Next I


            MM = NELEM
            NELEM = TextBox2.Text
            ReDim LNODS(NELEM, 2)
            ReDim LMATS(NELEM)
            ReDim YCODL(NELEM)
            ReDim YCODP(NELEM, 3)
            ReDim CUTLE(NELEM)
            ReDim NCUTP(NELEM)
            ReDim LCODE(NELEM, 12)
            ReDim BUZAIL(NELEM)
            ReDim WGRAV(NELEM)
            ReDim ZAKTL(NELEM)

            M = NELEM
            If M > MM Then M = MM

            For I = 1 To M
                LNODS(I, 1) = LNODSB(I, 1)
                LNODS(I, 2) = LNODSB(I, 2)
                LMATS(I) = LMATSB(I)
                YCODL(I) = YCODLB(I)
                For J = 1 To 3
                    YCODP(I, J) = YCODPB(I, J)
                Next J
                CUTLE(I) = CUTLEB(I)
                NCUTP(I) = NCUTPB(I)
                For J = 1 To 12
                    LCODE(I, J) = LCODEB(I, J)
                Next J

                WGRAV(I) = WGRAVB(I)
                ZAKTL(I) = ZAKTLB(I)

                ' Kept elements with no axis code get "Y" with YCODP(I,2) = 1. In this single-line
                ' If, both statements depend on the test.
                If YCODL(I) = "" Then YCODL(I) = "Y" : YCODP(I, 2) = 1.0 '新しい座標軸
                If NCUTP(I) = 0 Then NCUTP(I) = 2
            Next I
            '精度が2未満なら2に修正
            For I = M + 1 To NELEM
                ' Added elements start with NCUTP 2, the same value that replaces a 0 on kept
                ' elements, and MCUTN is raised to at least 2.
                NCUTP(I) = 2
            Next I
            If MCUTN < 2 Then MCUTN = 2


            '節点荷重（存在しない部材）
            For I = 1 To NLOAD
                ' Member loads that point at a removed element are set to 0.
                If LLOAD(I) > NELEM Then LLOAD(I) = 0
            Next I


        End If

        '境界条件


        If TextBox3.Text <> NBOUN Then
            ReDim LBOUNB(NBOUN)
            ReDim FIXEDB(NBOUN)
            ReDim VFIXDB(NBOUN, 6)

            For I = 1 To NBOUN
                LBOUNB(I) = LBOUN(I)
                FIXEDB(I) = FIXED(I)
                For J = 1 To 6
                    VFIXDB(I, J) = VFIXD(I, J)
                Next J
            Next I


            MM = NBOUN
            NBOUN = TextBox3.Text
            ReDim LBOUN(NBOUN)
            ReDim FIXED(NBOUN)
            ReDim VFIXD(NBOUN, 6)

            M = NBOUN
            If M > MM Then M = MM

            For I = 1 To M
                LBOUN(I) = LBOUNB(I)
                FIXED(I) = FIXEDB(I)
                For J = 1 To 6
                    VFIXD(I, J) = VFIXDB(I, J)
                Next J
            Next I

        End If

        '節点荷重


        If TextBox4.Text <> NFORC Then
            ReDim LFORCB(NFORC)
            ReDim FORCEB(NFORC, 6)

            For I = 1 To NFORC
                LFORCB(I) = LFORC(I)
                For J = 1 To 6
                    FORCEB(I, J) = FORCE(I, J)
                Next J
            Next I


            MM = NFORC
            NFORC = TextBox4.Text
            ReDim LFORC(NFORC)
            ReDim FORCE(NFORC, 6)

            M = NFORC
            If M > MM Then M = MM

            For I = 1 To M
                LFORC(I) = LFORCB(I)
                For J = 1 To 6
                    FORCE(I, J) = FORCEB(I, J)
                Next J
            Next I

        End If

        '部材荷重


        If TextBox5.Text <> NLOAD Then
            ReDim LLOADB(NLOAD)
            ReDim VLOADB(NLOAD, 4)
            ReDim HLOADB(NLOAD, 2)

            For I = 1 To NLOAD
                LLOADB(I) = LLOAD(I)
                For J = 1 To 4
                    VLOADB(I, J) = VLOAD(I, J)
                Next J
                HLOADB(I, 1) = HLOAD(I, 1)
                HLOADB(I, 2) = HLOAD(I, 2)
            Next I


            MM = NLOAD
            NLOAD = TextBox5.Text
            ReDim LLOAD(NLOAD)
            ReDim VLOAD(NLOAD, 4)
            ReDim HLOAD(NLOAD, 2)

            M = NLOAD
            If M > MM Then M = MM

            For I = 1 To M
                LLOAD(I) = LLOADB(I)
                For J = 1 To 4
                    VLOAD(I, J) = VLOADB(I, J)
                Next J
                HLOAD(I, 1) = HLOADB(I, 1)
                HLOAD(I, 2) = HLOADB(I, 2)
            Next I

        End If


        '材料

        If TextBox6.Text <> NMATS Then
            ' Materials are copied across NPROP columns, so NPROP must already be set when this
            ' runs.
            ReDim PROPSB(NMATS, NPROP)
            ReDim MATERB(NMATS)

            For I = 1 To NMATS
                MATERB(I) = MATER(I)
                For J = 1 To NPROP
                    PROPSB(I, J) = PROPS(I, J)
                Next J
            Next I

            MM = NMATS
            NMATS = TextBox6.Text
            ReDim PROPS(NMATS, NPROP)
            ReDim MATER(NMATS)

            M = NMATS
            If M > MM Then M = MM

            For I = 1 To M
                MATER(I) = MATERB(I)
                For J = 1 To NPROP
                    PROPS(I, J) = PROPSB(I, J)
                Next J
            Next I


            '存在しない材料があったときの処理
            For I = 1 To NELEM
                ' Elements that use a removed material are given material 0.
                If LMATS(I) > NMATS Then LMATS(I) = 0
            Next I

            If NMATS > MM Then
                '新しい初期値設定
                '初期設定
                For I = MM + 1 To NMATS
                    ' New materials take their self-weight from TextBox30 and the name "-". Their
                    ' zero columns are filled by the loop further down.
                    PROPS(I, 13) = TextBox30.Text
                    MATER(I) = "-"
                Next I


            End If

        End If


        '単位系読み込み

        P1 = TextBox21.Text  '縦弾性係数（Ｅ）
        P2 = TextBox22.Text  '横弾性係数（Ｇ）
        P3 = TextBox23.Text  'Ｆ値
        P4 = TextBox24.Text  '許容引張応力
        P5 = TextBox25.Text  '許容応力度割増係数

        For I = 1 To NMATS

            ' Only zero entries are filled, so values already set are kept. With P1 at 2100, a new
            ' material gets 2100 in column 1.
            If PROPS(I, 1) = 0 Then PROPS(I, 1) = P1 '追加材料に弾性係数をセット
            If PROPS(I, 2) = 0 Then PROPS(I, 2) = P2
            ' In a single-line If the statements after the colon are also conditional, so
            ' PROPS(I,11) is set only when column 10 was zero.
            If PROPS(I, 10) = 0 Then PROPS(I, 10) = P3 : PROPS(I, 11) = P4
            If PROPS(I, 12) = 0 Then PROPS(I, 12) = P5
        Next I


        '自重負荷

        GRAVI = TextBox30.Text  '比重

        ' Reverses the load-time mapping: "-Z" gives Asc("Z") - 87 = 3, and the leading "-"
        ' negates it to -3.
        Dim s As String '方向
        s = ComboBox1.Text
        MJ = Microsoft.VisualBasic.Right(s, 1)
        HGRAV = Asc(MJ) - 87
        If Microsoft.VisualBasic.Left(s, 1) = "-" Then HGRAV = -HGRAV


        '----------------------------------------------------------
        KEYWORD = 0
        ' KEYWORD is 0 only on this path. Every cancel path sets it to 9.
        Me.Close()

        Exit Sub

ERRORNEW:  'タイトルは取り消し

        ' Array changes made before the error stay in place, because they were written straight
        ' into the shared arrays.
        MsgBox("00-キャンセルします", 16, "注意：ﾃﾞｰﾀｴﾗｰ")
        KEYWORD = 9

        Me.Close()

    End Sub

    Private Sub INSET_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Down moves focus forward in tab order unless Ctrl is held, and Up moves it back. Both
        ' wrap around at the ends.
        If e.KeyCode = Keys.Down Then
            If e.Control = False Then
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            End If
        End If

        If e.KeyCode = Keys.Up Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If

    End Sub

    Private Sub TextBox10_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress
        ' Count boxes take only digits and backspace, so no sign or decimal point can be typed.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            '入力値が数値でない場合は、イベントをキャンセル
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2030_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox21.KeyPress, TextBox22.KeyPress, TextBox23.KeyPress, TextBox24.KeyPress, TextBox25.KeyPress, TextBox30.KeyPress
        ' Property boxes also take '.', but not a minus sign.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack And e.KeyChar <> "."c Then
            '入力値が数値でない場合は、イベントをキャンセル
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox0_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox0.Enter, TextBox1.Enter, TextBox2.Enter, TextBox3.Enter, TextBox4.Enter, TextBox5.Enter, TextBox6.Enter
        With CType(sender, System.Windows.Forms.TextBox)
            .SelectAll()
        End With

    End Sub

    Private Sub TextBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox21.Enter, TextBox22.Enter, TextBox23.Enter, TextBox24.Enter, TextBox25.Enter, TextBox30.Enter
        With CType(sender, System.Windows.Forms.TextBox)
            .SelectAll()
            ' SJE keeps the value before editing, so a cancelled update can restore it.
            SJE = .Text
        End With

    End Sub

    Private Sub TextBox0_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox0.Leave
        If TextBox0.Text = "" Then TextBox0.Text = "Unname" '最悪はダミー名をつける

    End Sub

    Private Sub TextBox2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox21.Leave, TextBox22.Leave, TextBox23.Leave, TextBox24.Leave, TextBox25.Leave, TextBox30.Leave
        Dim II_RESULT As Integer
        ' The second digit of TabIndex picks the column: 1, 2, 3, 4, 5 and 0 map to columns 1, 2,
        ' 10, 11, 12 and 13. A box with TabIndex 23 therefore updates column 10, and this depends
        ' on the designer's tab order.
        M = CStr(sender.TabIndex).Substring(1, 1)

        With CType(sender, System.Windows.Forms.TextBox)

            ' An emptied box becomes 0 before any update.
            If .Text = "" Then .Text = 0
            ' Only a box the user changed is spread to every material, and only when materials
            ' exist. Mixed values ask first, and Cancel restores SJE.
            If .Modified = True And NMATS > 0 Then
                If M = 1 Then II = 1
                If M = 2 Then II = 2
                If M = 3 Then II = 10
                If M = 4 Then II = 11
                If M = 5 Then II = 12
                If M = 0 Then II = 13
                mathantei()
                If NN > 1 Then
                    II_RESULT = MsgBox("材料特性の違うものが混在しています。同一に更新しますか？" & vbCrLf & "　     OK=同一に更新する     ｷｬﾝｾﾙ=元のまま", 33, "材料特性")
                    If II_RESULT = 2 Then
                        .Text = SJE
                    End If
                End If

                If NN = 1 Or II_RESULT = 1 Then
                    If M = 1 Then J = 1
                    If M = 2 Then J = 2
                    If M = 3 Then J = 10
                    If M = 4 Then J = 11
                    If M = 5 Then J = 12
                    If M = 0 Then J = 13

                    For I = 1 To NMATS
                        PROPS(I, J) = .Text
                    Next I
                End If
                II_RESULT = 0
            End If


            ' Clearing Modified stops a later leave without typing from writing the value again.
            .Modified = False
        End With

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancelling leaves the arrays untouched and sets KEYWORD to 9.
        KEYWORD = 9 : Me.Close()
    End Sub

    Private Sub NEWTON1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NEWTON1.Click
        '//国土交通省告示規定値に変換　2006.04.01

        Dim II_RESULT As Integer  '確認指定
        Dim NX As Integer

        ' With fewer than two materials there can be no mixture, so no question is asked.
        If NMATS >= 2 Then

            ' NX keeps the largest count of distinct values, since each call overwrites NN.
            II = 1 : mathantei() : NX = NN
            II = 2 : mathantei() : If NN > NX Then NX = NN
            II = 10 : mathantei() : If NN > NX Then NX = NN
            II = 11 : mathantei() : If NN > NX Then NX = NN
            II = 13 : mathantei() : If NN > NX Then NX = NN

            ' Cancel here aborts the whole unit switch.
            If NX > 1 Then
                II_RESULT = MsgBox("材料特性の違うものが混在しています。同一に更新しますか？" & vbCrLf & "　     OK=同一に更新する     ｷｬﾝｾﾙ=更新しない", 33, "材料特性")
                If II_RESULT = 2 Then
                    Exit Sub
                End If
            End If

        End If

        ' The current E value decides the direction of the switch: exactly 2100 switches to the kN
        ' set, and any other value switches to the t set. A self-weight of 0 stays 0.
        If TextBox21.Text = 2100 Then
            TextBox21.Text = 20500
            TextBox22.Text = 7900
            TextBox23.Text = 23.5
            TextBox24.Text = 15.6
            If TextBox30.Text > 0 Then TextBox30.Text = 0.00007693
            ListBox1.Text = "0.00007693(kN/cm3)"
            Label10.Text = "鋼=20500kN/cm2"
            Label11.Text = "鋼=7900kN/cm2"

        Else
            TextBox21.Text = 2100
            TextBox22.Text = 810
            TextBox23.Text = 2.4
            TextBox24.Text = 1.6
            If TextBox30.Text > 0 Then TextBox30.Text = 0.00000785
            ListBox1.Text = "0.00000785(t/cm3)"
            Label10.Text = "鋼=2100t/cm2"
            Label11.Text = "鋼=810t/cm2"
        End If

        '更新
        For I = 1 To NMATS

            ' Every material gets columns 1, 2, 10, 11 and 13 from the boxes, and column 12 is
            ' left as it was. P1 to P4 and GRAVI are updated only when at least one material
            ' exists.
            P1 = TextBox21.Text  '縦弾性係数（Ｅ）
            P2 = TextBox22.Text  '横弾性係数（Ｇ）
            P3 = TextBox23.Text  'Ｆ値
            P4 = TextBox24.Text  '許容引張応力
            GRAVI = TextBox30.Text '比重

            PROPS(I, 1) = P1
            PROPS(I, 2) = P2
            PROPS(I, 10) = P3
            PROPS(I, 11) = P4
            PROPS(I, 13) = GRAVI
        Next I


    End Sub
End Class
