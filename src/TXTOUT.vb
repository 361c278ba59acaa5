' Writes two plain-text reports for the structural model when the form loads: a .TXT echo of the
' input data (nodes, members, supports, loads, materials) and, unless KEYWORDT is 3 or MARIAN is
' 0, a .DOC results report of displacements, support reactions, member forces and stresses. Both
' reports go to file number 1. The results part also reads member forces from FL2 and stresses
' from FL3 on file number 2, so those files must already hold records in the order the read loops
' expect. Every numeric result cell goes through KETAAWASE, which takes its value, column and
' digit count from the shared variables DJ, II and MM and picks fixed or exponent form from
' KEYWORDT and KEYWORD. Option Strict Off lets the Object-typed locals be compared and printed
' through late binding.
Option Strict Off
Option Explicit On

Public Class TXTOUT

    Public Sub New()
        MyBase.New()

        '    この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        '    InitializeComponent() 呼び出しの後で初期化を追加します
    End Sub

    ''' <summary>
    ''' Builds both reports in one pass. Any runtime error, such as a missing FL2 file or a short
    ''' record, jumps to JUSHO, which closes both file numbers.
    ''' </summary>
    Private Sub TXTOUT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim FILENAME As Object
        Dim N As Object
        Dim SIGMAX As Object
        Dim SGMAX As Object
        Dim IMX(9) As Object
        Dim IMN(9) As Object
        Dim XMAX As Object
        Dim CASES As Object
        Dim FLAG1 As Object
        Dim FLAG2 As Object
        Dim FLAG3 As Object
        Dim FLAG4 As Object
        Dim FLAG5 As Object
        Dim FLAG6 As Object

        ' KEYWORD starts at 0 so KETAAWASE follows KEYWORDT until a column forces fixed-point. NN
        ' is cleared so the warning at the end reflects only this run.
        KEYWORD = 0
        NN = 0

        On Error GoTo JUSHO

        '変位出力の場合…文末に「0.0***E-05 = 限りなくゼロに近い値」

        'TEXT出力ファイル名(データファイル名（拡張子なし）+「.TXT」
        FILENAME = DR1 & TITLEX & ".TXT"
        ' Output mode replaces any existing .TXT of the same name.
        FileOpen(1, FILENAME, OpenMode.Output)

        PrintLine(1, "***************************************************************************************************")
        PrintLine(1, "*                                                                                                 *")
        PrintLine(1, "*                           MARION200X                                                            *")
        Print(1, "*                                ") : Print(1, MARIONVER)

        L = Len(MARIONVER)

        ' Pads after the version so the closing asterisk lands on the banner's right edge; a
        ' 5-character version gets SPC(60).
        Print(1, SPC(65 - L))
        PrintLine(1, "*")
        PrintLine(1, "*                                                                                                 *")
        PrintLine(1, "***************************************************************************************************")

        PrintLine(1)
        PrintLine(1, Now)
        Print(1, "ﾌｧｲﾙ名 = ") : PrintLine(1, TITLEX)
        PrintLine(1)

        PrintLine(1, "入力データ")
        Print(1, "節点数 =") : Print(1, NPOIN)
        Print(1, " 部材数 =") : Print(1, NELEM)
        Print(1, " 境界節点=") : Print(1, NBOUN)
        Print(1, " 集中荷重=") : Print(1, NFORC)
        Print(1, " 分布荷重=") : Print(1, NLOAD)
        Print(1, " 材料数 =") : Print(1, NMATS)
        Print(1, " 材料比重=") : PrintLine(1, GRAVI)

        PrintLine(1, "---------------------------------------------------------------------------------------------------")

        PrintLine(1)
        PrintLine(1, "節点座標 -------")

        PrintLine(1, " No", "  X", "  Y", "  Z")

        For I = 1 To NPOIN
            PrintLine(1, I, COORD(I, 1), COORD(I, 2), COORD(I, 3))
        Next


        PrintLine(1)
        PrintLine(1, "部　材 -------")

        ' Each flag becomes 1 when at least one member needs that optional column, so the header
        ' and every row show the same set of columns. FLAG5 compares each member's WGRAV with
        ' member 1's, so the self-weight column appears only when the values differ.
        FLAG1 = 0 : FLAG2 = 0 : FLAG3 = 0 : FLAG4 = 0 : FLAG5 = 0
        CASES = WGRAV(1)

        For I = 1 To NELEM
            If CUTLE(I) <> 0 Then FLAG1 = 1
            If NCUTP(I) > 2 Then FLAG2 = 1
            For J = 1 To 12
                If LCODE(I, J) <> 0 Then FLAG3 = 1
            Next J
            If YCODL(I) = "W" Then FLAG4 = 1

            If WGRAV(I) <> CASES Then FLAG5 = 1

            If ZAKTL(I) > 0 Then FLAG6 = 1

        Next I

        ' Optional headings print in flag order 1, 2, 3, 5, 4, 6, and the row loop below prints
        ' its columns in the same order, so both must change together.
        Print(1, " No", "始点          終点          材料       y軸方向")

        If FLAG1 = 1 Then Print(1, "        分割長さ")
        If FLAG2 = 1 Then Print(1, "     分割点数")
        If FLAG3 = 1 Then Print(1, "       　　　　【端末ｺｰﾄﾞ】　　　　　　　　　")
        If FLAG5 = 1 Then Print(1, "自重(Y=0,N=1)")
        If FLAG4 = 1 Then Print(1, " --- 第 ３ 座 標 ---")
        If FLAG6 = 1 Then Print(1, "      座屈長さ")

        PrintLine(1, SPC(0))

        For I = 1 To NELEM
            Print(1, I, LNODS(I, 1), LNODS(I, 2), LMATS(I), YCODL(I))
            ' Right-aligns each optional value in a 13-character field: SPC(13 - L) pads by the
            ' length of its text, so a CUTLE of 2.5 (3 characters) gets 10 spaces.
            L = Len(CStr(CUTLE(I)))
            If FLAG1 = 1 Then Print(1, SPC(13 - L), CUTLE(I))
            L = Len(CStr(NCUTP(I)))
            If FLAG2 = 1 Then Print(1, SPC(13 - L), NCUTP(I))
            If FLAG3 = 1 Then
                Print(1, "　　【")
                For J = 1 To 12
                    Print(1, LCODE(I, J))
                Next J
                Print(1, "】")
            End If

            L = Len(CStr(WGRAV(I)))

            If FLAG5 = 1 Then Print(1, SPC(13 - L), WGRAV(I))

            ' Only members whose YCODL is W print third-axis coordinates; the other members get
            ' just the 9-space gap.
            If FLAG4 = 1 Then
                Print(1, SPC(9))
                If YCODL(I) = "W" Then
                    For J = 1 To 3
                        Print(1, SPC(3), YCODP(I, J))
                    Next J
                End If
            End If
            L = Len(CStr(ZAKTL(I)))
            If FLAG6 = 1 Then Print(1, SPC(13 - L), ZAKTL(I))
            PrintLine(1, SPC(0))
        Next I

        PrintLine(1, SPC(0))

        PrintLine(1, "境界節点 -------")

        ' KK marks whether any support has a nonzero prescribed value. KETAAWASE also overwrites
        ' KK, but it is not called until the .DOC section, so the value holds for this table.
        KK = 0
        For I = 1 To NBOUN
            For J = 1 To NDOFS
                If VFIXD(I, J) <> 0 Then KK = 1
            Next J
        Next I

        Print(1, " No", "XYZxyz")
        If KK = 1 Then


            Print(1, TAB(30))
            Print(1, "X             Y             Z")
            Print(1, TAB(72))

            Print(1, "XR            YR            ZR")

        End If

        PrintLine(1, SPC(0))

        For I = 1 To NBOUN

            ' FIXED is padded to six digits under the XYZxyz heading, so 101 prints as 000101.
            Print(1, LBOUN(I), Format(FIXED(I), "000000"))
            If KK = 1 Then
                For J = 1 To NDOFS
                    ' Column 15 + 14 * J puts the first value at 29, next to the X heading at
                    ' TAB(30), and steps 14 columns per degree of freedom.
                    Print(1, TAB(15 + 14 * J), VFIXD(I, J))
                Next J
            End If
            PrintLine(1, SPC(0))
        Next

        PrintLine(1, SPC(0))

        ' Each load table, heading included, is written only when loads of that kind exist.
        If NFORC > 0 Then

            PrintLine(1, "節点集中荷重 -------")
            PrintLine(1, " No", " X", " Y", " Z", " XR", " YR", " ZR")

            For I = 1 To NFORC
                Print(1, LFORC(I))
                For J = 1 To NDOFS
                    Print(1, TAB(1 + 14 * J), FORCE(I, J))
                Next J
                PrintLine(1, SPC(0))
            Next
            PrintLine(1, SPC(0))
        End If

        If NLOAD > 0 Then

            PrintLine(1, "部材分布荷重 -------")
            PrintLine(1, " No", "y軸廻り始点    終点         z軸廻り始点    終点")

            For I = 1 To NLOAD

                Print(1, LLOAD(I))
                For J = 1 To 4
                    Print(1, TAB(1 + 14 * J), VLOAD(I, J))

                Next J
                PrintLine(1, SPC(0))

            Next
            PrintLine(1, SPC(0))
        End If


        PrintLine(1, "材　料 ---(1/2)---")
        PrintLine(1, " No", " A", " Iy", " Iz", " J", " Zy", " Zz", " i")
        For I = 1 To NMATS
            Print(1, I)
            Print(1, TAB(15))
            ' PROPS columns 3 to 9 feed the seven headings A to i, at columns 15 through 99.
            For J = 3 To 9
                Print(1, TAB(1 + 14 * (J - 2)), PROPS(I, J))
            Next
            PrintLine(1, SPC(0))
        Next
        PrintLine(1, SPC(0))

        PrintLine(1, "材　料 ---(2/2)---")
        Print(1, " No   呼称サイズ         自重(γ)")
        Print(1, TAB(36))
        PrintLine(1, "E             G             F             fb            K")

        For I = 1 To NMATS
            Print(1, I)
            Print(1, MATER(I))
            Print(1, TAB(29), PROPS(I, 13))

            Print(1, TAB(43))
            ' After the name and PROPS(I, 13), PROPS 1 and 2 and then 10 to 12 print under E, G,
            ' F, fb and K. Each value is followed by a TAB to the next slot: 57, 71, 85, 99, 113.
            For J = 1 To 2
                Print(1, PROPS(I, J))
                Print(1, TAB(1 + 14 * (J + 3)))

            Next

            For J = 10 To 12
                Print(1, PROPS(I, J))
                Print(1, TAB(1 + 14 * (J - 4)))
            Next
            PrintLine(1, SPC(0))

        Next

        PrintLine(1, SPC(0))
        PrintLine(1, SPC(0))

        FileClose(1)

        ' The form is closed once the .TXT is finished, and the routine still goes on into the
        ' .DOC report below.
        Close()


        '一覧表（計算書）
        If (KEYWORDT = 3) Or (MARIAN = 0) Then Exit Sub

        ' The .DOC reuses file number 1, which FileClose released above.
        FILENAME = DR1 & TITLEX & ".DOC"
        FileOpen(1, FILENAME, OpenMode.Output)

        PrintLine(1, "***************************************************************************************************")
        PrintLine(1, "*                                                                                                 *")
        PrintLine(1, "*                           MARION200X                                                            *")
        Print(1, "*                                ") : Print(1, MARIONVER)

        L = Len(MARIONVER)

        Print(1, SPC(65 - L))
        PrintLine(1, "*")
        PrintLine(1, "*   実数表示の場合…各々数値は切捨値です…適宜､切上げして下さい                                   *")
        PrintLine(1, "*     「0」……完全なゼロ                                                                         *")
        PrintLine(1, "*     「0.0」…限りなくゼロに近い微小値                                                           *")
        PrintLine(1, "***************************************************************************************************")
        PrintLine(1, SPC(1))

        PrintLine(1, Now)
        Print(1, "ﾌｧｲﾙ名 = ") : PrintLine(1, TITLEX)
        PrintLine(1, SPC(0))

        PrintLine(1, "変 位 ************************************************")
        PrintLine(1, SPC(0))

        PrintLine(1, " No", "X", "Y", "Z", "Xrad", "Yrad", "Zrad")

        ' CU and CC hold the largest positive displacement per translation axis and its node; CW
        ' and CV hold the most negative value and its node. Starting at 0 means an axis with no
        ' value on that side keeps node 0 and prints " -".
        For I = 1 To 3
            CC(I) = 0.0#
            CU(I) = 0.0#
            CV(I) = 0.0#
            CW(I) = 0.0#
        Next I

        For I = 1 To NPOIN
            Print(1, I)
            ' ASDIS is one flat vector with NDOFS entries per node, so with NDOFS = 6 the second
            ' component of node 3 is (3 - 1) * 6 + 2 = 14. L must survive the KETAAWASE call
            ' because the extreme checks reread ASDIS(L); KETAAWASE works in LL instead.
            K = (I - 1) * NDOFS
            For J = 1 To NDOFS
                L = K + J
                DJ = ASDIS(L)
                II = 2 + 14 * J
                MM = 3
                Call KETAAWASE()

                ' Only the first three components, under the X, Y, Z headings, enter the extremes;
                ' the rotations are printed but not tracked.
                If J < 4 Then
                    ' Strict comparisons keep the first node that reaches an extreme when several
                    ' nodes share it.
                    If CU(J) < ASDIS(L) Then CC(J) = I : CU(J) = ASDIS(L)
                    If CW(J) > ASDIS(L) Then CV(J) = I : CW(J) = ASDIS(L)
                End If

            Next J
            PrintLine(1, SPC(0))
        Next I


        PrintLine(1, "(+) 最大値")
        MM = 3
        If CC(1) = 0 Then
            Print(1, " -")
        Else
            Print(1, CC(1))
        End If
        DJ = CU(1) : II = 2 + 14 : Call KETAAWASE() : PrintLine(1)

        If CC(2) = 0 Then
            Print(1, " -")
        Else
            Print(1, CC(2))
        End If
        DJ = CU(2) : II = 2 + 14 * 2 : Call KETAAWASE() : PrintLine(1)

        If CC(3) = 0 Then
            Print(1, " -")
        Else
            Print(1, CC(3))
        End If
        DJ = CU(3) : II = 2 + 14 * 3 : Call KETAAWASE() : PrintLine(1)

        PrintLine(1, "(-) 最大値")

        If CV(1) = 0 Then
            Print(1, " -")
        Else
            Print(1, CV(1))
        End If
        DJ = CW(1) : II = 2 + 14 : Call KETAAWASE() : PrintLine(1)

        If CV(2) = 0 Then
            Print(1, " -")
        Else
            Print(1, CV(2))
        End If
        DJ = CW(2) : II = 2 + 14 * 2 : Call KETAAWASE() : PrintLine(1)

        If CV(3) = 0 Then
            Print(1, " -")
        Else
            Print(1, CV(3))
        End If
        DJ = CW(3) : II = 2 + 14 * 3 : Call KETAAWASE() : PrintLine(1)


        PrintLine(1, SPC(0))
        PrintLine(1, SPC(0))

        Print(1, "ﾌｧｲﾙ名 = ") : PrintLine(1, TITLEX)
        PrintLine(1, SPC(0))
        PrintLine(1, "境界節点反力 *******")
        PrintLine(1, SPC(0))

        PrintLine(1, " No", "X", "Y", "Z", "XR", "YR", "ZR")

        For I = 1 To NBOUN
            Print(1, LBOUN(I))
            For J = 1 To NDOFS
                DJ = BFORC(I, J)
                II = 2 + 14 * J
                MM = 3
                Call KETAAWASE()
            Next J
            PrintLine(1, SPC(0))

        Next I

        PrintLine(1, SPC(0))
        PrintLine(1, SPC(0))

        Print(1, "ﾌｧｲﾙ名 = ") : PrintLine(1, TITLEX)
        PrintLine(1, SPC(1))

        ' For each member in order, FL2 must hold a member number (read into K and not used), a
        ' station count N, then N groups of seven values. XPOSI and the other station arrays need
        ' room for N entries.
        FileOpen(2, FL2, OpenMode.Input)
        PrintLine(1, "部  材  力 ***************************************************")
        PrintLine(1, SPC(0))

        Print(1, " No     x座標           軸力         ｙｾﾝ断力      ｚｾﾝ断力")
        PrintLine(1, "     ｙ軸廻ﾓｰﾒﾝﾄ   ｚ軸廻ﾓｰﾒﾝﾄ    ねじり")

        For I = 1 To NELEM
            Input(2, K) : Input(2, N)

            For J = 1 To N
                Input(2, XPOSI(J))
                Input(2, AXIAL(J))
                Input(2, SHEAY(J))
                Input(2, SHEAZ(J))
                Input(2, BENDY(J))
                Input(2, BENDZ(J))
                Input(2, TORTX(J))

                ' The member number is printed only on its station at x = 0, so later stations of
                ' the same member leave that column blank.
                If XPOSI(J) = 0 Then Print(1, I)

                ' KEYWORD = 1 forces fixed-point with one decimal for the x position even when
                ' KEYWORDT selects exponent form. Resetting it to 0 lets the force values follow
                ' KEYWORDT. Forces get three decimals and moments one.
                KEYWORD = 1
                DJ = XPOSI(J) : II = 14 : MM = 1 : Call KETAAWASE()

                KEYWORD = 0
                JJ = 28
                DJ = AXIAL(J) : II = JJ : MM = 3 : Call KETAAWASE()
                DJ = SHEAY(J) : II = JJ + 14 : MM = 3 : Call KETAAWASE()
                DJ = SHEAZ(J) : II = JJ + 28 : MM = 3 : Call KETAAWASE()
                DJ = BENDY(J) : II = JJ + 42 : MM = 1 : Call KETAAWASE()
                DJ = BENDZ(J) : II = JJ + 56 : MM = 1 : Call KETAAWASE()
                DJ = TORTX(J) : II = JJ + 70 : MM = 1 : Call KETAAWASE()

                PrintLine(1, SPC(0))

            Next J

        Next I
        PrintLine(1, SPC(0))
        FileClose(2)

        PrintLine(1, SPC(0))

        PrintLine(1, SPC(0))
        FileOpen(2, FL3, OpenMode.Input)

        Print(1, "ﾌｧｲﾙ名 = ") : PrintLine(1, TITLEX)
        PrintLine(1, SPC(1))

        PrintLine(1, "軸 応 力  ＆  曲 げ 応 力 *******************************************")
        PrintLine(1, SPC(0))

        Print(1, " No   x座標       λ         ｆｘ          σｘ")
        PrintLine(1, "          σｙ          σｚ         ｆｂ       σ／ｆ")

        For I = 1 To NELEM

            ' FL3 starts each member with five values: number, station count, a value printed
            ' under λ, one under fx and one under fb. N groups of five station values follow.
            Input(2, K) : Input(2, N) : Input(2, SIGMAX) : Input(2, IMX(5)) : Input(2, IMN(5))


            For J = 1 To N

                Input(2, XPOSI(J))
                Input(2, SIGMAC(J))
                Input(2, SGMABY(J))
                Input(2, SGMABZ(J))
                Input(2, TOTALSGM(J))

                If XPOSI(J) = 0 Then Print(1, I)

                KEYWORD = 1
                DJ = XPOSI(J) : II = 12 : MM = 1 : Call KETAAWASE()
                DJ = SIGMAX : II = 21 : MM = 1 : Call KETAAWASE()

                KEYWORD = 0
                JJ = 32
                DJ = IMX(5) : II = JJ : MM = 3 : Call KETAAWASE()
                DJ = SIGMAC(J) : II = JJ + 14 : MM = 3 : Call KETAAWASE()
                DJ = SGMABY(J) : II = JJ + 28 : MM = 3 : Call KETAAWASE()
                DJ = SGMABZ(J) : II = JJ + 42 : MM = 3 : Call KETAAWASE()
                DJ = IMN(5) : II = JJ + 56 : MM = 3 : Call KETAAWASE()

                ' The ratio σ/f is always fixed-point, and a ratio above 1 gets a × mark.
                KEYWORD = 1
                DJ = TOTALSGM(J) : II = JJ + 67 : MM = 3 : Call KETAAWASE()


                If TOTALSGM(J) > 1 Then
                    PrintLine(1, " ×")
                Else
                    PrintLine(1, SPC(0))
                End If


            Next J

        Next I

        FileClose(2)
        PrintLine(1, SPC(0))

        PrintLine(1, "-------------------------------------------------------------------------")
        PrintLine(1, "◎σ／ｆ＝σx/fx+(σy+σz)/fb ･･･ 軸と曲げの組合せ応力(許容応力比)")
        PrintLine(1, "fx=許容軸応力：引張=F/1.5，圧縮=細長比より算出")
        PrintLine(1, "-------------------------------------------------------------------------")

        PrintLine(1, SPC(1))

        Print(1, "ﾌｧｲﾙ名 = ") : PrintLine(1, TITLEX)
        PrintLine(1, SPC(1))


        PrintLine(1, "材料毎の応力（軸＋曲げ）max検出")
        Print(1, " No    部材    x座標         ｆｘ          σｘ")
        PrintLine(1, "          σｙ          σｚ         ｆｂ       σ／ｆ")


        For I = 1 To NMATS

            ' A file opened for sequential input cannot be rewound, so FL3 is reopened and read in
            ' full once per material.
            FileOpen(2, FL3, OpenMode.Input)

            L = 0
            ' FLAG1 to FLAG5, CASES, XMAX and L are reused here to hold the worst station: fb, σx,
            ' σy, σz, the ratio, fx, x and the member number. Because FLAG5 starts at 0, a
            ' material whose ratios never exceed 0 prints member 0 with zeros.
            XMAX = 0 : SGMAX = 0 : CASES = 0 : FLAG1 = 0 : FLAG2 = 0 : FLAG3 = 0 : FLAG4 = 0 : FLAG5 = 0

            For J = 1 To NELEM
                Input(2, M) : Input(2, N) : Input(2, SIGMAX) : Input(2, IMX(5)) : Input(2, IMN(5))
                For K = 1 To N
                    Input(2, XPOSI(K))
                    Input(2, SIGMAC(K))
                    Input(2, SGMABY(K))
                    Input(2, SGMABZ(K))
                    Input(2, TOTALSGM(K))

                    If LMATS(J) = I Then
                        ' Strict < keeps the first station that reaches the maximum ratio.
                        If FLAG5 < TOTALSGM(K) Then
                            L = J
                            XMAX = XPOSI(K)
                            SGMAX = SIGMAX
                            CASES = IMX(5)
                            FLAG1 = IMN(5)
                            FLAG2 = SIGMAC(K)
                            FLAG3 = SGMABY(K)
                            FLAG4 = SGMABZ(K)
                            FLAG5 = TOTALSGM(K)
                        End If
                    End If

                Next K

            Next J

            FileClose(2)

            Print(1, I)
            Print(1, TAB(8))
            Print(1, L)

            KEYWORD = 1
            DJ = XMAX : II = 21 : MM = 1 : Call KETAAWASE()

            KEYWORD = 0
            JJ = 18
            DJ = CASES : II = JJ + 14 : MM = 3 : Call KETAAWASE()
            DJ = FLAG2 : II = JJ + 28 : MM = 3 : Call KETAAWASE()
            DJ = FLAG3 : II = JJ + 42 : MM = 3 : Call KETAAWASE()
            DJ = FLAG4 : II = JJ + 56 : MM = 3 : Call KETAAWASE()
            DJ = FLAG1 : II = JJ + 70 : MM = 3 : Call KETAAWASE()

            KEYWORD = 1
            DJ = FLAG5 : II = JJ + 81 : MM = 3 : Call KETAAWASE()

            If FLAG5 > 1 Then
                PrintLine(1, " ×")
            Else
                PrintLine(1, SPC(0))
            End If

        Next I
        FileClose(1)

        Close()


        ' KETAAWASE sets NN to 9 when a fixed-point value above 1E13 was printed under KEYWORDT =
        ' 1.
        If NN = 9 Then
            MsgBox("数値が大きすぎです！ ⇒ 計算時…指数表示を推奨します")
        End If

        Exit Sub

