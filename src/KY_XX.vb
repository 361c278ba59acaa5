' Builds a stress check report for each member: for every element and each output position it
' reads member forces from one input file and an allowable stress from another, derives section
' properties from the material's section string, evaluates stresses at fixed points of the
' cross-section, and writes them with pass or fail marks to a text report. The load handler drives
' everything. A MAT* routine must run before the matching KY* routine, because it fills the shared
' section fields (SA, SIY, SIZ, H1, H4 and others) that the KY* routine reads. The KY* routines
' fill the per-point arrays and call GOUSEI, which turns the shared S1 and TA into P. KK, set
' together with the section type, fixes how many points are sized and printed.
Option Strict Off
Option Explicit On
Public Class KY_XX
    ''' <summary>
    ''' Per-point stress components for the current position: bending (SGMY, SGMZ), shear (SGTY,
    ''' SGTZ, SGTX) and totals for normal (TSGT), shear (TSGS) and combined (TSGP) stress. Each is
    ''' re-dimensioned to KK for every position, so index 0 stays unused and any point a routine
    ''' never sets prints as zero.
    ''' </summary>
    Dim SGMY() As Double
    Dim SGMZ() As Double
    Dim SGTY() As Double
    Dim SGTZ() As Double
    Dim SGTX() As Double
    Dim TSGT() As Double
    Dim TSGS() As Double
    Dim TSGP() As Double
    ''' <summary>
    ''' SA is the cross-section area set by the MAT* routines; SGA is the axial stress AXIAL(J)/SA,
    ''' shared by all points of one position.
    ''' </summary>
    Dim SA As Single
    Dim SGA As Single
    Dim SIY As Single
    Dim SIZ As Single
    ''' <summary>
    ''' H1 is overall depth and H4 the centroid height from the bottom, so H1 - H4 is the distance
    ''' to the top fibre and carries a minus sign in the top-point formulas.
    ''' </summary>
    Dim H1 As Single
    Dim H4 As Single
    Dim B1 As Single
    Dim B2 As Single
    Dim B3 As Single
    ''' <summary>
    ''' T2 and T3 are the upper and lower flange thicknesses (T3 falls back to T2), T1 is the web
    ''' thickness, and T4 is the web thickness used for shear (falls back to T1).
    ''' </summary>
    Dim T1 As Single
    Dim T2 As Single
    Dim T3 As Single
    Dim T4 As Single
    Dim TA As Single
    Dim A As Single
    ''' <summary>
    ''' P receives the result of GOUSEI, computed from S1 (normal stress) and TA (shear stress); all
    ''' three are shared fields, so S1 and TA must be set right before each call.
    ''' </summary>
    Dim P As Single
    Dim S1 As Single
    ''' <summary>
    ''' FC and FB are read from the stress file for each element; FB is the allowable used for the
    ''' normal and combined stress checks.
    ''' </summary>
    Dim FC As Single
    Dim FB As Single
    ''' <summary>
    ''' AA and A1 to A6 are first moments of area set by MATBOX for the box shear formulas, HAyx is
    ''' a height within the web also set there, and SIP is the pipe shear divisor set by MATPIPE.
    ''' </summary>
    Dim AA, A1, A2, A3, A4, A5, A6, HAyx, HMY, SIP As Single
    ''' <summary>
    ''' Pipe outer radius and the three angles in radians; they are declared Object, so arithmetic
    ''' on them is late-bound.
    ''' </summary>
    Dim DX As Object
    Dim X22 As Object
    Dim X45 As Object
    Dim X67 As Object
    '
    Private Sub KY_XX_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These locals hide the class fields T1, T2, T3, B1, B2 and B3 inside this handler, so
        ' values read from the stress file land here and not in the fields the section routines
        ' use.
        Dim ML, T1, B3, B2, B1, T3, T2 As Object
        Dim FS As Object
        Label2.Text = "計 算 中"
        ' Poisson's ratio enters the shear coefficient formulas in MATBH and MATBOX; a zero value
        ' is replaced by 0.3.
        If POISSON = 0 Then POISSON = 0.3
        On Error GoTo SUBEND
        'ファイル削除
        FileOpen(1, DRX & ".KYT", OpenMode.Output)
        PrintLine(1, "***************************************************************************************************")
        PrintLine(1, "* 　応力極値選択                                                                                  *")
        PrintLine(1, "*                           MARION200X                                                            *")
        Print(1, "*                                ")
        Print(1, MARIONVER)
        ' Pads after the version text so the closing asterisk lands in the same column: a text of
        ' length 5 gets 60 spaces.
        L = Len(MARIONVER)
        Print(1, SPC(65 - L))
        PrintLine(1, "*")
        PrintLine(1, "*                                                                                                 *")
        PrintLine(1, "***************************************************************************************************")
        PrintLine(1, " ")
        PrintLine(1, Now)
        PrintLine(1, "ﾌｧｲﾙ名 = ", TITLEX)
        PrintLine(1, " ")
        Print(1, "", "軸応力", " 曲 げ 応 力")
        PrintLine(1, "", "              セ  ン  断  応  力", "", "  (軸) 組合応力 (ｾﾝ断)                  合  成  応  力")
        Print(1, " ﾎﾟｲﾝﾄ", "σx           σy           σz")
        Print(1, "           τy           τz           τx")
        Print(1, "             σT           σS           σP")
        PrintLine(1, "           ｆt           τa")
        '
        If FL2 = "" Then FL2 = DRX & ".INF"
        If FL3 = "" Then FL3 = DRX & ".SGM"
        FileOpen(2, FL2, OpenMode.Input)
        FileOpen(3, FL3, OpenMode.Input)
        '
        For IELEM = 1 To NELEM
            IMATS = LMATS(IELEM)
            MJ = MATER(IMATS)
            If MJ = "-" Or KPROP(IMATS) = False Then GoTo ENDKY

            ' Section type comes from the prefix of the material string: H or BH gives an
            ' I-section with 9 points, BX or BS a box with 12, and PP a pipe with 16. The MAT*
            ' call parses dimensions from MJ and fills the section fields that the matching KY*
            ' routine uses later.
            If MATER(IMATS).Substring(0, 1) = "H" Then
                MATBH()
                KK = 9
            End If
            If MATER(IMATS).Substring(0, 2) = "BH" Then
                MATBH()
                KK = 9
            End If
            If MATER(IMATS).Substring(0, 2) = "BX" Then
                MATBOX()
                KK = 12
            End If
            If MATER(IMATS).Substring(0, 2) = "BS" Then
                MATBOX()
                KK = 12
            End If
            If MATER(IMATS).Substring(0, 2) = "PP" Then
                MATPIPE()
                KK = 16
            End If
            '
ENDKY:      Input(2, K) 'オープンファイルからの読み込み
            Input(2, ML)
            Input(3, K) 'オープンファイルからの読み込み
            Input(3, ML)
            Input(3, T1) '降伏点
            Input(3, FC) '圧縮強度
            Input(3, FB) '座屈応力度

            ' Each position reads six forces from file 2. Shear in Y and Z and torsion are negated
            ' on read, so the stress routines work with the opposite sign convention to the file.
            For J = 1 To ML
                Input(2, XPOSI(J))

                Input(2, AXIAL(J))
                Input(2, SHEAY(J))
                Input(2, SHEAZ(J))
                Input(2, BENDY(J))
                Input(2, BENDZ(J))
                Input(2, TORTX(J))
                SHEAY(J) = -SHEAY(J)
                SHEAZ(J) = -SHEAZ(J)
                TORTX(J) = -TORTX(J)
                '---応力値読み込み
                Input(3, B3)
                Input(3, B2)
                Input(3, B1)
                Input(3, T3)
                Input(3, T2)
                ' Re-dimensioning clears every component to zero for each position, so values from
                ' the previous position never carry over into points the next routine leaves
                ' unset.
                ReDim SGMY(KK)
                ReDim SGMZ(KK)
                ReDim SGTY(KK)
                ReDim SGTZ(KK)
                ReDim SGTX(KK)
                ReDim TSGT(KK)
                ReDim TSGS(KK)
                ReDim TSGP(KK)
                ' Dispatch repeats the prefix test of the element loop, so the routine that runs
                ' matches the MAT* call made for this element.
                If MATER(IMATS) = "-" Or KPROP(IMATS) = False Then GoTo ENDMAT
                If MATER(IMATS).Substring(0, 1) = "H" Then KYBH()
                If MATER(IMATS).Substring(0, 2) = "BH" Then KYBH()
                If MATER(IMATS).Substring(0, 2) = "BX" Then KYBOX()
                If MATER(IMATS).Substring(0, 2) = "BS" Then KYBOX()
                If MATER(IMATS).Substring(0, 2) = "PP" Then KYPIPE()
ENDMAT:

                ' For a skipped element the files have already been read for this position, so
                ' jumping past the print keeps both inputs aligned.
                If MATER(IMATS) = "-" Or KPROP(IMATS) = False Then GoTo ENDPRINT
                Print(1, "[部材No,")
                Print(1, IELEM)
                Print(1, "  x=")
                Print(1, XPOSI(J))
                PrintLine(1, "]")
                ' The shear allowable is FB/√3: with FB = 235, FS is about 135.7.
                FS = FB / Math.Sqrt(3)
                ' One report row per cross-section point, with values at fixed tab columns 14
                ' apart.
                For K = 1 To KK
                    Print(1, K)
                    Print(1, TAB(15))
                    Print(1, Format(SGA, "####0.0###"))
                    Print(1, TAB(29))
                    Print(1, Format(SGMY(K), "####0.0###"))
                    Print(1, TAB(43))
                    Print(1, Format(SGMZ(K), "####0.0###"))
                    Print(1, TAB(57))
                    Print(1, Format(SGTY(K), "####0.0###"))
                    Print(1, TAB(71))
                    Print(1, Format(SGTZ(K), "####0.0###"))
                    Print(1, TAB(85))
                    Print(1, Format(SGTX(K), "####0.0###"))
                    ' A circle mark is written when the absolute total normal stress is within FB
                    ' and a cross otherwise; shear is checked against FS and the combined value
                    ' against FB again. Points left at zero by ReDim get a circle whenever FB is
                    ' not negative.
                    If Math.Abs(TSGT(K)) <= FB Then
                        Print(1, "○ ")
                    Else
                        Print(1, "× ")
                    End If
                    Print(1, TAB(99))
                    Print(1, Format(TSGT(K), "####0.0##"))
                    If Math.Abs(TSGS(K)) <= FS Then
                        Print(1, "○ ")
                    Else
                        Print(1, "× ")
                    End If
                    Print(1, TAB(113))
                    Print(1, Format(TSGS(K), "####0.0##"))
                    If Math.Abs(TSGP(K)) <= FB Then
                        Print(1, "○ ")
                    Else
                        Print(1, "× ")
                    End If
                    Print(1, TAB(127))
                    Print(1, Format(TSGP(K), "####0.0##"))
                    Print(1, TAB(141))
                    Print(1, Format(FB, "####0.0##"))
                    Print(1, TAB(155))
                    Print(1, Format(FS, "####0.0##"))
                    PrintLine(1, "")
                Next K
ENDPRINT:
            Next J
        Next IELEM
        FileClose(1, 2, 3)
        Label2.Text = "計算終了"
        MsgBox("計算終了", , )
        Me.Close()
        Exit Sub
' Error 6 is overflow; execution resumes at the statement after the one that failed. Any other
' error closes the files, is reported and ends the run.
SUBEND: If (Err.Number = 6) Then Resume Next
        FileClose(1, 2, 3)
        MsgBox("警告 ･･･ ｴﾗｰ No,= " & Err.Number, MsgBoxStyle.Critical, "ﾃﾞｰﾀｴﾗｰ")
        Me.Close()
    End Sub
    '
    '
    Sub MATBH()
        Dim HA, HMY, LN, A1, A2, SS3, SS2, SS1, Y3, Y5 As Object
        LN = Len(MJ)
        ' Strips the prefix: one character for H, two for BH. After H is stripped the next
        ' character is a digit, so the second test does not fire.
        If MJ.Substring(0, 1) = "H" Then MJ = MJ.Substring(1, LN - 1)
        If MJ.Substring(0, 1) = "B" Then MJ = MJ.Substring(2, LN - 2)
        LN = Len(MJ)
        ' Each dimension is the text before the next asterisk divided by 10, and MJ is then cut to
        ' the rest. For H200*100*5.5*8 this gives H1 = 20, B1 = 10, T1 = 0.55 and T2 = 0.8.
        L = InStr(MJ, "*")
        H1 = MJ.Substring(0, L - 1) / 10
        MJ = MJ.Substring(L, LN - L)
        LN = Len(MJ)
        L = InStr(MJ, "*")
        B1 = MJ.Substring(0, L - 1) / 10
        MJ = MJ.Substring(L, LN - L)
        LN = Len(MJ)
        L = InStr(MJ, "*")
        T1 = MJ.Substring(0, L - 1) / 10
        MJ = MJ.Substring(L, LN - L)
        LN = Len(MJ)
        L = InStr(MJ, "*")
        T2 = MJ / 10
        ' SPROP can override the lower flange thickness and the shear web thickness per material;
        ' zero means use T2 and T1.
        T3 = SPROP(IMATS, 1)
        If T3 = 0 Then T3 = T2
        T4 = SPROP(IMATS, 2)
        If T4 = 0 Then T4 = T1
        '
        HA = H1 - (T2 + T3)
        HMY = H1 - 0.5 * (T2 + T3)
        B2 = B1 - T1
        '
        SA = (B1 * (T2 + T3)) + T1 * HA
        H4 = ((B1 * T2 * (H1 - 0.5 * T2) + HA * T1 * (0.5 * HA + T3)) + (0.5 * B1 * (T3 ^ 2))) / SA
        ' Y3 and Y5 are flange-to-web ratios feeding a coefficient SS3 = SS2/SS1 that depends on
        ' POISSON; A2 scales the area by that coefficient, while A1 is a flange-based value.
        Y3 = (B1 * (T2 + T3)) / (HMY * T1)
        Y5 = B1 / HMY
        SS2 = (1 + 10 * POISSON) * ((1 + 3 * Y3) ^ 2)
        SS1 = 1.2 + 7.2 * Y3 * 15 * Y3 ^ 2 + 9 * Y3 ^ 3
        SS1 = SS1 + POISSON * (11 + 66 * Y3 + 135 * Y3 ^ 2 + 90 * Y3 ^ 3)
        SS1 = SS1 + 3 * Y5 ^ 2 + (Y3 + Y5 ^ 2)
        SS1 = SS1 + 5 * POISSON * Y5 ^ 2 * (8 * Y3 + 9 * Y3 ^ 2)
        SS3 = SS2 / SS1
        A2 = SS3 * SA
        A1 = (5 / 6) * (T2 + T3) * B1
        ' SJ sums b·t³/3 over the two flanges and the web.
        SJ = (1 / 3) * (B1 * T2 ^ 3 + B1 * T3 ^ 3 + HA * (T1 ^ 3))
        SIZ = (1 / 12) * (B1 ^ 3 * T2 + B1 ^ 3 * T3 + HA * (T1 ^ 3))
        ' SIY takes the gross rectangle minus the two cut-outs beside the web, both about
        ' mid-depth, then shifts each to the centroid with a parallel-axis term, so it still holds
        ' when T3 differs from T2.
        SIY = (1 / 12) * (B1 * (H1 ^ 3) - B2 * (HA ^ 3)) + (0.5 * H1 - H4) ^ 2 * B1 * H1
        SIY = SIY - ((0.5 * HA + T3 - H4) ^ 2 * B2 * HA)
    End Sub
    '
    Sub MATBOX()
        Dim LN, HA, BF, Y3, Y5, SS1, SS2, SS3, SS4 As Object
        LN = Len(MJ)
        ' Both box prefixes are two characters long. BX strings carry depth, width, web and flange
        ' thickness; BS strings add a fifth value B3 and set B2 = B1 - 2·B3.
        MJ = MJ.Substring(2, LN - 2)
        LN = Len(MJ)
        L = InStr(MJ, "*")
        H1 = MJ.Substring(0, L - 1) / 10
        MJ = MJ.Substring(L, LN - L)
        LN = Len(MJ)
        L = InStr(MJ, "*")
        B1 = MJ.Substring(0, L - 1) / 10
        MJ = MJ.Substring(L, LN - L)
        LN = Len(MJ)
        L = InStr(MJ, "*")
        T1 = MJ.Substring(0, L - 1) / 10
        MJ = MJ.Substring(L, LN - L)
        ' The second letter of the material name selects the string layout; for BX the plate width
        ' B2 equals the full width B1.
        If MATER(IMATS).Substring(1, 1) = "X" Then
            T2 = MJ / 10
            B2 = B1
        End If
        If MATER(IMATS).Substring(1, 1) = "S" Then
            LN = Len(MJ)
            L = InStr(MJ, "*")
            T2 = MJ.Substring(0, L - 1) / 10
            MJ = MJ.Substring(L, LN - L)
            B3 = MJ / 10
            B2 = B1 - B3 * 2
        End If
        '
        T3 = SPROP(IMATS, 1)
        If T3 = 0 Then T3 = T2
        T4 = SPROP(IMATS, 2)
        If T4 = 0 Then T4 = T1

        '
        HA = H1 - (T2 + T3)
        HMY = H1 - 0.5 * (T2 + T3)
        ' From here on B3 is reused as B2 - T1, the distance between web centre lines, and BF is
        ' the clear width between the webs; the torsion and shear formulas in KYBOX use this B3.
        B3 = B2 - T1
        BF = B2 - 2 * T1
        ' Two webs enter the area and centroid, unlike the single web in MATBH.
        SA = (B1 * (T2 + T3)) + 2 * HA * T1
        H4 = ((B1 * T2 * (H1 - 0.5 * T2) + 2 * HA * T1 * (0.5 * HA + T3)) + (0.5 * B1 * (T3 ^ 2))) / SA
        ' Two passes of the same coefficient formula, once with flange-to-web ratios and once with
        ' web-to-flange ratios, give SS3 and SS4.
        Y3 = (BF * (T2 + T3)) / (2 * H1 * T1)
        Y5 = BF / H1
        SS2 = (1 + 10 * POISSON) * ((1 + 3 * Y3) ^ 2)
        SS1 = 1.2 + 7.2 * Y3 + 15 * Y3 ^ 2 + 9 * Y3 ^ 3
        SS1 = SS1 + POISSON * (11 + 66 * Y3 + 135 * Y3 ^ 2 + 90 * Y3 ^ 3)
        SS1 = SS1 + Y5 ^ 2 + ((3 + 10 * POISSON) * Y3 + 3 * Y3 ^ 2)
        SS3 = SS2 / SS1
        Y3 = (2 * HA * T1) / (B2 * (T2 + T3))
        Y5 = HA / B2
        SS2 = (1 + 10 * POISSON) * ((1 + 3 * Y3) ^ 2)
        SS1 = 1.2 + 7.2 * Y3 + 15 * Y3 ^ 2 + 9 * Y3 ^ 3
        SS1 = SS1 + POISSON * (11 + 66 * Y3 + 135 * Y3 ^ 2 + 90 * Y3 ^ 3)
        SS1 = SS1 + Y5 ^ 2 + ((3 + 10 * POISSON) * Y3 + 3 * Y3 ^ 2)
        SS4 = SS2 / SS1
        A3 = SS3 * SA
        A4 = SS4 * SA
        ' Closed-section torsion constant 4·Am²/Σ(s/t) with Am = HMY·B3, the area enclosed by the
        ' plate centre lines.
        SJ = (4 * HMY ^ 2 * B3 ^ 2) / ((2 * HMY / T1) + (B3 / T2) + (B3 / T3))
        SIZ = (1 / 12) * B1 ^ 3 * (T2 + T3) + (1 / 6) * HA * T1 ^ 3 + 0.5 * B3 ^ 2 * HA * T1
        SIY = (1 / 12) * ((B1 * H1 ^ 3) - ((B1 - 2 * T1) * HA ^ 3)) + (0.5 * H1 - H4) ^ 2 * B1 * H1
        SIY = SIY - ((0.5 * HA + T3 - H4) ^ 2 * (B1 - 2 * T1) * HA)
        ' AA is the first moment of the area above the centroid, using both webs; A1 and A2 are
        ' those of the upper and lower flanges alone, used for Y shear at points 7 and 8 in KYBOX.
        AA = B1 * T2 * (H1 - H4 - T2 / 2) + (H1 - H4 - T2) ^ 2 * T1
        A1 = B1 * T2 * (H1 - H4 - T2 / 2)
        A2 = B1 * T3 * (H4 - T3 / 2)
        ' HAyx splits the web height into a part below and a part above it. A3 and A4 combine a
        ' flange term with the web part above or below that split, and A5 and A6 keep only the web
        ' part; all four serve corner points 9 to 12.
        HAyx = ((B3 * T1 / T2 + HA) * HA) / ((2 * HA) + (B3 * T1 * (1 / T2 + 1 / T3)))
        A3 = 0.125 * B1 ^ 2 * T2 + (0.5 * B3 * (HA - HAyx) * T1)
        A4 = 0.125 * B1 ^ 2 * T3 + (0.5 * B3 * HAyx * T1)
        A5 = (0.5 * B3 * (HA - HAyx) * T1)
        A6 = (0.5 * B3 * HAyx * T1)
    End Sub
    '
    Sub MATPIPE()
        Dim LN, D1, D2, DY, AK, SJB As Object
        LN = Len(MJ)
        ' Pipe strings are PP followed by diameter and wall thickness separated by an asterisk,
        ' both divided by 10: PP100*5 gives D1 = 10, D2 = 0.5, DX = 5 and DY = 4.5.
        MJ = MJ.Substring(2, LN - 2)
        LN = Len(MJ)
        L = InStr(MJ, "*")
        D1 = MJ.Substring(0, L - 1) / 10
        MJ = MJ.Substring(L, LN - L)
        D2 = MJ / 10
        DX = D1 / 2
        DY = DX - D2
        ' SA = PAI·t·(D - t) is the ring area; AK is a shear divisor built from both radii and
        ' kept in SIP.
        SA = PAI * D2 * (D1 - D2)
        AK = (3 * (DX ^ 2 + DY ^ 2) * SA) / (4 * (DX ^ 2 + DX * DY + DY ^ 2))
        SIP = AK
        ' SJ is the polar moment, twice SIY; SIZ equals SIY for a ring.
        SJ = (PAI / 2) * (DX ^ 4 - DY ^ 4)
        SIY = (PAI / 4) * (DX ^ 4 - DY ^ 4)
        SIZ = SIY
        SJB = (PAI * (DX ^ 4 - DY ^ 4)) / ((DX + DY) ^ 2)
        ' Angles of 22.5, 45 and 67.5 scaled by PAI/180 for Math.Cos; together with the four axis
        ' points they give 16 points at equal steps around the ring in KYPIPE.
        X22 = (22.5 * PAI) / 180
        X45 = (45 * PAI) / 180
        X67 = (67.5 * PAI) / 180
    End Sub
    '
    '応力計算 H・BH
    Sub KYBH()
        ' Points 1 to 4 are the flange tips. The sign of the Y term picks top (minus, distance H1
        ' - H4) or bottom (plus, distance H4), and the Z term picks each side at B1/2. Only TSGT
        ' is set for these points, so their shear and combined columns stay zero.
        SGA = AXIAL(J) / SA
        SGMY(1) = BENDY(J) / (-SIY / (H1 - H4))
        SGMZ(1) = BENDZ(J) / (-2 * SIZ / B1)
        TSGT(1) = SGA + SGMY(1) + SGMZ(1)
        '
        SGMY(2) = BENDY(J) / (SIY / H4)
        SGMZ(2) = BENDZ(J) / (-2 * SIZ / B1)
        TSGT(2) = SGA + SGMY(2) + SGMZ(2)
        '
        SGMY(3) = BENDY(J) / (SIY / H4)
        SGMZ(3) = BENDZ(J) / (2 * SIZ / B1)
        TSGT(3) = SGA + SGMY(3) + SGMZ(3)
        '
        SGMY(4) = BENDY(J) / (-SIY / (H1 - H4))
        SGMZ(4) = BENDZ(J) / (2 * SIZ / B1)
        TSGT(4) = SGA + SGMY(4) + SGMZ(4)
        '
        A = (SIY * T1) / (0.5 * T1 * (H1 - H4 - T2) ^ 2 + B1 * T2 * (H1 - H4 - 0.5 * T2))
        SGTZ(5) = SHEAZ(J) / A
        TSGS(5) = SGTZ(5)
        '
        A = (SIY * T4) / (B1 * T2 * (H1 - H4 - 0.5 * T2))
        SGTZ(6) = SHEAZ(J) / A
        SGMY(6) = BENDY(J) / (-SIY / (H1 - H4 - T2))
        TSGS(6) = SGTZ(6)
        S1 = SGA + SGMY(6)
        TA = SGTZ(6)
        Call GOUSEI()
        TSGP(6) = P
        '
        A = (2 * B1 * (T2 + T3)) / 3

        SGTY(7) = SHEAY(J) / A
        SGMY(7) = BENDY(J) / (-SIY / (H1 - H4))
        TSGS(7) = SGTY(7)
        S1 = SGA + SGMY(7)
        TA = SGTY(7)
        Call GOUSEI()
        TSGP(7) = P
        '
        A = (SIY * T4) / (B1 * T3 * (H4 - 0.5 * T3))
        SGTZ(8) = SHEAZ(J) / A
        SGMY(8) = BENDY(J) / (SIY / (H4 - T3))
        TSGS(8) = SGTZ(8)
        S1 = SGA + SGMY(8)
        TA = SGTZ(8)
        Call GOUSEI()
        TSGP(8) = P
        '
        A = (2 * B1 * (T2 + T3)) / 3

        SGTY(9) = SHEAY(J) / A
        SGMY(9) = BENDY(J) / (SIY / H4)
        TSGS(9) = SGTY(9)
        S1 = SGA + SGMY(9)
        TA = SGTY(9)
        Call GOUSEI()
        TSGP(9) = P
    End Sub
    '
    Sub KYBOX()
        ' Points 1 to 4 repeat the flange-tip normal stresses of KYBH. Points 5 to 12 add torsion
        ' shear T/(2·Am·t), with Am = HMY·B3 from MATBOX, and the sign set by which plate and
        ' which side the point is on.
        SGA = AXIAL(J) / SA
        ' page 1
        SGMY(1) = BENDY(J) / (-SIY / (H1 - H4))
        SGMZ(1) = BENDZ(J) / (-2 * SIZ / B1)
        TSGT(1) = SGA + SGMY(1) + SGMZ(1)
        '
        'page 2
        SGMY(2) = BENDY(J) / (SIY / H4)
        SGMZ(2) = BENDZ(J) / (-2 * SIZ / B1)
        TSGT(2) = SGA + SGMY(2) + SGMZ(2)
        '
        'page 3
        SGMY(3) = BENDY(J) / (SIY / H4)
        SGMZ(3) = BENDZ(J) / (2 * SIZ / B1)
        TSGT(3) = SGA + SGMY(3) + SGMZ(3)
        '
        'page 4
        SGMY(4) = BENDY(J) / (-SIY / (H1 - H4))
        SGMZ(4) = BENDZ(J) / (2 * SIZ / B1)
        TSGT(4) = SGA + SGMY(4) + SGMZ(4)
        '
        'page 5
        SGTZ(5) = SHEAZ(J) / ((2 * T1 * SIY) / AA)
        SGTX(5) = TORTX(J) / (-2 * HMY * B3 * T1)
        SGMZ(5) = BENDZ(J) / (-2 * SIZ / B2)
        TSGT(5) = SGA + SGMZ(5)
        TSGS(5) = SGTZ(5) + SGTX(5)
        S1 = TSGT(5)
        TA = TSGS(5)
        Call GOUSEI()
        TSGP(5) = P
        'page 6
        SGTZ(6) = SHEAZ(J) / ((2 * T1 * SIY) / AA)
        SGTX(6) = TORTX(J) / (2 * HMY * B3 * T1)
        SGMZ(6) = BENDZ(J) / (2 * SIZ / B2)
        TSGT(6) = SGA + SGMZ(6)
        TSGS(6) = SGTZ(6) + SGTX(6)
        S1 = TSGT(6)
        TA = TSGS(6)
        Call GOUSEI()
        TSGP(6) = P
        'page 7
        SGTY(7) = SHEAY(J) / ((T2 * SIZ) / A1)
        SGTX(7) = TORTX(J) / (2 * HMY * B3 * T2)
        SGMY(7) = BENDY(J) / (-SIY / (H1 - H4))
        TSGT(7) = SGA + SGMY(7)
        TSGS(7) = SGTY(7) + SGTX(7)
        S1 = TSGT(7)
        TA = TSGS(7)
        Call GOUSEI()
        TSGP(7) = P
        'page 8
        SGTY(8) = SHEAY(J) / ((T3 * SIZ) / A2)
        SGTX(8) = TORTX(J) / (-2 * HMY * B3 * T3)
        SGMY(8) = BENDY(J) / (SIY / H4)
        TSGT(8) = SGA + SGMY(8)
        TSGS(8) = SGTY(8) + SGTX(8)
        S1 = TSGT(8)
        TA = TSGS(8)
        Call GOUSEI()
        TSGP(8) = P
        'page 9
        SGTZ(9) = SHEAZ(J) / ((2 * T4 * SIY) / A3)
        SGTY(9) = SHEAY(J) / ((-T4 * SIZ) / A4)
        SGTX(9) = TORTX(J) / (-2 * HMY * B3 * T4)
        SGMZ(9) = BENDZ(J) / (-2 * SIZ / B2)
        SGMY(9) = BENDY(J) / (-SIY / (H1 - H4 - T2))
        TSGT(9) = SGA + SGMZ(9) + SGMY(9)
        TSGS(9) = SGTZ(9) + SGTY(9) + SGTX(9)
        S1 = TSGT(9)
        TA = TSGS(9)
        Call GOUSEI()
        TSGP(9) = P
        'page 10
        SGTZ(10) = SHEAZ(J) / ((2 * T4 * SIY) / A5)
        SGTY(10) = SHEAY(J) / ((T4 * SIZ) / A6)
        SGTX(10) = TORTX(J) / (-2 * HMY * B3 * T4)
        SGMZ(10) = BENDZ(J) / (-2 * SIZ / B2)
        SGMY(10) = BENDY(J) / (SIY / (H4 - T3))
        TSGT(10) = SGA + SGMZ(10) + SGMY(10)
        TSGS(10) = SGTZ(10) + SGTY(10) + SGTX(10)
        S1 = TSGT(10)
        TA = TSGS(10)
        Call GOUSEI()
        TSGP(10) = P
        'page 11
        SGTZ(11) = SHEAZ(J) / ((2 * T4 * SIY) / A5)
        SGTY(11) = SHEAY(J) / ((-T4 * SIZ) / A6)
        SGTX(11) = TORTX(J) / (2 * HMY * B3 * T4)
        SGMZ(11) = BENDZ(J) / (2 * SIZ / B2)
        SGMY(11) = BENDY(J) / (SIY / (H4 - T3))
        TSGT(11) = SGA + SGMZ(11) + SGMY(11)
        TSGS(11) = SGTZ(11) + SGTY(11) + SGTX(11)
        S1 = TSGT(11)
        TA = TSGS(11)
        Call GOUSEI()
        TSGP(11) = P
        'page 12
        SGTZ(12) = SHEAZ(J) / ((2 * T4 * SIY) / A3)
        SGTY(12) = SHEAY(J) / ((T4 * SIZ) / A4)
        SGTX(12) = TORTX(J) / (2 * HMY * B3 * T4)
        SGMZ(12) = BENDZ(J) / (2 * SIZ / B2)
        SGMY(12) = BENDY(J) / (-SIY / (H1 - H4 - T2))
        TSGT(12) = SGA + SGMZ(12) + SGMY(12)
        TSGS(12) = SGTZ(12) + SGTY(12) + SGTX(12)
        S1 = TSGT(12)
        TA = TSGS(12)
        Call GOUSEI()
        TSGP(12) = P
    End Sub
    '
    Sub KYPIPE()
        ' Sixteen points around the ring. At each one, bending uses the distance DX·cos of the
        ' point's angle from the relevant axis, and shear divides SIP by that cosine. Torsion
        ' TORTX/(SJ/DX) is the same at every point.
        SGA = AXIAL(J) / SA
        ' page 1
        SGTY(1) = SHEAY(J) / SIP
        SGTX(1) = TORTX(J) / (SJ / DX)
        SGMY(1) = BENDY(J) / (-SIY / DX)
        TSGT(1) = SGA + SGMY(1)
        TSGS(1) = SGTY(1) + SGTX(1)
        S1 = TSGT(1)
        TA = TSGS(1)
        Call GOUSEI()
        TSGP(1) = P
        'page 2
        SGTZ(2) = SHEAZ(J) / (-SIP / Math.Cos(X67))
        SGTY(2) = SHEAY(J) / (SIP / Math.Cos(X22))
        SGTX(2) = TORTX(J) / (SJ / DX)
        SGMZ(2) = BENDZ(J) / (-SIZ / (DX * Math.Cos(X67)))
        SGMY(2) = BENDY(J) / (-SIY / (DX * Math.Cos(X22)))
        TSGT(2) = SGA + SGMZ(2) + SGMY(2)
        TSGS(2) = SGTZ(2) + SGTY(2) + SGTX(2)
        S1 = TSGT(2)
        TA = TSGS(2)
        Call GOUSEI()
        TSGP(2) = P
        'page 3
        SGTZ(3) = SHEAZ(J) / (-SIP / Math.Cos(X45))
        SGTY(3) = SHEAY(J) / (SIP / Math.Cos(X45))
        SGTX(3) = TORTX(J) / (SJ / DX)
        SGMZ(3) = BENDZ(J) / (-SIZ / (DX * Math.Cos(X45)))
        SGMY(3) = BENDY(J) / (-SIY / (DX * Math.Cos(X45)))
        TSGT(3) = SGA + SGMZ(3) + SGMY(3)
        TSGS(3) = SGTZ(3) + SGTY(3) + SGTX(3)
        S1 = TSGT(3)
        TA = TSGS(3)
        Call GOUSEI()
        TSGP(3) = P
        'page 4
        SGTZ(4) = SHEAZ(J) / (-SIP / Math.Cos(X22))
        SGTY(4) = SHEAY(J) / (SIP / Math.Cos(X67))
        SGTX(4) = TORTX(J) / (SJ / DX)
        SGMZ(4) = BENDZ(J) / (-SIZ / (DX * Math.Cos(X22)))
        SGMY(4) = BENDY(J) / (-SIY / (DX * Math.Cos(X67)))
        TSGT(4) = SGA + SGMZ(4) + SGMY(4)
        TSGS(4) = SGTZ(4) + SGTY(4) + SGTX(4)
        S1 = TSGT(4)
        TA = TSGS(4)
        Call GOUSEI()
        TSGP(4) = P
        'page 5
        SGTZ(5) = SHEAZ(J) / (-SIP)
        SGTX(5) = TORTX(J) / (SJ / DX)
        SGMZ(5) = BENDZ(J) / (-SIZ / DX)
        TSGT(5) = SGA + SGMZ(5)
        TSGS(5) = SGTZ(5) + SGTX(5)
        S1 = TSGT(5)
        TA = TSGS(5)
        Call GOUSEI()
        TSGP(5) = P
        'page 6
        SGTZ(6) = SHEAZ(J) / (-SIP / Math.Cos(X22))
        SGTY(6) = SHEAY(J) / (-SIP / Math.Cos(X67))
        SGTX(6) = TORTX(J) / (SJ / DX)
        SGMZ(6) = BENDZ(J) / (-SIZ / (DX * Math.Cos(X22)))
        SGMY(6) = BENDY(J) / (SIY / (DX * Math.Cos(X67)))
        TSGT(6) = SGA + SGMZ(6) + SGMY(6)
        TSGS(6) = SGTZ(6) + SGTY(6) + SGTX(6)
        S1 = TSGT(6)
        TA = TSGS(6)
        Call GOUSEI()
        TSGP(6) = P
        'page 7
        SGTZ(7) = SHEAZ(J) / (-SIP / Math.Cos(X45))
        SGTY(7) = SHEAY(J) / (-SIP / Math.Cos(X45))
        SGTX(7) = TORTX(J) / (SJ / DX)
        SGMZ(7) = BENDZ(J) / (-SIZ / (DX * Math.Cos(X45)))
        SGMY(7) = BENDY(J) / (SIY / (DX * Math.Cos(X45)))
        TSGT(7) = SGA + SGMZ(7) + SGMY(7)
        TSGS(7) = SGTZ(7) + SGTY(7) + SGTX(7)
        S1 = TSGT(7)
        TA = TSGS(7)
        Call GOUSEI()
        TSGP(7) = P
        'page 8
        SGTZ(8) = SHEAZ(J) / (-SIP / Math.Cos(X67))
        SGTY(8) = SHEAY(J) / (-SIP / Math.Cos(X22))
        SGTX(8) = TORTX(J) / (SJ / DX)
        SGMZ(8) = BENDZ(J) / (-SIZ / (DX * Math.Cos(X67)))
        SGMY(8) = BENDY(J) / (SIY / (DX * Math.Cos(X22)))
        TSGT(8) = SGA + SGMZ(8) + SGMY(8)
        TSGS(8) = SGTZ(8) + SGTY(8) + SGTX(8)
        S1 = TSGT(8)
        TA = TSGS(8)
        Call GOUSEI()
        TSGP(8) = P
        'page 9
        SGTY(9) = SHEAY(J) / (-SIP)
        SGTX(9) = TORTX(J) / (SJ / DX)
        SGMY(9) = BENDY(J) / (SIY / DX)
        TSGT(9) = SGA + SGMY(9)
        TSGS(9) = SGTY(9) + SGTX(9)
        S1 = TSGT(9)
        TA = TSGS(9)
        Call GOUSEI()
        TSGP(9) = P
        'page 10
        SGTZ(10) = SHEAZ(J) / (SIP / Math.Cos(X67))
        SGTY(10) = SHEAY(J) / (-SIP / Math.Cos(X22))
        SGTX(10) = TORTX(J) / (SJ / DX)
        SGMZ(10) = BENDZ(J) / (SIZ / (DX * Math.Cos(X67)))
        SGMY(10) = BENDY(J) / (SIY / (DX * Math.Cos(X22)))
        TSGT(10) = SGA + SGMZ(10) + SGMY(10)
        TSGS(10) = SGTZ(10) + SGTY(10) + SGTX(10)
        S1 = TSGT(10)
        TA = TSGS(10)
        Call GOUSEI()
        TSGP(10) = P
        'page 11
        SGTZ(11) = SHEAZ(J) / (SIP / Math.Cos(X45))
        SGTY(11) = SHEAY(J) / (-SIP / Math.Cos(X45))
        SGTX(11) = TORTX(J) / (SJ / DX)
        SGMZ(11) = BENDZ(J) / (SIZ / (DX * Math.Cos(X45)))
        SGMY(11) = BENDY(J) / (SIY / (DX * Math.Cos(X45)))
        TSGT(11) = SGA + SGMZ(11) + SGMY(11)
        TSGS(11) = SGTZ(11) + SGTY(11) + SGTX(11)
        S1 = TSGT(11)
        TA = TSGS(11)
        Call GOUSEI()
        TSGP(11) = P
        'page 12
        SGTZ(12) = SHEAZ(J) / (SIP / Math.Cos(X22))
        SGTY(12) = SHEAY(J) / (-SIP / Math.Cos(X67))
        SGTX(12) = TORTX(J) / (SJ / DX)
        SGMZ(12) = BENDZ(J) / (SIZ / (DX * Math.Cos(X22)))
        SGMY(12) = BENDY(J) / (SIY / (DX * Math.Cos(X67)))
        TSGT(12) = SGA + SGMZ(12) + SGMY(12)
        TSGS(12) = SGTZ(12) + SGTY(12) + SGTX(12)
        S1 = TSGT(12)
        TA = TSGS(12)
        Call GOUSEI()
        TSGP(12) = P
        'page 13
        SGTZ(13) = SHEAZ(J) / SIP
        SGTX(13) = TORTX(J) / (SJ / DX)
        SGMZ(13) = BENDZ(J) / (SIZ / DX)
        TSGT(13) = SGA + SGMZ(13)
        TSGS(13) = SGTZ(13) + SGTX(13)
        S1 = TSGT(13)
        TA = TSGS(13)
        Call GOUSEI()
        TSGP(13) = P
        'page 14
        SGTZ(14) = SHEAZ(J) / (SIP / Math.Cos(X22))
        SGTY(14) = SHEAY(J) / (SIP / Math.Cos(X67))
        SGTX(14) = TORTX(J) / (SJ / DX)
        SGMZ(14) = BENDZ(J) / (SIZ / (DX * Math.Cos(X22)))
        SGMY(14) = BENDY(J) / (-SIY / (DX * Math.Cos(X67)))
        TSGT(14) = SGA + SGMZ(14) + SGMY(14)
        TSGS(14) = SGTZ(14) + SGTY(14) + SGTX(14)
        S1 = TSGT(14)
        TA = TSGS(14)
        Call GOUSEI()
        TSGP(14) = P
        'page 15
        SGTZ(15) = SHEAZ(J) / (SIP / Math.Cos(X45))
        SGTY(15) = SHEAY(J) / (SIP / Math.Cos(X45))
        SGTX(15) = TORTX(J) / (SJ / DX)
        SGMZ(15) = BENDZ(J) / (SIZ / (DX * Math.Cos(X45)))
        SGMY(15) = BENDY(J) / (-SIY / (DX * Math.Cos(X45)))
        TSGT(15) = SGA + SGMZ(15) + SGMY(15)
        TSGS(15) = SGTZ(15) + SGTY(15) + SGTX(15)
        S1 = TSGT(15)
        TA = TSGS(15)
        Call GOUSEI()
        TSGP(15) = P
        'page 16
        SGTZ(16) = SHEAZ(J) / (SIP / Math.Cos(X67))
        SGTY(16) = SHEAY(J) / (SIP / Math.Cos(X22))
        SGTX(16) = TORTX(J) / (SJ / DX)
        SGMZ(16) = BENDZ(J) / (SIZ / (DX * Math.Cos(X67)))
        SGMY(16) = BENDY(J) / (-SIY / (DX * Math.Cos(X22)))
        TSGT(16) = SGA + SGMZ(16) + SGMY(16)
        TSGS(16) = SGTZ(16) + SGTY(16) + SGTX(16)
        S1 = TSGT(16)
        TA = TSGS(16)
        Call GOUSEI()
        TSGP(16) = P
    End Sub
    '主応力、測地応力計算
    Sub GOUSEI()
        ' KGOUSEI = 0 gives √(σ² + 3τ²); otherwise P is the larger principal stress σ/2 + √(σ² +
        ' 4τ²)/2. For σ = 100 and τ = 50 these are about 132.3 and 120.7.
        If KGOUSEI = 0 Then
            P = Math.Sqrt(S1 ^ 2 + 3 * TA ^ 2)
        Else
            P = 0.5 * S1 + 0.5 * Math.Sqrt(S1 ^ 2 + 4 * TA ^ 2)
        End If
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '閉じるボタン
        Me.Close()
    End Sub
End Class
