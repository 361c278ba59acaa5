' Runs a linear static analysis of a space frame of two-node members, writes the results to text
' files and then shows them in TXTOUT. Button1_Click does the whole job in sequence. It renumbers
' the nodes breadth-first to narrow the band and can add self-weight. It then builds member
' rotations and stiffnesses, assembles and constrains a banded system and solves it. Last it
' derives member forces, section forces, stress ratios, displacements and reactions. Stages pass
' matrices through work files in DR0, so each must run after the stage that writes its input.
' Model arrays are temporarily rewritten in the new numbering and reread from FL0 at the end.
Option Strict Off
Option Explicit On

Partial Public Class KEISAN

    ''' <summary>
    ''' Builds the designer controls through InitializeComponent before any handler touches them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Shows the model title and the current time, clears the status box and puts focus on the
    ''' calculate button.
    ''' </summary>
    Private Sub KEISAN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = TITLEX
        TextBox2.Text = TimeString
        TextBox3.Text = ""

        Button1.Focus()   '2007/03/20

    End Sub

    ''' <summary>
    ''' Performs the entire analysis in one pass. Before TXTOUT is shown, KEYWORD is 0 when
    ''' numbering and loads were left as entered, 1 when they were rewritten in new numbering and
    ''' later restored, and 4 when any displacement component exceeds 10000 in size.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Names on a Dim line without an As clause are Object and depend on Option Strict Off for
        ' late-bound arithmetic; names sharing one As clause all take that type.
        Dim DUM, DUM2
        Dim ELEN, SLEND, FCA, BLOAD As Double
        Dim FBA, FYLD, SFAC As Single
        Dim FBY, FBZ
        Dim BFMAX, BMMAX
        Dim IBLK, IDOF, IEV, JEV, KEV, IK, ISTART, INODE, JNODE, ICOL, ICUT, IDF
        Dim NODE, JFROM, JTO, ILD, INA, INB
        Dim MAXFRONT, NCUT, NCOUNT, IEL, MBAND0, FTOTAL, DTOTAL, BKLEN
        Dim CWLEN, AREA, RADG, AIY, AIZ, AJT, EMOD, GMOD As Double
        Dim DIVR
        Dim ELEN2, ELEN3, SLRAT, CUTL, XPOS, EAL, EIY, EIZ, GJL, SLLIM As Double
        Dim VECW() As Double
        Dim EDIS(), GVEC(), ELOAD() As Double
        Dim RSHZ, RSHY As Double
        Dim ESTIF(,) As Double
        Dim TMP1, TMP2, SAFE As Double
        Dim MBAND
        Dim FLEST, IFIX, GUNIT, FLGRA
        Dim FRM As TXTOUT
        Dim FLREN, FLCOD, FLTST, FLWRK
        Dim SGN, KEYW
        Dim IROW, IEROW, IBASE, ICOLG, IADR, IECOL, JBASE As Integer
        Dim NDIV, BANDO, ICODE, KROW, KPOS, IFR, IEND, IGV, IEQ, IDIAG, IPOS1, IPOS2
        Dim KD, NODEB, KP, KPOS2, NODEA, IGW, IROW1, IROW2, IOFS
        Dim KADR, LK, KADR2, NSIZE As Long
        Dim NCONN(), NEWNO(), NORD(), JLNODS(), IFREE(), JCONN(), IQUE(), OLDNO() As Integer
        Dim NOD1, NOD2, MATNO As Integer
        Dim NCN, NEXTN, TMPA, ISWAP, NODEC, JS, NBW, JE, NCC
        Dim MBMIN, MBCUR, IF5, ILNODS, MBANDW, IDIFF, IOFF, NTDOF1, IDIF
        Dim QZ1, QY1, QZ2, QY2, QRZ, QRY, QZX, QYX As Double
        Dim RATC, RATBY, RATBZ As Double
        Dim FACT() As Double
        Dim TRMAT(,,) As Double
        Dim TMATX(,) As Double
        Dim GLOAD(), GSTIF() As Double
        Dim STRW(,) As String
        Dim WUNIT, WLOAD
        Dim ESTK(,) As Double
        Dim XZC, XYC As Double
        Dim X1, X2, Y1, Y2, Z1, Z2
        Dim REFPT(,) As Double
        Dim ELNXT, NDNXT, ELPRV
        Dim ZY, ZZ As Double

        KEYWORD = 0
        With TextBox2
            .Text = TimeString
            .Refresh()
        End With
        With TextBox3
            .Text = " 計 算 中！"
            .Refresh()
        End With

        ' Result files go to DR1, set to the same folder as DR0, named after TITLEX with their own
        ' extensions; RENUMBER.DTA and the work files TRCOOD, ESTIFF, WORK and TSTIF use fixed
        ' names in DR0, so a second run overwrites them.
        DR1 = DR0
        FLREN = DR0 + "RENUMBER.DTA"
        FL1 = DR1 + TITLEX + ".ENF"
        FL2 = DR1 + TITLEX + ".INF"
        FL3 = DR1 + TITLEX + ".SGM"
        FL4 = DR1 + TITLEX + ".HNI"
        FL5 = DR1 + TITLEX + ".BOF"
        FLGRA = DR1 + TITLEX + ".GRA"

        FLCOD = DR0 + "TRCOOD"
        FLEST = DR0 + "ESTIFF"
        FLWRK = DR0 + "WORK"
        FLTST = DR0 + "TSTIF"

        ReDim GVEC(3)
        ReDim VECW(4)
        ReDim IFREE(NPOIN)
        ReDim NCONN(NPOIN)
        ReDim NEWNO(NPOIN)
        ReDim IQUE(NPOIN)
        ReDim NORD(NPOIN)
        ReDim OLDNO(NPOIN)
        ReDim REFPT(NELEM, 3)

        'REORDERING
        For IPOIN = 1 To NPOIN
            ' Collects the nodes that no member uses into IFREE, in ascending order, and counts
            ' them in NCOUNT. Any node found at either end of a member jumps to 1010 and is not
            ' counted. The search below skips these nodes, and a successful renumbering drops them
            ' from the model.
            For J = 1 To NELEM
                If LNODS(J, 1) = IPOIN Or LNODS(J, 2) = IPOIN Then GoTo 1010
            Next J
            NCOUNT = NCOUNT + 1
            IFREE(NCOUNT) = IPOIN
1010:
        Next IPOIN

        ' MBAND0 is the band of the input numbering, the largest node-number gap across one
        ' member; members 3-7 and 7-4 give 4. A new numbering is used only if its band is smaller.
        For I = 1 To NELEM
            IDIF = Math.Abs(LNODS(I, 1) - LNODS(I, 2))
            If MBAND0 < IDIF Then MBAND0 = IDIF
        Next I

        '節点に通じている節点数の最大を求める
        For I = 1 To NPOIN
            ' MAXFRONT is the largest number of members meeting at one node. A node cannot have
            ' more distinct neighbours than members, so it sizes each node's slot block in JCONN.
            L = 0
            For J = 1 To NELEM
                If I = LNODS(J, 1) Or I = LNODS(J, 2) Then L = L + 1
            Next J
            If MAXFRONT < L Then MAXFRONT = L
        Next I

        IF5 = 2
        ILNODS = NELEM * IF5
        ReDim JLNODS(ILNODS)
        ILNODS = NPOIN * MAXFRONT
        ReDim JCONN(ILNODS)

        For J = 1 To NELEM
            For I = 1 To IF5
                JJ = NELEM * (I - 1) + J
                JLNODS(JJ) = LNODS(J, I)
            Next I
        Next J

        BANDO = NPOIN
        ' Builds each node's neighbour list: node A's slots start at (A-1)*MAXFRONT, and NCONN(A)
        ' counts the filled ones. A neighbour already listed jumps to 1020, so repeated members
        ' add no duplicates, and a zero end node is ignored. BANDO starts at NPOIN and becomes the
        ' first bound MBMIN for the search.
        For J = 1 To NELEM
            For I = 1 To IF5
                NODEA = JLNODS(NELEM * (I - 1) + J)
                If NODEA = 0 Then GoTo 1040
                IOFS = (NODEA - 1) * MAXFRONT
                For II = 1 To IF5
                    If II <> I Then
                        NODEB = JLNODS(NELEM * (II - 1) + J)
                        If NODEB = 0 Then GoTo 1030
                        NCC = NCONN(NODEA)
                        If NCC <> 0 Then
                            For IK = 1 To NCC
                                If JCONN(IOFS + IK) = NODEB Then GoTo 1020
                            Next IK
                        End If
                        NCONN(NODEA) = NCONN(NODEA) + 1
                        JCONN(IOFS + NCONN(NODEA)) = NODEB
                        If Math.Abs(NODEA - NODEB) > BANDO Then
                            BANDO = Math.Abs(NODEA - NODEB)
                        End If
                    End If
1020:
                Next II
1030:
            Next I
1040:
        Next J

        ' Tries each node as a breadth-first starting point and keeps the numbering with the
        ' smallest band. Free nodes are skipped by advancing IFR along the sorted IFREE list. A
        ' node's new number is the position at which it enters the queue IQUE; NORD holds it, with
        ' 0 meaning not yet reached.
        MBMIN = BANDO
        IFR = 1
        For ISTART = 1 To NPOIN
            If IFREE(IFR) = ISTART Then
                IFR = IFR + 1
            Else
                For J = 1 To NPOIN
                    NORD(J) = 0
                    IQUE(J) = 0
                Next J
                MBCUR = 0
                I = 1
                IQUE(1) = ISTART
                NORD(ISTART) = 1
                K = 1