' Reached from any runtime error after On Error; file numbers 1 and 2 are both closed, whichever
' one is open.
JUSHO:

        MsgBox("キャンセルします！")
        FileClose(1, 2)
        Close()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Prints DJ after a TAB so that its decimal point falls at column II - 1, keeping MM digits by
    ''' cutting the string, which truncates rather than rounds. With DJ = 12.3456, II = 16 and MM =
    ''' 3: MJ is "12.3456", LL is 3, TAB(13) then "12.345", with the point at column 15.
    ''' </summary>
    Private Sub KETAAWASE()
        MJ = CStr(DJ)
        ' When CStr switches to exponent notation, tiny values become 0.0 and huge ones X, which
        ' keeps the column narrow. An exact zero stays "0", matching the banner's note on 0 versus
        ' 0.0.
        If DJ < 0 And InStr(MJ, "E-") > 0 Then MJ = "-0.0"
        If DJ > 0 And InStr(MJ, "E-") > 0 Then MJ = " 0.0"
        If DJ < 0 And InStr(MJ, "E+") > 0 Then MJ = "-X"
        If DJ > 0 And InStr(MJ, "E+") > 0 Then MJ = " X"
        ' With no decimal point, LL points just past the text, so an integer ends where the point
        ' would have been.
        LL = InStr(MJ, ".") : If LL = 0 Then LL = Len(MJ) + 1
        If KEYWORDT = 1 Or KEYWORD = 1 Then
            Print(1, TAB(II - LL))
            Print(1, Strings.Left(MJ, LL + MM))
            If KEYWORDT = 1 And DJ > 10000000000000.0 Then NN = 9
        End If
        ' Exponent form is used only when KEYWORDT is 2 and the column is not forced to
        ' fixed-point. Nonnegative values start one column later so they line up with values that
        ' carry a minus sign.
        If KEYWORDT = 2 And KEYWORD = 0 Then
            KK = 0
            If DJ >= 0 Then KK = 1
            Print(1, TAB(II - 6 + KK))
            Print(1, Format(DJ, "0.#####0E+00"))
        End If
        Exit Sub
    End Sub


End Class