1050:
                NCN = NCONN(IQUE(I))
                If NCN <> 0 Then
                    IOFS = (IQUE(I) - 1) * MAXFRONT
                    For JJ = 1 To NCN
                        NEXTN = JCONN(IOFS + JJ)
                        If Not (NORD(NEXTN) > 0) Then
                            K = K + 1
                            IQUE(K) = NEXTN
                            NORD(NEXTN) = K
                            IDIFF = Math.Abs(I - K)
                            If IDIFF >= MBMIN Then GoTo 1070
                            If IDIFF > MBCUR Then MBCUR = IDIFF
                        End If
                    Next JJ
                    ' Once all NPOIN nodes are numbered the search ends early.
                    If K = NPOIN Then GoTo 1060
                End If
                I = I + 1
                If I <= NPOIN Then GoTo 1050
1060:
                ' Only a start whose gaps all stayed below MBMIN reaches here, so its band MBCUR
                ' becomes the new best and NORD becomes the candidate NEWNO.
                MBMIN = MBCUR
                For J = 1 To NPOIN
                    NEWNO(J) = NORD(J)
                Next J
            End If
1070:
        Next ISTART

        ' Nodes still numbered 0 are either free or unreachable from the winning start. More zeros
        ' than free nodes means the frame is not one connected piece. In that case MBAND falls
        ' back to MBAND0, which makes the test below keep the input numbering.
        MBAND = MBMIN
        KK = 0
        For I = 1 To NPOIN
            If NEWNO(I) = 0 Then KK = KK + 1
        Next I
        If KK > NCOUNT Then
            MsgBox("KK=" & KK & " > NKPOI=" & NCOUNT & vbCrLf & "一体の連成構造物ではありません" & vbCrLf & "　  リナンバリングは不可能です", MsgBoxStyle.OkOnly)
            MBAND = MBAND0
        End If

        ' RENUMBER.DTA lists the new number of each input node, one per line, then NCOUNT and the
        ' free node numbers. Without a gain, the identity is written and NCOUNT is set to 0, so
        ' free nodes stay in the model. OLDNO inverts NEWNO for the reaction output.
        FileOpen(1, FLREN, OpenMode.Output)
        If MBAND < MBAND0 Then
            For I = 1 To NPOIN
                PrintLine(1, NEWNO(I))
                OLDNO(NEWNO(I)) = I
            Next I
        Else
            For I = 1 To NPOIN
                PrintLine(1, I)
                NEWNO(I) = I
                OLDNO(I) = I
            Next I
            NCOUNT = 0
        End If
        Print(1, NCOUNT)
        For I = 1 To NCOUNT
            Print(1, IFREE(I))
        Next I
        FileClose(1)

        ' With self-weight any node or member may carry load, so the load tables are resized to
        ' one row per node and per member before they are refilled from FL0.
        If GRAVI <> 0 Then
            ReDim LFORC(NPOIN)
            ReDim FORCE(NPOIN, 6)
            ReDim LLOAD(NELEM)
            ReDim VLOAD(NELEM, 4)
            ReDim HLOAD(NELEM, 2)
        End If

        ' Runs when the numbering changed or self-weight is on. It rereads geometry, connectivity,
        ' supports and loads from FL0 in the new node numbers, with NPOIN reduced by the free
        ' nodes. After MJ the header holds ten values, and each member record has 21 values after
        ' its number and end nodes; the skips must match that layout.
        If Not (MBAND >= MBAND0 And GRAVI = 0) Then
            NPOIN = NPOIN - NCOUNT
            FileOpen(1, FL0, OpenMode.Input)
            Input(1, MJ)
            For I = 1 To 10
                Input(1, DUM)
            Next I
            For I = 1 To NPOIN + NCOUNT
                Input(1, DUM)
                For J = 1 To NDIME
                    ' Free nodes have NEWNO 0, so their coordinates land in row 0 and fall outside
                    ' the numbered model.
                    Input(1, COORD(NEWNO(I), J))
                Next J
            Next I
            For I = 1 To NELEM
                Input(1, K)
                Input(1, INA)
                Input(1, INB)
                For J = 1 To 21
                    Input(1, DUM)
                Next J
                LNODS(K, 1) = NEWNO(INA)
                LNODS(K, 2) = NEWNO(INB)
            Next I
            For I = 1 To NBOUN
                Input(1, L)
                Input(1, FIXED(I))
                LBOUN(I) = NEWNO(L)
                For J = 1 To NDOFS
                    Input(1, DUM)
                Next J
            Next I
            ' With self-weight, LFORC and LLOAD become identity lists, so FORCE and VLOAD rows are
            ' indexed directly by new node and member number and computed weight can be added in
            ' place. Without it, only LFORC is translated and the FORCE rows stay as loaded.
            If GRAVI <> 0 Then
                For I = 1 To NPOIN
                    LFORC(I) = I
                Next I
            End If
            If NFORC <> 0 Then
                For I = 1 To NFORC
                    Input(1, L)
                    If GRAVI = 0 Then LFORC(I) = NEWNO(L)
                    For J = 1 To NDOFS
                        Input(1, DUM)
                        If GRAVI <> 0 Then FORCE(NEWNO(L), J) = CSng(DUM)
                    Next J
                Next I
            End If
            If GRAVI <> 0 Then
                For I = 1 To NELEM
                    LLOAD(I) = I
                Next I
            End If
            ' Each load record carries four intensities for VLOAD and then two values for HLOAD.
            If NLOAD <> 0 Then
                For I = 1 To NLOAD
                    Input(1, L)
                    For J = 1 To 4
                        Input(1, DUM)
                        If GRAVI <> 0 Then VLOAD(L, J) = CSng(DUM)
                    Next J
                    Input(1, DUM)
                    Input(1, DUM2)
                    If GRAVI <> 0 Then
                        HLOAD(L, 1) = CInt(DUM)
                        HLOAD(L, 2) = CInt(DUM2)
                    End If
                Next I
            End If
            ' From here on every node and member counts as a load entry; KEYWORD 1 marks that the
            ' model arrays were rewritten and must be restored.
            If GRAVI <> 0 Then
                NFORC = NPOIN
                NLOAD = NELEM
            End If
            FileClose(1)
            KEYWORD = 1
        End If

        ' REFPT fixes each member's orientation: its first end node shifted by the YCODP offset.
        ' It is taken after any renumbering, so it uses the current coordinates.
        For I = 1 To NELEM
            K = LNODS(I, 1)
            For J = 1 To NDIME
                REFPT(I, J) = COORD(K, J) + YCODP(I, J)
            Next J
        Next I

        ' For each member with WGRAV 0, the weight per length WUNIT is PROPS column 3 times column
        ' 13. If the member's local w or v axis lies along the gravity axis, the weight becomes a
        ' uniform member load in that local direction. Otherwise half of WUNIT times the length
        ' goes to each end node along the gravity axis.
        If GRAVI <> 0 Then
            ReDim STRW(NELEM, 2)
            ReDim TRMAT(NELEM, 3, 3)
            For IELEM = 1 To NELEM
                If WGRAV(IELEM) = 0 Then
                    JJ = LMATS(IELEM)
                    DUM = PROPS(JJ, 3)
                    WUNIT = DUM * PROPS(JJ, 13)
                    NOD1 = LNODS(IELEM, 1)
                    NOD2 = LNODS(IELEM, 2)
                    X1 = COORD(NOD1, 1)
                    Y1 = COORD(NOD1, 2)
                    Z1 = COORD(NOD1, 3)
                    X2 = COORD(NOD2, 1)
                    Y2 = COORD(NOD2, 2)
                    Z2 = COORD(NOD2, 3)
                    ELEN = Math.Sqrt((X2 - X1) ^ 2 + (Y2 - Y1) ^ 2 + (Z2 - Z1) ^ 2)
                    BUZAIL(IELEM) = CSng(ELEN)
                    If ELEN <> 0 Then
                        ' Local axes are built as in the TRCOOD stage below: u runs along the
                        ' member, w is u crossed with the offset and normalised, and v is w
                        ' crossed with u. Here they are stored as the columns of TRMAT.
                        CU(1) = (X2 - X1) / ELEN
                        CU(2) = (Y2 - Y1) / ELEN
                        CU(3) = (Z2 - Z1) / ELEN
                        For I = 1 To 3
                            CC(I) = YCODP(IELEM, I)
                        Next I
                        CW(1) = CU(2) * CC(3) - CU(3) * CC(2)
                        CW(2) = CU(3) * CC(1) - CU(1) * CC(3)
                        CW(3) = CU(1) * CC(2) - CU(2) * CC(1)
                        CWLEN = Math.Sqrt(CW(1) ^ 2 + CW(2) ^ 2 + CW(3) ^ 2)
                        For I = 1 To NDIME
                            CW(I) = CW(I) / CWLEN
                        Next I
                        CV(1) = CW(2) * CU(3) - CW(3) * CU(2)
                        CV(2) = CW(3) * CU(1) - CW(1) * CU(3)
                        CV(3) = CW(1) * CU(2) - CW(2) * CU(1)
                        For I = 1 To NDIME
                            TRMAT(IELEM, I, 1) = CU(I)
                            TRMAT(IELEM, I, 2) = CV(I)
                            TRMAT(IELEM, I, 3) = CW(I)
                        Next I
                    End If
                    ' K is the global axis of gravity, from 1 to 3, and the sign of HGRAV gives
                    ' its sense.
                    K = Math.Abs(HGRAV)
                    WLOAD = 0
                    ' Pass LK=0 sets GVEC to local w and writes VLOAD columns 1-2; pass LK=1 uses
                    ' local v and columns 3-4. VECW is that axis in global components. A gravity
                    ' component between 0.999 and 1.001 in size counts as aligned. A pass applies
                    ' only when PROPS column 4 or 5 is nonzero.
                    For LK = 0 To 1
                        GUNIT = 1
                        GVEC(3 - LK) = GUNIT
                        GVEC(2 + LK) = 0
                        For I = 1 To 3
                            VECW(I) = 0
                            For J = 2 To 3
                                VECW(I) = VECW(I) + TRMAT(IELEM, I, J) * GVEC(J)
                            Next J
                        Next I
                        If PROPS(JJ, LK + 4) <> 0 Then
                            ' Example: HGRAV -3 with local w pointing along +Z gives VECW(3)=1, so
                            ' WLOAD becomes -WUNIT. The negative HGRAV leaves it unchanged, giving
                            ' a load toward -Z. HLOAD records HGRAV for that direction.
                            If Math.Abs(VECW(K)) > 0.999 And Math.Abs(VECW(K)) < 1.001 Then
                                WLOAD = WUNIT
                                If VECW(K) > 0 Then WLOAD = -WUNIT
                                If HGRAV > 0 Then WLOAD = -WLOAD
                                VLOAD(IELEM, LK * 2 + 1) = VLOAD(IELEM, LK * 2 + 1) + WLOAD
                                VLOAD(IELEM, LK * 2 + 2) = VLOAD(IELEM, LK * 2 + 2) + WLOAD
                                HLOAD(IELEM, LK + 1) = HGRAV
                            End If
                        End If
                    Next LK
                    ' No aligned axis, or a zero WUNIT, leaves WLOAD at 0 and the weight is lumped
                    ' instead: WUNIT 2 on a member of length 3 puts 3 on each end node, negated
                    ' when HGRAV is negative.
                    If WLOAD = 0 Then
                        WLOAD = WUNIT * ELEN / 2
                        If HGRAV < 0 Then WLOAD = -WLOAD
                        FORCE(NOD1, K) = FORCE(NOD1, K) + WLOAD
                        FORCE(NOD2, K) = FORCE(NOD2, K) + WLOAD
                    End If
                End If
            Next IELEM

            ' The GRA file records the loads including self-weight. FTOTAL sums the nodal
            ' components along the gravity axis. DTOTAL adds |q| times half the length for each of
            ' the four VLOAD columns, which for a pair q1, q2 is the trapezoid total: q1=q2=2 on
            ' length 3 gives 6.
            FileOpen(1, FLGRA, OpenMode.Output)
            PrintLine(1, Format(Now, "yyyy/MM/dd"))
            PrintLine(1, "ﾌｧｲﾙ名 = ", TITLEX)
            ' Writes the gravity axis as a single character, with a minus sign in front when HGRAV
            ' is negative.
            II = Math.Abs(HGRAV) + 87
            MJ = Chr(II)
            SGN = "+"
            If HGRAV < 0 Then
                SGN = "-"
                MJ = SGN + MJ
            End If
            PrintLine(1, "自重方向 =", MJ)
            PrintLine(1, "自重を含む節点荷重")
            PrintLine(1, "No,", "X", "Y", "Z", "XR", "YR", "ZR")
            For I = 1 To NFORC
                Print(1, I)
                For J = 1 To 6
                    Print(1, FORCE(NEWNO(I), J))
                Next J
                FTOTAL = FTOTAL + FORCE(NEWNO(I), Math.Abs(HGRAV))
                PrintLine(1, SPC(0))
            Next I
            PrintLine(1, SPC(0))
            Print(1, "自重方向TOTAL=")
            PrintLine(1, FTOTAL)
            PrintLine(1, SPC(0))
            PrintLine(1, "自重を含む分布荷重")
            PrintLine(1, "No,", "Y=0,N=1", "y0", "y1", "z0", "z1")
            For I = 1 To NLOAD
                IELEM = LLOAD(I)
                Print(1, IELEM)
                Print(1, WGRAV(IELEM))
                For J = 1 To 4
                    Print(1, VLOAD(IELEM, J))
                    DTOTAL = DTOTAL + Math.Abs(VLOAD(IELEM, J)) * BUZAIL(IELEM) / 2
                Next J
                PrintLine(1, SPC(0))
            Next I
            PrintLine(1, SPC(0))
            PrintLine(1, "分布TOTAL=", DTOTAL, "ABS(VLOAD(*,*)･･･")
            FileClose(1)
        End If

        ' MBANDW is the half band in equations, diagonal included: node band plus one, times
        ' NDOFS. GSTIF keeps only the upper band, stored diagonal by diagonal; diagonal KD holds
        ' NTDOF-KD entries, giving NSIZE in all. For example, NTDOF 12 and MBANDW 6 give 72 - 15 =
        ' 57, which Label5 shows.
        NTDOF = NPOIN * NDOFS
        NEDOF = NNODP * NDOFS
        MBANDW = (MBAND + 1) * NDOFS
        NTDOF = NPOIN * NDOFS
        NSIZE = MBANDW * NTDOF - MBANDW * (MBANDW - 1) / 2
        Label5.Text = CStr(NSIZE)

        ReDim TMATX(NEDOF, NEDOF)
        ReDim ESTIF(NEDOF, NEDOF)
        ReDim ESTK(NEDOF, NEDOF)
        ReDim ELOAD(NEDOF)
        ReDim EFORC(NEDOF)
        ReDim EDIS(NEDOF)
        ReDim GLOAD(NTDOF)
        ' ASDIS is sized for the input node count because the final reload indexes it by input
        ' node number.
        ReDim ASDIS((NPOIN + NCOUNT) * NDOFS)
        ReDim FACT(NTDOF)
        ReDim GSTIF(NSIZE)
        ' Section arrays hold one entry per cut station, so MCUTN must cover the largest station
        ' count of any member.
        ReDim XPOSI(MCUTN)
        ReDim AXIAL(MCUTN)
        ReDim SHEAY(MCUTN)
        ReDim SHEAZ(MCUTN)
        ReDim BENDY(MCUTN)
        ReDim BENDZ(MCUTN)
        ReDim TORTX(MCUTN)
        ReDim SIGMAC(MCUTN)
        ReDim SGMABY(MCUTN)
        ReDim SGMABZ(MCUTN)
        ReDim TOTALSGM(MCUTN)
        ReDim BFORC(NBOUN, NDOFS)

        ' Label6 gains one symbol per finished stage as a progress display.
        With Label6
            .Text = "→"
            .Refresh()
        End With

        ' TRCOOD receives, per member, its length and the 3x3 rotation whose rows are the local u,
        ' v, w axes in global components. A member with a zero end node, no material or zero
        ' length gets a zero rotation, and later stages test the same conditions to skip it.
        FileOpen(1, FLCOD, OpenMode.Output)
        For IELEM = 1 To NELEM
            NOD1 = LNODS(IELEM, 1)
            NOD2 = LNODS(IELEM, 2)
            X1 = COORD(NOD1, 1)
            Y1 = COORD(NOD1, 2)
            Z1 = COORD(NOD1, 3)
            X2 = COORD(NOD2, 1)
            Y2 = COORD(NOD2, 2)
            Z2 = COORD(NOD2, 3)
            ELEN = Math.Sqrt((X2 - X1) ^ 2 + (Y2 - Y1) ^ 2 + (Z2 - Z1) ^ 2)
            BUZAIL(IELEM) = CSng(ELEN)
            MATNO = LMATS(IELEM)
            If NOD1 = 0 Or NOD2 = 0 Or MATNO = 0 Or ELEN = 0 Then
                For I = 1 To 3
                    For J = 1 To 3
                        TMATX(I, J) = 0
                    Next J
                Next I
            Else
                CU(1) = (X2 - X1) / ELEN
                CU(2) = (Y2 - Y1) / ELEN
                CU(3) = (Z2 - Z1) / ELEN
                For IDIME = 1 To NDIME
                    ' CC is the offset from the first end node to REFPT. Since w = u x CC and v =
                    ' w x u, v is the part of the offset perpendicular to the member, so the
                    ' offset lies in the local u-v plane on the +v side.
                    CC(IDIME) = REFPT(IELEM, IDIME) - COORD(NOD1, IDIME)
                Next IDIME
                CW(1) = CU(2) * CC(3) - CU(3) * CC(2)
                CW(2) = CU(3) * CC(1) - CU(1) * CC(3)
                CW(3) = CU(1) * CC(2) - CU(2) * CC(1)
                CWLEN = Math.Sqrt(CW(1) ^ 2 + CW(2) ^ 2 + CW(3) ^ 2)
                For IDIME = 1 To NDIME
                    CW(IDIME) = CW(IDIME) / CWLEN
                Next IDIME
                CV(1) = CW(2) * CU(3) - CW(3) * CU(2)
                CV(2) = CW(3) * CU(1) - CW(1) * CU(3)
                CV(3) = CW(1) * CU(2) - CW(2) * CU(1)
                For IDIME = 1 To NDIME
                    TMATX(1, IDIME) = CU(IDIME)
                    TMATX(2, IDIME) = CV(IDIME)
                    TMATX(3, IDIME) = CW(IDIME)
                Next IDIME
            End If
            Print(1, IELEM)
            Print(1, ELEN)
            For IDIME = 1 To NDIME
                For JDIME = 1 To NDIME
                    Print(1, TMATX(IDIME, JDIME))
                Next JDIME
            Next IDIME
            PrintLine(1, SPC(0))
        Next IELEM
        FileClose(1)

        With Label6
            .Text = "→→"
            .Refresh()
        End With

        ' Reads the rotations back and forms each member stiffness. The local DOF order per end is
        ' axial, shear along v, shear along w, twist, rotation about v, then rotation about w; end
        ' 1 takes DOFs 1-6 and end 2 takes 7-12.
        FileOpen(1, FLCOD, OpenMode.Input)
        FileOpen(2, FLEST, OpenMode.Output)
        FileOpen(3, FLWRK, OpenMode.Output)
        For IELEM = 1 To NELEM
            IMATS = LMATS(IELEM)
            EMOD = PROPS(IMATS, 1)
            GMOD = PROPS(IMATS, 2)
            AREA = PROPS(IMATS, 3)
            AIY = PROPS(IMATS, 4)
            AIZ = PROPS(IMATS, 5)
            AJT = PROPS(IMATS, 6)
            Input(1, IEL)
            Input(1, ELEN)
            For IDIME = 1 To NDIME
                For JDIME = 1 To NDIME
                    Input(1, TMATX(IDIME, JDIME))
                Next JDIME
            Next IDIME
            NOD1 = LNODS(IELEM, 1)
            NOD2 = LNODS(IELEM, 2)
            ' An absent member still writes a full record of zeros to both files, so the readers
            ' below stay in step record by record.
            If NOD1 = 0 Or NOD2 = 0 Or IMATS = 0 Or ELEN = 0 Then
                Print(3, IELEM, ZERO)
                Print(2, IELEM)
                For I = 1 To NEDOF
                    For J = 1 To NEDOF
                        Print(3, ZERO)
                        ' ESTIFF holds the upper triangle only, as it is read back below.
                        If J >= I Then Print(2, ZERO)
                    Next J
                Next I
                PrintLine(3, SPC(0))
                PrintLine(2, SPC(0))
            Else
                ' Copies the 3x3 rotation down the diagonal of the 12x12 TMATX, so forces and
                ' moments at both ends are rotated.
                For IBLK = 1 To 3
                    IOFF = IBLK * 3
                    For IDIME = 1 To NDIME
                        For JDIME = 1 To NDIME
                            TMATX(IDIME + IOFF, JDIME + IOFF) = TMATX(IDIME, JDIME)
                        Next JDIME
                    Next IDIME
                Next IBLK
                ' Only the lower triangle of the local stiffness is set here and it is mirrored
                ' after the releases. EIZ governs bending in the local u-v plane (DOFs 2, 6, 8,
                ' 12) and EIY the u-w plane (DOFs 3, 5, 9, 11).
                EAL = EMOD * AREA / ELEN
                EIZ = EMOD * AIZ
                EIY = EMOD * AIY
                GJL = GMOD * AJT / ELEN
                ELEN2 = ELEN * ELEN
                ELEN3 = ELEN2 * ELEN
                ' Re-creating ESTIF zeros it, so every entry not set below is 0 for this member
                ' rather than left from the previous one.
                ReDim ESTIF(NEDOF, NEDOF)
                ESTIF(1, 1) = EAL
                ESTIF(2, 2) = 12 * EIZ / ELEN3
                ESTIF(3, 3) = 12 * EIY / ELEN3
                ESTIF(4, 4) = GJL
                ESTIF(5, 3) = -6 * EIY / ELEN2
                ESTIF(5, 5) = 4 * EIY / ELEN
                ESTIF(6, 2) = 6 * EIZ / ELEN2
                ESTIF(6, 6) = 4 * EIZ / ELEN
                ESTIF(7, 1) = -EAL
                ESTIF(7, 7) = EAL
                ESTIF(8, 2) = -12 * EIZ / ELEN3
                ESTIF(8, 6) = -6 * EIZ / ELEN2
                ESTIF(8, 8) = 12 * EIZ / ELEN3
                ESTIF(9, 3) = -12 * EIY / ELEN3
                ESTIF(9, 5) = 6 * EIY / ELEN2
                ESTIF(9, 9) = 12 * EIY / ELEN3
                ESTIF(10, 4) = -GJL
                ESTIF(10, 10) = GJL
                ESTIF(11, 3) = -6 * EIY / ELEN2
                ESTIF(11, 5) = 2 * EIY / ELEN
                ESTIF(11, 9) = 6 * EIY / ELEN2
                ESTIF(11, 11) = 4 * EIY / ELEN
                ESTIF(12, 2) = 6 * EIZ / ELEN2
                ESTIF(12, 6) = 2 * EIZ / ELEN
                ESTIF(12, 8) = -6 * EIZ / ELEN2
                ESTIF(12, 12) = 4 * EIZ / ELEN
                ' LCODE(IELEM, n) = 1 releases local DOF n: zeroing its row and column stops the
                ' member from carrying anything through that DOF.
                If LCODE(IELEM, 1) = 1 Then
                    For I = 1 To 12
                        ESTIF(1, I) = 0
                        ESTIF(I, 1) = 0
                    Next I
                End If
                If LCODE(IELEM, 2) = 1 Then
                    For I = 1 To 12
                        ESTIF(2, I) = 0
                        ESTIF(I, 2) = 0
                    Next I
                End If
                If LCODE(IELEM, 3) = 1 Then
                    For I = 1 To 12
                        ESTIF(3, I) = 0
                        ESTIF(I, 3) = 0
                    Next I
                End If
                If LCODE(IELEM, 4) = 1 Then
                    For I = 1 To 12
                        ESTIF(4, I) = 0
                        ESTIF(I, 4) = 0
                    Next I
                End If
                ' Releasing a rotation turns the bending in that plane into the 3EI form for one
                ' pinned end, before its row and column are removed. Released at both ends, the
                ' member keeps no bending in that plane.
                If LCODE(IELEM, 5) = 1 Then
                    ESTIF(3, 3) = 3 * EIY / ELEN3
                    ESTIF(9, 3) = -3 * EIY / ELEN3
                    ESTIF(9, 9) = 3 * EIY / ELEN3
                    ESTIF(11, 3) = -3 * EIY / ELEN2
                    ESTIF(11, 9) = 3 * EIY / ELEN2
                    ESTIF(11, 11) = 3 * EIY / ELEN
                    For I = 1 To 12
                        ESTIF(5, I) = 0
                        ESTIF(I, 5) = 0
                    Next I
                End If
                If LCODE(IELEM, 6) = 1 Then
                    ESTIF(2, 2) = 3 * EIZ / ELEN3
                    ESTIF(8, 2) = -3 * EIZ / ELEN3
                    ESTIF(8, 8) = 3 * EIZ / ELEN3
                    ESTIF(12, 2) = 3 * EIZ / ELEN2
                    ESTIF(12, 8) = -3 * EIZ / ELEN2
                    ESTIF(12, 12) = 3 * EIZ / ELEN
                    For I = 1 To 12
                        ESTIF(6, I) = 0
                        ESTIF(I, 6) = 0
                    Next I
                End If
                If LCODE(IELEM, 7) = 1 Then
                    For I = 1 To 12
                        ESTIF(7, I) = 0
                        ESTIF(I, 7) = 0
                    Next I
                End If
                If LCODE(IELEM, 8) = 1 Then
                    For I = 1 To 12
                        ESTIF(8, I) = 0
                        ESTIF(I, 8) = 0
                    Next I
                End If
                If LCODE(IELEM, 9) = 1 Then
                    For I = 1 To 12
                        ESTIF(9, I) = 0
                        ESTIF(I, 9) = 0
                    Next I
                End If
                If LCODE(IELEM, 10) = 1 Then
                    For I = 1 To 12
                        ESTIF(10, I) = 0
                        ESTIF(I, 10) = 0
                    Next I
                End If
                If LCODE(IELEM, 11) = 1 Then
                    If LCODE(IELEM, 5) = 1 Then EIY = 0
                    ESTIF(3, 3) = 3 * EIY / ELEN3
                    ESTIF(5, 3) = -3 * EIY / ELEN2
                    ESTIF(5, 5) = 3 * EIY / ELEN
                    ESTIF(9, 3) = -3 * EIY / ELEN3
                    ESTIF(9, 5) = 3 * EIY / ELEN2
                    ESTIF(9, 9) = 3 * EIY / ELEN3
                    For I = 1 To 12
                        ESTIF(11, I) = 0
                        ESTIF(I, 11) = 0
                    Next I
                End If
                If LCODE(IELEM, 12) = 1 Then
                    If LCODE(IELEM, 6) = 1 Then EIZ = 0
                    ESTIF(2, 2) = 3 * EIZ / ELEN3
                    ESTIF(6, 2) = 3 * EIZ / ELEN2
                    ESTIF(6, 6) = 3 * EIZ / ELEN
                    ESTIF(8, 2) = -3 * EIZ / ELEN3
                    ESTIF(8, 6) = -3 * EIZ / ELEN2
                    ESTIF(8, 8) = 3 * EIZ / ELEN3
                    For I = 1 To 12
                        ESTIF(12, I) = 0
                        ESTIF(I, 12) = 0
                    Next I
                End If
                ' Copies the lower triangle into the upper, making ESTIF symmetric for the two
                ' products below.
                For IEV = 1 To NEDOF
                    For JEV = IEV To NEDOF
                        ESTIF(IEV, JEV) = ESTIF(JEV, IEV)
                    Next JEV
                Next IEV
                ' WORK receives ESTK = k T, the local stiffness times the rotation; multiplying it
                ' later by the member's global end displacements gives member-end forces in local
                ' axes.
                Print(3, IELEM, ELEN)
                For IEV = 1 To NEDOF
                    For JEV = 1 To NEDOF
                        ESTK(IEV, JEV) = 0
                        For KEV = 1 To NEDOF
                            TMP1 = ESTIF(IEV, KEV) * TMATX(KEV, JEV)
                            ESTK(IEV, JEV) = ESTK(IEV, JEV) + TMP1
                        Next KEV
                        Print(3, ESTK(IEV, JEV))
                    Next JEV
                Next IEV
                PrintLine(3, SPC(0))
                ' ESTIF becomes T^T k T, the member stiffness in global axes, and only its upper
                ' triangle, row by row, goes to ESTIFF.
                For IEV = 1 To NEDOF
                    For JEV = 1 To NEDOF
                        ESTIF(IEV, JEV) = 0
                        For KEV = 1 To NEDOF
                            TMP2 = TMATX(KEV, IEV) * ESTK(KEV, JEV)
                            ESTIF(IEV, JEV) = ESTIF(IEV, JEV) + TMP2
                        Next KEV
                    Next JEV
                Next IEV
                Print(2, IELEM)
                For IEV = 1 To NEDOF
                    For JEV = IEV To NEDOF
                        Print(2, ESTIF(IEV, JEV))
                    Next JEV
                Next IEV
                PrintLine(2, SPC(0))
            End If
        Next IELEM
        FileClose(1, 2, 3)

        With Label6
            .Text = "→→→"
            .Refresh()
        End With

        ' Nodal loads go to equation (node-1)*NDOFS+dof. FORCE is indexed by load record, and
        ' LFORC gives that record's node.
        If NFORC <> 0 Then
            For IFORC = 1 To NFORC
                IPOIN = LFORC(IFORC)
                For IDOF = 1 To NDOFS
                    IGV = (IPOIN - 1) * NDOFS + IDOF
                    GLOAD(IGV) = GLOAD(IGV) + FORCE(IFORC, IDOF)
                Next IDOF
            Next IFORC
        End If

        ' TRCOOD is scanned forward until the loaded member's record appears, so LLOAD must list
        ' members in increasing order and each only once. The rotation is read transposed, so
        ' TMATX maps local to global.
        If NLOAD <> 0 Then
            FileOpen(1, FLCOD, OpenMode.Input)
            For ILOAD = 1 To NLOAD
                IELEM = LLOAD(ILOAD)
                QZ1 = VLOAD(ILOAD, 1)
                QZ2 = VLOAD(ILOAD, 2)
                QY1 = VLOAD(ILOAD, 3)
                QY2 = VLOAD(ILOAD, 4)
                ReDim ELOAD(NEDOF)
                ReDim TMATX(NEDOF, NEDOF)
1080:
                Input(1, IEL)
                Input(1, ELEN)
                For IDIME = 1 To NDIME
                    For JDIME = 1 To NDIME
                        Input(1, TMATX(JDIME, IDIME))
                    Next JDIME
                Next IDIME
                If IELEM <> IEL Then GoTo 1080
                NOD1 = LNODS(IELEM, 1)
                NOD2 = LNODS(IELEM, 2)
                MATNO = LMATS(IELEM)
                If NOD1 = 0 Or NOD2 = 0 Or MATNO = 0 Or ELEN = 0 Then GoTo 1085
                For IBLK = 1 To 3
                    IOFF = IBLK * 3
                    For IDIME = 1 To NDIME
                        For JDIME = 1 To NDIME
                            TMATX(IDIME + IOFF, JDIME + IOFF) = TMATX(IDIME, JDIME)
                        Next JDIME
                    Next IDIME
                Next IBLK
                ' Fixed-end loads for an intensity varying linearly from q1 at end 1 to q2 at end
                ' 2. For uniform q they reduce to qL/2 and qL²/12: q1=q2=6 on L=2 gives ELOAD(3)=6
                ' and ELOAD(5)=-2. The moment signs follow the stiffness terms that couple each
                ' shear with its rotation.
                ELOAD(3) = (7 * QZ1 + 3 * QZ2) / 20 * ELEN
                ELOAD(5) = -(3 * QZ1 + 2 * QZ2) / 60 * ELEN ^ 2
                ELOAD(9) = (3 * QZ1 + 7 * QZ2) / 20 * ELEN
                ELOAD(11) = (2 * QZ1 + 3 * QZ2) / 60 * ELEN ^ 2
                ELOAD(2) = (7 * QY1 + 3 * QY2) / 20 * ELEN
                ELOAD(6) = (3 * QY1 + 2 * QY2) / 60 * ELEN ^ 2
                ELOAD(8) = (3 * QY1 + 7 * QY2) / 20 * ELEN
                ELOAD(12) = -(2 * QY1 + 3 * QY2) / 60 * ELEN ^ 2
                ' EFORC = T^T times ELOAD turns the fixed-end loads into global components before
                ' they are added at both end nodes.
                For IEV = 1 To NEDOF
                    EFORC(IEV) = 0
                    For JEV = 1 To NEDOF
                        EFORC(IEV) = EFORC(IEV) + TMATX(IEV, JEV) * ELOAD(JEV)
                    Next JEV
                Next IEV
                For INODE = 1 To NNODP
                    IPOIN = LNODS(IELEM, INODE)
                    For IDOF = 1 To 6
                        IEV = (INODE - 1) * NDOFS + IDOF
                        IGV = (IPOIN - 1) * NDOFS + IDOF
                        GLOAD(IGV) = GLOAD(IGV) + EFORC(IEV)
                    Next IDOF
                Next INODE
1085:
            Next ILOAD
        End If
        FileClose(1)

        With Label6
            .Text = "→→→→"
            .Refresh()
        End With

        ' Adds each global member stiffness from ESTIFF, node block by node block, into the banded
        ' upper triangle GSTIF. Entry (r, c) with c >= r lives at KD*NTDOF - KD*(KD-1)/2 + r,
        ' where KD = c - r. With NTDOF 12, (3,4) is address 15, and the diagonal fills addresses 1
        ' to NTDOF.
        FileOpen(1, FLEST, OpenMode.Input)
        For IELEM = 1 To NELEM
            Input(1, IEL)
            For IEV = 1 To NEDOF
                For JEV = IEV To NEDOF
                    Input(1, ESTIF(IEV, JEV))
                Next JEV
            Next IEV
            NOD1 = LNODS(IELEM, 1)
            NOD2 = LNODS(IELEM, 2)
            MATNO = LMATS(IELEM)
            If Not (NOD1 = 0 Or NOD2 = 0 Or MATNO = 0) Then
                For INODE = 1 To NNODP
                    For JNODE = INODE To NNODP
                        ' When the first node of a pair has the larger number, its block would
                        ' fall below the diagonal. The nodes are swapped and the row and column
                        ' DOFs exchanged, so the mirror entry in the upper triangle is filled;
                        ' diagonal DOFs need no exchange.
                        ISWAP = 0
                        IGV = LNODS(IELEM, INODE)
                        IGW = LNODS(IELEM, JNODE)
                        If IGV > IGW Then
                            TMPA = IGV
                            IGV = IGW
                            IGW = TMPA
                            ISWAP = 1
                        End If
                        For II = 1 To NDOFS
                            For JJ = 1 To NDOFS
                                IEROW = (INODE - 1) * NDOFS + II
                                IECOL = (JNODE - 1) * NDOFS + JJ
                                IBASE = (IGV - 1) * NDOFS
                                JBASE = (IGW - 1) * NDOFS
                                IROW = IBASE + II
                                ICOLG = JBASE + JJ
                                If ISWAP <> 0 Then
                                    If II <> JJ Then
                                        IROW = IBASE + JJ
                                        ICOLG = JBASE + II
                                    End If
                                End If
                                ' Within a node's own block the lower-left entries are skipped,
                                ' because only ESTIF's upper half was read for this member.
                                If ICOLG - IROW + 1 >= 1 Then
                                    KD = ICOLG - IROW
                                    IADR = KD * NTDOF - KD * (KD - 1) / 2 + IROW
                                    GSTIF(IADR) = GSTIF(IADR) + ESTIF(IEROW, IECOL)
                                End If
                            Next JJ
                        Next II
                    Next JNODE
                Next INODE
            End If
        Next IELEM
        FileClose(1)

        With Label6
            .Text = "→→→→→"
            .Refresh()
        End With

        ' Before supports are applied, saves for each support equation its band of the symmetric
        ' global row and its load. Columns run from JFROM to JTO, and lower entries are fetched
        ' from their mirror in the upper band. The reaction stage reads these back because the
        ' constraint step overwrites the rows.
        FileOpen(1, FLTST, OpenMode.Output)
        For IBOUN = 1 To NBOUN
            NODE = LBOUN(IBOUN)
            For IDOF = 1 To NDOFS
                I = (NODE - 1) * NDOFS + IDOF
                JFROM = I - MBANDW + 1
                If JFROM < 1 Then JFROM = 1
                JTO = I + MBANDW - 1
                If JTO > NTDOF Then JTO = NTDOF
                PrintLine(1, JFROM, JTO)
                For J = JFROM To JTO
                    II = I
                    JJ = J
                    If I > J Then
                        II = J
                        JJ = I
                    End If
                    KD = JJ - II
                    KADR2 = KD * NTDOF - KD * (KD - 1) / 2 + II
                    Print(1, GSTIF(KADR2))
                Next J
                PrintLine(1, GLOAD(I))
            Next IDOF
        Next IBOUN
        FileClose(1)

        With Label6
            .Text = "→→→→→→"
            .Refresh()
        End With

        ' FIXED is read as a decimal code with one digit per DOF, DOF 1 at the highest. With NDOFS
        ' 6, 110001 fixes DOFs 1, 2 and 6: Int(110001/100000)=1 leaves 10001, then
        ' Int(10001/10000)=1 leaves 1, the next three digits give 0, and Int(1/1) gives 1.
        For IBOUN = 1 To NBOUN
            IFIX = FIXED(IBOUN)
            DIVR = 10 ^ (NDOFS - 1)
            II = LBOUN(IBOUN)
            IEQ = (II - 1) * NDOFS
            For IDF = 1 To NDOFS
                IEQ = IEQ + 1
                ICODE = Int(IFIX / DIVR)
                ' A fixed equation becomes u = VFIXD. The diagonal is set to 1 and the load to the
                ' prescribed value. Each band entry in its row and column is moved to the
                ' right-hand side as K times VFIXD and then zeroed, which keeps the matrix
                ' symmetric.
                If ICODE = 1 Then
                    GSTIF(IEQ) = 1
                    GLOAD(IEQ) = VFIXD(IBOUN, IDF)
                    For ICOL = 2 To MBANDW
                        IROW1 = IEQ + ICOL - 1
                        IDIAG = ICOL - 1
                        If IROW1 <= NTDOF Then
                            IPOS1 = IDIAG * NTDOF - IDIAG * (IDIAG - 1) / 2 + IEQ
                            GLOAD(IROW1) = GLOAD(IROW1) - VFIXD(IBOUN, IDF) * GSTIF(IPOS1)
                            GSTIF(IPOS1) = 0
                        End If
                        IROW2 = IEQ + 1 - ICOL
                        If IROW2 > 0 Then
                            IPOS2 = IDIAG * NTDOF - IDIAG * (IDIAG - 1) / 2 + IROW2
                            GLOAD(IROW2) = GLOAD(IROW2) - VFIXD(IBOUN, IDF) * GSTIF(IPOS2)
                            GSTIF(IPOS2) = 0
                        End If
                    Next ICOL
                    IFIX = IFIX - DIVR * ICODE
                End If
                DIVR = DIVR / 10
            Next IDF
        Next IBOUN

        With Label6
            .Text = "→→→→→→☆"
            .Refresh()
        End With

        NTDOF1 = NTDOF - 1
        For K = 1 To NTDOF1
            NBW = MBANDW - 1
            If MBANDW - 1 > NTDOF - K Then NBW = NTDOF - K
            For LK = 1 To NBW
                KADR = LK * NTDOF - LK * (LK - 1) / 2 + K
                FACT(LK) = GSTIF(KADR)
                If GSTIF(K) <> 0 Then GSTIF(KADR) = GSTIF(KADR) / GSTIF(K)
            Next LK
            If GSTIF(K) <> 0 Then GLOAD(K) = GLOAD(K) / GSTIF(K)
            IEND = NTDOF
            If NTDOF > K + MBANDW - 1 Then IEND = K + MBANDW - 1
            For I = K + 1 To IEND
                For J = 1 To IEND - I + 1
                    JFROM = J - 1
                    KD = JFROM * NTDOF - JFROM * (JFROM - 1) / 2 + I
                    KROW = I + J - K - 1
                    KPOS = KROW * NTDOF - KROW * (KROW - 1) / 2 + K
                    GSTIF(KD) = GSTIF(KD) - FACT(I - K) * GSTIF(KPOS)
                Next J
                GLOAD(I) = GLOAD(I) - FACT(I - K) * GLOAD(K)
            Next I
        Next K

        ' The last unknown is divided by its pivot here because the loop stopped one short. The
        ' other rows are already scaled, so each unknown is its load minus the scaled row times
        ' the later unknowns. Continuing the example: 3/2 = 1.5, then 2 - 0.5*1.5 = 1.25.
        If GSTIF(NTDOF) <> 0 Then ASDIS(NTDOF) = GLOAD(NTDOF) / GSTIF(NTDOF)
        For K = 1 To NTDOF1
            L = NTDOF - K
            JS = L + 1
            ASDIS(L) = GLOAD(L)
            JE = NTDOF
            If NTDOF > L + MBANDW - 1 Then JE = L + MBANDW - 1
            For J = JS To JE
                KP = J - JS + 1
                KPOS2 = KP * NTDOF - KP * (KP - 1) / 2 + L
                ASDIS(L) = ASDIS(L) - GSTIF(KPOS2) * ASDIS(J)
            Next J
        Next K

        With Label6
            .Text = "→→→→→→☆→"
            .Refresh()
        End With

        ' Gathers each member's global end displacements from ASDIS into EDIS and multiplies them
        ' by k T from WORK, giving local member-end forces for the ENF file. These exclude the
        ' fixed-end forces of member loads, which the section stage adds back.
        FileOpen(1, FLWRK, OpenMode.Input)
        FileOpen(2, FL1, OpenMode.Output)
        For IELEM = 1 To NELEM
            Input(1, IEL)
            Input(1, ELEN)
            For IEV = 1 To NEDOF
                For JEV = 1 To NEDOF
                    Input(1, ESTK(IEV, JEV))
                Next JEV
            Next IEV
            NOD1 = LNODS(IELEM, 1)
            NOD2 = LNODS(IELEM, 2)
            MATNO = LMATS(IELEM)
            If NOD1 = 0 Or NOD2 = 0 Or MATNO = 0 Or ELEN = 0 Then
                Print(2, IELEM, ZERO)
                For I = 1 To NEDOF
                    Print(2, ZERO)
                Next I
            Else
                For INODE = 1 To NNODP
                    NODEC = LNODS(IELEM, INODE)
                    IGV = (NODEC - 1) * NDOFS
                    For IDOF = 1 To NDOFS
                        IGV = IGV + 1
                        IEV = (INODE - 1) * NDOFS + IDOF
                        EDIS(IEV) = ASDIS(IGV)
                    Next IDOF
                Next INODE
                Print(2, IELEM, ELEN)
                For IEV = 1 To NEDOF
                    EFORC(IEV) = 0
                    For JEV = 1 To NEDOF
                        EFORC(IEV) = EFORC(IEV) + ESTK(IEV, JEV) * EDIS(JEV)
                    Next JEV
                    Print(2, EFORC(IEV))
                Next IEV
            End If
            PrintLine(2, SPC(0))
        Next IELEM
        FileClose(1, 2)

        With Label6
            .Text = "→→→→→→☆→→"
            .Refresh()
        End With

        FileOpen(1, FL1, OpenMode.Input)
        FileOpen(2, FL2, OpenMode.Output)
        FileOpen(3, FL3, OpenMode.Output)
        For IELEM = 1 To NELEM
            Input(1, IEL)
            Input(1, ELEN)
            For IEV = 1 To NEDOF
                Input(1, EFORC(IEV))
            Next IEV
            ' From here on the length is BUZAIL, computed from the coordinates.
            ELEN = BUZAIL(IELEM)
            NOD1 = LNODS(IELEM, 1)
            NOD2 = LNODS(IELEM, 2)
            MATNO = LMATS(IELEM)
            If NOD1 = 0 Or NOD2 = 0 Or MATNO = 0 Or ELEN = 0 Then
                ' A member left out gets its own NCUTP stations, all at x = 0 with nothing in them.
                NCUT = NCUTP(IELEM)
                Print(2, IELEM, NCUT)
                For ICUT = 1 To NCUT
                    Print(2, ZERO)
                    Print(2, ZERO, ZERO, ZERO, ZERO, ZERO, ZERO)
                Next ICUT
                PrintLine(2, SPC(0))
                Print(3, IELEM, NCUT, SLEND, FCA, FBA)
                PrintLine(3, SPC(0))
                For ICUT = 1 To NCUT
                    Print(3, ZERO)
                    Print(3, ZERO, ZERO, ZERO, ZERO)
                Next ICUT
                PrintLine(3, SPC(0))
            Else
                ' The number of divisions is the length divided by the spacing, rounded up; the
                ' last section is clamped to the end. For example, L=5 with spacing 2 gives
                ' sections at 0, 2, 4 and 5. A zero spacing spreads the NCUTP points evenly.
                If CUTLE(IELEM) > 0 Then
                    NDIV = -Int(-ELEN / CUTLE(IELEM))
                    CUTL = CUTLE(IELEM)
                Else
                    NDIV = NCUTP(IELEM) - 1
                    CUTL = ELEN / NDIV
                End If
                NCUT = NDIV + 1
                ' ILD becomes the first load record naming this member; a member without one takes
                ' the 1100 path.
                If NLOAD <> 0 Then
                    For ILOAD = 1 To NLOAD
                        If IELEM = LLOAD(ILOAD) Then ILD = ILOAD
                        If IELEM = LLOAD(ILOAD) Then GoTo 1110
                    Next ILOAD
                End If
1100:
                NCUT = NDIV + 1
                ' Without member load, shear is constant and moments vary linearly from end 1:
                ' BENDY = M_y1 + V_z1 x and BENDZ = -M_z1 + V_y1 x, with the sign of the end-1
                ' axial force flipped. Example: V_z1 = 5 and M_y1 = -10 give BENDY 0 at x = 2.
                For ICUT = 1 To NCUT
                    XPOS = CUTL * (ICUT - 1)
                    If XPOS > ELEN Then XPOS = ELEN
                    XPOSI(ICUT) = XPOS
                    AXIAL(ICUT) = -EFORC(1)
                    SHEAY(ICUT) = EFORC(2)
                    SHEAZ(ICUT) = EFORC(3)
                    BENDY(ICUT) = EFORC(5) + EFORC(3) * XPOS
                    BENDZ(ICUT) = -EFORC(6) + EFORC(2) * XPOS
                    TORTX(ICUT) = EFORC(4)
                Next ICUT
                GoTo 1120
1110:
                ' Intensities are negated. At each station, QRZ is the trapezoid resultant from 0
                ' to x and XZC its lever arm back from the section, (2q1+qx)x/(3(q1+qx)). RSHZ and
                ' the final moment term reuse the end-1 fixed-end formulas left out of EFORC.
                ' Uniform q 6 at x = 2 gives QRZ 12, XZC 1 and a moment term of 12.
                QZ1 = -VLOAD(ILD, 1)
                QZ2 = -VLOAD(ILD, 2)
                QY1 = -VLOAD(ILD, 3)
                QY2 = -VLOAD(ILD, 4)
                If QZ1 = 0 And QZ2 = 0 And QY1 = 0 And QY2 = 0 Then GoTo 1100
                QZX = 0
                QRZ = 0
                XZC = 0
                RSHZ = 0
                QYX = 0
                QRY = 0
                XYC = 0
                RSHY = 0
                For ICUT = 1 To NCUT
                    XPOS = CUTL * (ICUT - 1)
                    If XPOS > ELEN Then XPOS = ELEN
                    XPOSI(ICUT) = XPOS
                    AXIAL(ICUT) = -EFORC(1)
                    ' A direction whose two intensities are both zero keeps its terms at 0 at
                    ' every station.
                    If Not (QZ1 = 0 And QZ2 = 0) Then
                        If ICUT <> 1 Then
                            QZX = QZ1 + (QZ2 - QZ1) * XPOS / ELEN
                            QRZ = (QZ1 + QZX) * XPOS / 2
                            XZC = (2 * QZ1 + QZX) * XPOS / 3 / (QZ1 + QZX)
                        End If
                        RSHZ = (7 * QZ1 + 3 * QZ2) / 20 * ELEN
                    End If
                    If Not (QY1 = 0 And QY2 = 0) Then
                        If ICUT <> 1 Then
                            QYX = QY1 + (QY2 - QY1) * XPOS / ELEN
                            QRY = (QY1 + QYX) * XPOS / 2
                            XYC = (2 * QY1 + QYX) * XPOS / 3 / (QY1 + QYX)
                        End If
                        RSHY = (7 * QY1 + 3 * QY2) / 20 * ELEN
                    End If
                    SHEAY(ICUT) = EFORC(2) - QRY + RSHY
                    SHEAZ(ICUT) = EFORC(3) - QRZ + RSHZ
                    BENDY(ICUT) = EFORC(5) + (EFORC(3) + RSHZ) * XPOS - QRZ * XZC
                    BENDY(ICUT) = BENDY(ICUT) - (3 * QZ1 + 2 * QZ2) / 60 * ELEN ^ 2
                    BENDZ(ICUT) = -EFORC(6) + (EFORC(2) + RSHY) * XPOS - QRY * XYC
                    BENDZ(ICUT) = BENDZ(ICUT) - (3 * QY1 + 2 * QY2) / 60 * ELEN ^ 2
                    TORTX(ICUT) = EFORC(4)
                Next ICUT
1120:
                Print(2, IELEM, NCUT)
                For ICUT = 1 To NCUT
                    Print(2, XPOSI(ICUT), AXIAL(ICUT), SHEAY(ICUT))
                    Print(2, SHEAZ(ICUT), BENDY(ICUT), BENDZ(ICUT))
                    Print(2, TORTX(ICUT))
                Next ICUT
                PrintLine(2, SPC(0))

                ' Material columns used in the check: 1 E, 3 area, 7 and 8 the moduli ZY and ZZ
                ' that divide the moments, 9 RADG, 10 FYLD, 11 fb and 12 the factor SFAC.
                IMATS = LMATS(IELEM)
                EMOD = PROPS(IMATS, 1)
                AREA = PROPS(IMATS, 3)
                ZY = PROPS(IMATS, 7)
                ZZ = PROPS(IMATS, 8)
                RADG = PROPS(IMATS, 9)
                FYLD = PROPS(IMATS, 10)
                FBA = PROPS(IMATS, 11)
                SFAC = PROPS(IMATS, 12)
                ' When no buckling length ZAKTL is given, BKLEN starts as the member length and
                ' grows along straight runs. From each end node the walk continues while the node
                ' is not a support, exactly one other member meets it, and that member's
                ' end-to-end vector matches the starting member's within 0.01 per component.
                If Not (ZAKTL(IELEM) > 0) Then
                    BKLEN = ELEN
                    X1 = COORD(NOD1, 1)
                    Y1 = COORD(NOD1, 2)
                    Z1 = COORD(NOD1, 3)
                    X2 = COORD(NOD2, 1)
                    Y2 = COORD(NOD2, 2)
                    Z2 = COORD(NOD2, 3)
                    ' Orienting the vector so its components sum positive makes the comparison
                    ' independent of end order: (0,0,0)->(-1,0,0) and (-1,0,0)->(0,0,0) both give
                    ' (1,0,0).
                    If X2 - X1 + Y2 - Y1 + Z2 - Z1 > 0 Then
                        CU(1) = X2 - X1
                        CU(2) = Y2 - Y1
                        CU(3) = Z2 - Z1
                    Else
                        CU(1) = X1 - X2
                        CU(2) = Y1 - Y2
                        CU(3) = Z1 - Z2
                    End If
                    ' The walk runs away from each end in turn, and ELPRV keeps it from stepping
                    ' back onto the member it came from.
                    For LL = 1 To 2
                        II = LNODS(IELEM, LL)
                        ELPRV = IELEM
                        Do
                            For I = 1 To NBOUN
                                If LBOUN(I) = II Then Exit Do
                            Next I
                            J = 0
                            ELNXT = 0
                            NDNXT = 0
                            For I = 1 To NELEM
                                If I <> ELPRV Then
                                    If LNODS(I, 1) = II Then
                                        J = J + 1
                                        ELNXT = I
                                        NDNXT = LNODS(I, 2)
                                    End If
                                    If LNODS(I, 2) = II Then
                                        J = J + 1
                                        ELNXT = I
                                        NDNXT = LNODS(I, 1)
                                    End If
                                End If
                            Next I
                            If J <> 1 Then Exit Do
                            K = LNODS(ELNXT, 1)
                            L = LNODS(ELNXT, 2)
                            X1 = COORD(K, 1)
                            Y1 = COORD(K, 2)
                            Z1 = COORD(K, 3)
                            X2 = COORD(L, 1)
                            Y2 = COORD(L, 2)
                            Z2 = COORD(L, 3)
                            If X2 - X1 + Y2 - Y1 + Z2 - Z1 > 0 Then
                                CV(1) = X2 - X1
                                CV(2) = Y2 - Y1
                                CV(3) = Z2 - Z1
                            Else
                                CV(1) = X1 - X2
                                CV(2) = Y1 - Y2
                                CV(3) = Z1 - Z2
                            End If
                            CW(1) = Math.Abs(CU(1) - CV(1))
                            CW(2) = Math.Abs(CU(2) - CV(2))
                            CW(3) = Math.Abs(CU(3) - CV(3))
                            If Not (CW(1) < 0.01 And CW(2) < 0.01 And CW(3) < 0.01) Then Exit Do
                            BKLEN = BKLEN + BUZAIL(ELNXT)
                            II = NDNXT
                            ELPRV = ELNXT
                        Loop
                    Next LL
                End If

                ' Allowable compression FCA uses slenderness λ (BKLEN or ZAKTL over RADG) and the
                ' limit Λ = sqrt(π²E/(0.6F)). Up to Λ it is (1 - 0.4(λ/Λ)²)F/ν with ν = 1.5 +
                ' (2/3)(λ/Λ)²; beyond Λ it is 0.277F/(λ/Λ)². Example: λ/Λ 0.5 and F 240 give ν
                ' 1.667 and FCA 129.6. A first-station axial force of zero or more gives F/1.5.
                If FYLD = 0 Then
                    SLEND = 0
                    FCA = 0
                Else
                    SLLIM = Math.Sqrt(PAI ^ 2 * EMOD / (0.6 * FYLD))
                    SLEND = 0
                    If RADG <> 0 Then SLEND = BKLEN / RADG
                    If ZAKTL(IELEM) > 0 Then SLEND = ZAKTL(IELEM) / RADG
                    SLRAT = SLEND / SLLIM
                    SAFE = 1.5 + 2 / 3 * SLRAT ^ 2
                    FCA = (1 - 0.4 * SLRAT ^ 2) * FYLD / SAFE
                    If SLEND > SLLIM Then FCA = 0.277 * FYLD / SLRAT ^ 2
                    If AXIAL(1) >= 0 Then FCA = FYLD / 1.5
                End If
                ' SFAC scales both allowables alike; a factor of 1.5 turns FCA 129.6 into 194.4.
                FCA = FCA * SFAC
                FBA = FBA * SFAC
                ' A zero fb takes the default F/1.5 about both axes (lateral buckling is not
                ' considered).
                FBY = FYLD / 1.5 * SFAC
                FBZ = FBY

                ' At each station, stress over allowable is taken for axial force and for both
                ' bending axes, and TOTALSGM is their sum. A zero area, modulus or allowable gives
                ' a zero ratio instead of a division. Example: σc 60 over FCA 120 and σby 40 over
                ' fb 160 give 0.5 + 0.25 = 0.75.
                For ICUT = 1 To NCUT
                    If AREA = 0 Then
                        SIGMAC(ICUT) = 0
                        RATC = 0
                    Else
                        SIGMAC(ICUT) = AXIAL(ICUT) / AREA
                        If FCA = 0 Then RATC = 0 Else RATC = Math.Abs(SIGMAC(ICUT) / FCA)
                    End If
                    If ZY = 0 Then
                        SGMABY(ICUT) = 0
                        RATBY = 0
                    Else
                        SGMABY(ICUT) = BENDY(ICUT) / ZY
                        If FBA = 0 Then
                            If FBY = 0 Then RATBY = 0 Else RATBY = Math.Abs(SGMABY(ICUT) / FBY)
                        Else
                            RATBY = Math.Abs(SGMABY(ICUT) / FBA)
                        End If
                    End If
                    If ZZ = 0 Then
                        SGMABZ(ICUT) = 0
                        RATBZ = 0
                    Else
                        SGMABZ(ICUT) = BENDZ(ICUT) / ZZ
                        If FBA = 0 Then
                            If FBZ = 0 Then RATBZ = 0 Else RATBZ = Math.Abs(SGMABZ(ICUT) / FBZ)
                        Else
                            RATBZ = Math.Abs(SGMABZ(ICUT) / FBA)
                        End If
                    End If
                    TOTALSGM(ICUT) = RATC + RATBY + RATBZ
                Next ICUT
                ' The SGM header then reports the bending allowable actually used.
                If FBA = 0 Then FBA = FBY
                Print(3, IELEM, NCUT, SLEND, FCA, FBA)
                PrintLine(3, SPC(0))
                For ICUT = 1 To NCUT
                    Print(3, XPOSI(ICUT))
                    Print(3, SIGMAC(ICUT), SGMABY(ICUT), SGMABZ(ICUT))
                    Print(3, TOTALSGM(ICUT))
                Next ICUT
                PrintLine(3, SPC(0))
            End If
        Next IELEM
        FileClose(1, 2, 3)

        With Label6
            .Text = "→→→→→→☆→→→"
            .Refresh()
        End With

        ' HNI lists displacements by input node number, looking each up through NEWNO, and free
        ' nodes print zeros. A component larger than 10000 in size sets KEYWORD to 4 for the
        ' warning after the results window.
        ZERO = 0
        FileOpen(1, FL4, OpenMode.Output)
        For IPOIN = 1 To NPOIN + NCOUNT
            Print(1, IPOIN)
            J = NEWNO(IPOIN)
            LPOSI = (J - 1) * NDOFS
            If J = 0 Then
                For I = 1 To 6
                    Print(1, ZERO)
                Next I
            Else
                For I = 1 To 6
                    Print(1, ASDIS(LPOSI + I))
                    If Math.Abs(ASDIS(LPOSI + I)) > 10000 Then KEYWORD = 4
                Next I
            End If
            PrintLine(1, SPC(0))
        Next IPOIN
        FileClose(1)

        With Label6
            .Text = "→→→→→→☆→→→→"
            .Refresh()
        End With

        ' Each support reaction is the saved stiffness row times the solved displacements minus
        ' the load at that equation. GSTIF now only buffers the row, stored at its column numbers.
        ' Example: row entries 2 and -1 at displacements 0.5 and 0.2 with load 0 give 0.8.
        FileOpen(1, FLTST, OpenMode.Input)
        For IBOUN = 1 To NBOUN
            For IDOF = 1 To NDOFS
                Input(1, JFROM)
                Input(1, JTO)
                For J = JFROM To JTO
                    Input(1, GSTIF(J))
                Next J
                Input(1, BLOAD)
                For J = JFROM To JTO
                    BFORC(IBOUN, IDOF) = BFORC(IBOUN, IDOF) + GSTIF(J) * ASDIS(J)
                Next J
                BFORC(IBOUN, IDOF) = BFORC(IBOUN, IDOF) - BLOAD
            Next IDOF
        Next IBOUN
        FileClose(1)

        ' BOF lists the reactions under input node numbers, taken through OLDNO.
        FileOpen(1, FL5, OpenMode.Output)
        For IBOUN = 1 To NBOUN
            J = OLDNO(LBOUN(IBOUN))
            Print(1, J)
            For IDOF = 1 To NDOFS
                Print(1, BFORC(IBOUN, IDOF))
            Next IDOF
            PrintLine(1, SPC(0))
        Next IBOUN
        FileClose(1)

        ' With no nodal loads, BFMAX and BMMAX collect the largest reaction force (DOFs 1-3) and
        ' moment (DOFs 4-6) in size.
        If NFORC <= 0 Then
            For IBOUN = 1 To NBOUN
                For IDOF = 1 To 3
                    If BFMAX < Math.Abs(BFORC(IBOUN, IDOF)) Then BFMAX = Math.Abs(BFORC(IBOUN, IDOF))
                Next IDOF
            Next IBOUN
            For IBOUN = 1 To NBOUN
                For IDOF = 4 To 6
                    If BMMAX < Math.Abs(BFORC(IBOUN, IDOF)) Then BMMAX = Math.Abs(BFORC(IBOUN, IDOF))
                Next IDOF
            Next IBOUN
        End If

        ' Restores the input numbering, geometry and loads so other screens see the model as
        ' entered.
        NPOIN = NPOIN + NCOUNT
        FileOpen(1, FL0, OpenMode.Input)
        Input(1, MJ)
        For I = 1 To 4
            Input(1, DUM)
        Next I
        ' The input NFORC and NLOAD are the fifth and sixth values after MJ; with self-weight the
        ' load tables shrink back to these counts.
        Input(1, NFORC)
        Input(1, NLOAD)
        For I = 1 To 4
            Input(1, DUM)
        Next I
        If GRAVI <> 0 Then
            ReDim LFORC(NFORC)
            ReDim FORCE(NFORC, 6)
            ReDim LLOAD(NLOAD)
            ReDim VLOAD(NLOAD, 4)
            ReDim HLOAD(NLOAD, 2)
        End If
        For I = 1 To NPOIN
            Input(1, DUM)
            For J = 1 To NDIME
                Input(1, COORD(I, J))
            Next J
        Next I
        ' Member records supply CUTLE again and the input end nodes; the other 20 values are
        ' skipped.
        For I = 1 To NELEM
            Input(1, K)
            Input(1, INA)
            Input(1, INB)
            For J = 1 To 5
                Input(1, DUM)
            Next J
            Input(1, CUTLE(I))
            Input(1, DUM)
            For J = 1 To 12
                Input(1, DUM)
            Next J
            Input(1, DUM)
            Input(1, DUM)
            LNODS(K, 1) = INA
            LNODS(K, 2) = INB
        Next I
        ' Supports and load lists are restored only when the earlier pass rewrote them. Without
        ' self-weight FORCE and VLOAD were never changed, so only the node and member lists and
        ' the supports are read.
        If Not (MBAND >= MBAND0 And GRAVI = 0) Then
            For I = 1 To NBOUN
                Input(1, L)
                Input(1, FIXED(I))
                LBOUN(I) = L
                For J = 1 To NDOFS
                    Input(1, DUM)
                Next J
            Next I
            If NFORC <> 0 Then
                For I = 1 To NFORC
                    Input(1, LFORC(I))
                    For J = 1 To NDOFS
                        Input(1, DUM)
                        If GRAVI <> 0 Then FORCE(I, J) = CSng(DUM)
                    Next J
                Next I
            End If
            If NLOAD <> 0 Then
                For I = 1 To NLOAD
                    Input(1, LLOAD(I))
                    For J = 1 To 4
                        Input(1, DUM)
                        If GRAVI <> 0 Then VLOAD(I, J) = CSng(DUM)
                    Next J
                    Input(1, DUM)
                    Input(1, DUM2)
                    If GRAVI <> 0 Then
                        HLOAD(I, 1) = CInt(DUM)
                        HLOAD(I, 2) = CInt(DUM2)
                    End If
                Next I
            End If
        End If
        FileClose(1)

        If KEYWORD = 2 Then
            Button2.Focus()
        Else
            ' Reloads ASDIS from HNI by input node number, so the displacement vector matches the
            ' restored numbering for the results window.
            FileOpen(1, FL4, OpenMode.Input)
            For I = 1 To NPOIN
                Input(1, NODE)
                L = (NODE - 1) * NDOFS
                For J = 1 To 6
                    Input(1, ASDIS(L + J))
                Next J
            Next I
            FileClose(1)
            MARIAN = 1
            TextBox3.Text = TimeString
            With Label6
                .Text = "→→→→→→☆→→→→★"
                .Refresh()
            End With
            ' KEYWORDT is 1 or 2, set by the radio button, while TXTOUT is shown, and 0 again once
            ' it closes.
            If RadioButton1.Checked Then
                KEYWORDT = 1
            Else
                KEYWORDT = 2
            End If
            ' TXTOUT uses KEYWORD for its own formats, so the flag 4 for large displacements is
            ' kept in KEYW for the check below.
            KEYW = KEYWORD
            FRM = New TXTOUT
            FRM.ShowDialog()
            FRM.Dispose()
            KEYWORDT = 0
            ' The large-displacement warning appears only after the results window has closed.
            If KEYW = 4 Then MsgBox("計 算 終 了 !" & vbCrLf & "変位が大きすぎです！？", MsgBoxStyle.OkOnly)
            Button2.Focus()
            Label7.Text = "計算結果について" & vbCrLf & " " & vbCrLf & "【許容軸応力】…細長比〔座屈長さ／対象断面二次半径〕" & vbCrLf & "　座屈長さは補剛区間長さを自動算出しています【座屈長=0】" & vbCrLf & "　座屈長さを指定する場合はオプション①から【座屈長】入力。" & vbCrLf & "↑任意・要チェック。" & vbCrLf & "【許容曲げ応力】…デフォルト(既定)値は…fb=F/1.5" & vbCrLf & "　横座屈は未対応(保留)" & vbCrLf & "----------------------- "
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        KEYWORD = 0
        Close()
    End Sub

End Class
