''' <summary>
''' Reads a DXF drawing the user picks and turns it into the frame model kept in shared arrays, then
''' closes itself. The Load handler does all the work in one pass. LINE entities carrying a field
''' that starts with "C" become members, and their rounded endpoints are merged into nodes. Circles
''' become supported nodes, and TEXT strings add boundary codes, loads, settings, third-axis vectors
''' and material definitions, each tied to a node or member midpoint by its insertion point.
''' Material strings are turned into section values by MATDATA1 (fixed table), MATDATA2 (computed
''' from dimensions, rounded by FIVEDIGITS) or MATDATA3 (values given directly), with OURYOKU
''' reading an optional "/a*b" suffix; these helpers talk to Load only through class fields such as
''' MJ, ML, AA…IK and Module1.I, so Load must set MJ and Module1.I before each call. The results are
''' copied into COORD, LNODS, PROPS and the load arrays, and the user is warned about close nodes,
''' unconnected member ends and doubled members.
''' </summary>
Public Class DXFIN
    Inherits System.Windows.Forms.Form

    Private RC As Integer
    ''' <summary>
    ''' EQ selects which local axis is converted, by setting element 2 or 3 to 1; EF receives the
    ''' resulting global components, one per global axis.
    ''' </summary>
    Private EQ(3) As Double
    Private EF(3) As Double
    ''' <summary>
    ''' WL(1) and WL(2) give the signed global axis along which the loaded member's local z and
    ''' local y run, or 4 when neither lies within 0.001 of an axis; rebuilt for each distributed
    ''' load.
    ''' </summary>
    Private WL() As Integer
    ''' <summary>
    ''' TC(member, row, column) holds direction cosines: columns 1, 2 and 3 are the member's local
    ''' x, y and z unit vectors in global terms. Sized to NELEM and filled only for members that
    ''' carry a distributed load.
    ''' </summary>
    Private TC(,,) As Double

    ''' <summary>
    ''' A keeps the last line or field read, which ErrorHandler shows so the user sees where reading
    ''' stopped; MK holds text cut after "=" or before "*".
    ''' </summary>
    Dim A$, B$, XL!, ZL!, MK$
    Dim SC!, F!
    Dim IO%, JO%
    Dim XI!, YI!, ZI!, XJ!, YJ!, ZJ!, AL!, SA!, SB!
    Dim MA$, MB$, MC$
    Dim JL%, FL%
    ''' <summary>
    ''' FF and FB come from OURYOKU; AA, IK, IY, IZ, IJ, ZY and ZZ are the section values the
    ''' MATDATA routines fill and Load copies into PROPS columns 3, 9 and 4 to 8.
    ''' </summary>
    Dim FF!, FB!, AA!, IK!, IY!, IZ!, IJ!, ZY!, ZZ!
    Dim M1$, M2$, M3$, M4$, M5$, M6$, M7$, M8$
    Dim OK%
    ''' <summary>
    ''' Smallest node-pair distance found by the check, measured as the sum of the absolute
    ''' differences on the three axes.
    ''' </summary>
    Dim SAMIN!
    Dim PP1%, PP2%
    Dim MSG$, SMJ$
    Dim MN$
    ''' <summary>
    ''' Section dimensions and centroid distances used by MATDATA2; each dimension is the parsed
    ''' number divided by ten.
    ''' </summary>
    Dim H1!, H!, B1!, W!, E1!, E2!, S!, BS!, ID!, OD!
    ''' <summary>
    ''' DMATE is indexed by material number and holds the text after "=" of each MAT string; NYCOD
    ''' counts YCOD strings.
    ''' </summary>
    Dim DMATE() As String, NYCOD%
    ''' <summary>
    ''' Length scratch shared by Load and every helper; each helper call overwrites it.
    ''' </summary>
    Dim ML%

    Private Sub DXFIN_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The check settings: unconnected member ends (ZH), duplicate members (ZD), and node pairs
        ' closer than ZS, the distance at which the closest pair below is reported.
        Dim ZH As Object = 1, ZD As Object = 1, ZS As Object = 10
        ' Count of "(...)" boundary-code strings stored in BCMDD and BCMDLG.
        Dim NICOS%
        On Error GoTo ErrorHandler

        ' These working arrays live only for this load; the model arrays filled after label 1000
        ' carry the result out.
        Dim BCM(,) As Single, CM3(,) As Single, MCM0(,) As Single, YC(,) As Single, YCW(,) As Single
        Dim BCMNO() As Integer, RCM(,) As Integer, TIKURC() As Integer, MBP(,) As Integer, WYC() As Integer
        Dim WLS() As String
        Dim PCM(,) As Single, PWCM(,) As Single, PCMNO(,) As Integer, AAW() As Single
        Dim FCM0(,) As Single, FCM(,) As Single, FCMNO() As Integer
        Dim CM3NO() As Integer, BCMDN() As Long, BCMDD(,) As Single, BCMDLG() As Single
        Dim MATNO() As Integer, MATNO1(,) As Integer, LMEMB() As Integer, MATW(,) As Single
        Dim YCMNO(,) As Single, YC1(,) As Single
        ' This local RC shadows the class field of the same name, so the LINE parsing below works
        ' on the local.
        Dim RC%

        Dim openFD As New OpenFileDialog()
        openFD.Title = "MARION  ﾃﾞｰﾀﾌｧｲﾙ の読み込み"
        openFD.Filter = "MARION200X入力ﾌｧｲﾙ (*.DXF)|*.DXF|すべてのﾌｧｲﾙ (*.*)|*.*"
        openFD.InitialDirectory = DR0
        ' Cancelling closes the form before any model data is touched.
        If openFD.ShowDialog = (DialogResult.Cancel) Then
            Me.Close()
            Exit Sub
        Else
            Module1.KEYWORD = 0
            FL0 = openFD.FileName  'ディレクトリー＋ﾌｧｲﾙ拡張子名
            ' The last four characters, ".DXF", are removed. The loop then cuts the text up to
            ' each "\" or "/" until none is left. For "C:\W\JOB.DXF", MJ becomes "JOB", ML becomes 3 and
            ' DR0 becomes "C:\W\".
            LL = FL0.Length - 4    '拡張子(.DXF)を除いた長さ
            DRX = FL0.Substring(0, LL)    'ディレクトリーjob名を切出す
            MJ = DRX
            L = 1
            ' When no separator remains, L is 0 and Substring(0) leaves MJ whole, so the loop ends
            ' with ML equal to the job name's length, which the DR0 cut relies on.
            While L > 0
                ML = Len(MJ)
                L = InStr(MJ.Replace("/", "\"), "\", CompareMethod.Binary)
                MJ = MJ.Substring(MJ.Length - (ML - L))
            End While
            ' DR0 keeps the folder with its trailing separator (the first LL - ML characters) and
            ' is where the dialog starts on the next import.
            DR0 = DRX.Substring(0, LL - ML)
            DR1 = DR0
            TITLEX = MJ
        End If

        ' Zero means the value was not given in a SET string; defaults replace zeros after the
        ' read loop.
        SC = 0
        P1 = 0 : P2 = 0 : P3 = 0 : P4 = 0 : P5 = 0
        GRAVI = 0 : HGRAV = 0

        ' Each counter is also the highest used row of its working array, rows starting at 1.
        NPOIN = 0 : NELEM = 0 : NBOUN = 0 : NFORC = 0 : NLOAD = 0 : NMATS = 0
        NYCOD = 0

        ' Fixed capacities: 2000 nodes and members, 1000 forces and loads, 200 boundary points,
        ' code texts, third-axis texts, layer numbers and material numbers. Going past one raises
        ' an index error that ErrorHandler reports, abandoning the import.
        ReDim MCM0(2, 3), BCMNO(2), AAW(2), MATNO(200), DMATE(200)
        ReDim CM3(2000, 3), YC(2000, 3), BCMDD(200, 3), BCMDLG(200)
        ReDim FCM0(1000, 3), PCM(1000, 3), PWCM(1000, 4), PCMNO(1000, 2)
        ReDim BCM(2000, 3), RCM(2000, 2), TIKURC(2000), WLS(2000), MBP(2000, 12), WYC(2000)
        ReDim CM3NO(200), BCMDN(200), FCMNO(1000), FCM(1000, 6), LMEMB(1000), MATW(1000, 4), MATNO1(1000, 2)
        ReDim YCMNO(200, 3), YC1(200, 3), YCW(2000, 3)

        'ファイルオープンー入力ファイル
        FileOpen(1, FL0, OpenMode.Input)

        ' Reads until a line that is exactly "EOF"; reaching the end of the file without one
        ' raises a read error handled by ErrorHandler.
        While 1

            ' Whole lines are compared with the entity keywords, while the cases parse with Input,
            ' one delimited field per call; fields a case leaves unread come back here and are
            ' ignored by Case Else unless they equal a keyword.
            A = LineInput(1)

            Select Case A

                Case "LINE"
                    N = 0
                    Module1.KEYWORD = 0
                    RC = 0
                    ' Skips two fields, then takes the first of the next six that starts with "C"
                    ' as the member's layer tag.
                    Input(1, A) : Input(1, A)
                    For Module1.I = 1 To 6
                        Input(1, A)
                        If A.Substring(0, 1) = "C" Then RC = 1 : Exit For
                    Next Module1.I
                    ' A LINE without such a tag is not a member; Exit Select leaves its remaining
                    ' fields to the outer loop.
                    If RC = 0 Then Exit Select

                    Module1.KEYWORD = 0
                    ML = Len(A)
                    ' The text after "C" ("C5" gives 5) goes into TIKURC; it is the key that
                    ' MATNO, filled by MAT strings, turns into the member's material number.
                    M = Mid(A, 2, ML - 1)
                    NELEM = NELEM + 1
                    TIKURC(NELEM) = M

                    ' Scans fields until the AcDbLine coordinates have been handled, recording the
                    ' linetype and code-48 flags met on the way.
                    While 1
                        Input(1, A)
                        ' The linetype names HIDDEN and PHANTOM fix WLS as "X" or "Z"; otherwise
                        ' it is chosen from the member's direction below.
                        If A = "HIDDEN" And RC = 1 Then WLS(NELEM) = "X"
                        If A = "PHANTOM" And RC = 1 Then WLS(NELEM) = "Z"

                        ' Each digit 2 to 7 in the value after code 48 sets one MBP flag, later
                        ' copied to LCODE: digits 2, 3 and 4 set columns 4, 5 and 6, and digits 5,
                        ' 6 and 7 set columns 10, 11 and 12, so a value of 25 sets columns 4 and
                        ' 10.
                        If A = "48" Then
                            Input(1, MCM0(1, 1))
                            SJ = MCM0(1, 1) : M = SJ : MJ = CStr(M)
                            If InStr(MJ, "2") > 0 Then MBP(NELEM, 4) = 1
                            If InStr(MJ, "3") > 0 Then MBP(NELEM, 5) = 1
                            If InStr(MJ, "4") > 0 Then MBP(NELEM, 6) = 1
                            If InStr(MJ, "5") > 0 Then MBP(NELEM, 10) = 1
                            If InStr(MJ, "6") > 0 Then MBP(NELEM, 11) = 1
                            If InStr(MJ, "7") > 0 Then MBP(NELEM, 12) = 1
                        End If

                        ' Every field before the AcDbLine subclass marker only feeds the checks
                        ' above.
                        If A <> "AcDbLine" Or RC = 0 Then GoTo Loop3
                        '頂点NONO1,NONO2の読込
                        Input(1, A) : Input(1, MCM0(1, 1))
                        ' A code 39 (thickness in DXF) may come before the start point; its value
                        ' is then overwritten by all three start coordinates. Otherwise the value
                        ' just read is already X, and only Y and Z follow.
                        If A = "39" Then
                            II = 1 : JJ = 3
                            SJ = MCM0(1, 1) : M = SJ : MJ = CStr(M)
                        Else
                            II = 2 : JJ = 3
                        End If
                        For I = II To JJ
                            Input(1, A) : Input(1, MCM0(1, I))
                        Next

                        '始点BCMと終点BCMを求めてからBCMの値のある場合、等しい座標は
                        '初めの節点座標を用いる

                        For Module1.I = 1 To 3 : Input(1, A) : Input(1, MCM0(2, Module1.I)) : Next

                        ' Coordinates are rounded to whole units so the node search below can
                        ' compare them exactly.
                        For Module1.I = 1 To 2
                            For Module1.J = 1 To 3
                                MCM0(Module1.I, Module1.J) = CInt(MCM0(Module1.I, Module1.J))
                            Next Module1.J
                        Next Module1.I

                        ' For each end, an existing node with identical coordinates is reused (the
                        ' last one if several match); otherwise a new node is appended. Two lines
                        ' meeting at (1000,0,0) therefore share one node number.
                        For Module1.I = 1 To 2
                            BCMNO(Module1.I) = 0
                            For Module1.J = 1 To NPOIN
                                Module1.KEYWORD = 0

                                For Module1.K = 1 To 3
                                    If MCM0(Module1.I, Module1.K) = BCM(Module1.J, Module1.K) Then Module1.KEYWORD = Module1.KEYWORD + 1
                                Next Module1.K
                                If Module1.KEYWORD = 3 Then
                                    BCMNO(Module1.I) = Module1.J
                                End If
                            Next Module1.J

                            If BCMNO(Module1.I) = 0 Then
                                NPOIN = NPOIN + 1
                                BCMNO(Module1.I) = NPOIN
                                For Module1.J = 1 To 3
                                    BCM(NPOIN, Module1.J) = MCM0(Module1.I, Module1.J)
                                Next Module1.J
                            End If
                        Next Module1.I

                        'BM-Noの決定

                        Module1.KEYWORD = 0
                        ' RCM keeps the drawing's start point as end 1, which fixes the direction
                        ' of local x in the load transform.
                        For Module1.I = 1 To 2
                            RCM(NELEM, Module1.I) = BCMNO(Module1.I)
                        Next Module1.I

                        ' The reference axis defaults to "Y"; a member with no X or Z extent runs
                        ' along Y and gets "X" instead, because a reference parallel to the member
                        ' would make the cross product in the load transform zero.
                        If WLS(NELEM) = "" Then
                            XL = BCM(BCMNO(1), 1) - BCM(BCMNO(2), 1)
                            ZL = BCM(BCMNO(1), 3) - BCM(BCMNO(2), 3)
                            WLS(NELEM) = "Y"
                            If XL = 0 And ZL = 0 Then WLS(NELEM) = "X"
                        End If

                        '節点座標の決定

                        For Module1.I = 1 To 3
                            ' The member midpoint is what WL and YCOD texts are matched against.
                            YC(NELEM, Module1.I) = (BCM(BCMNO(1), Module1.I) + BCM(BCMNO(2), Module1.I)) / 2
                        Next Module1.I

                        ' Leaves only the inner loop; the Select then ends and the next line is
                        ' read.
                        Exit While
Loop3:
                    End While

                ' A circle's centre marks a supported node; the three code/value pairs after the
                ' subclass marker are taken as its X, Y and Z and rounded like line ends.
                Case "AcDbCircle"
                    NBOUN = NBOUN + 1
                    For Module1.I = 1 To 3
                        Input(1, A)
                        Input(1, A)
                        CM3(NBOUN, Module1.I) = CInt(A)
                    Next Module1.I

                ' N counts AcDbText markers, M and LL record whether this entity has already
                ' opened a force or a load, and NN caps the fields read; all restart for each TEXT
                ' entity.
                Case "TEXT"
                    Input(1, A) : Input(1, A)
                    N = 0 : M = 0 : LL = 0 : NN = 0

                    While 1
                        NN = NN + 1
                        ' A text whose fields never reach a second marker or a recognised string
                        ' is abandoned after 23 fields.
                        If NN > 23 Then GoTo LOOP5
                        Input(1, A)

                        ' The first marker is followed by the insertion point, which every item in
                        ' this entity uses; the second marker ends the entity.
                        If A = "AcDbText" Then
                            N = N + 1
                            If N = 2 Then GoTo LOOP5
                            For Module1.I = 1 To 3
                                Input(1, A)
                                Input(1, MCM0(1, Module1.I)) : MCM0(1, Module1.I) = CInt(MCM0(1, Module1.I))
                            Next Module1.I
                        End If

                        ' A field starting with "C" gives MM, the layer number under which a later
                        ' MAT string in the same entity is filed.
                        If Mid(A, 1, 1) = "C" Then
                            ML = Len(A)
                            MM = Mid(A, 2, ML - 1)
                        End If

                        '項目の判定

                        If Mid(A, 1, 2) = "FC" Or Mid(A, 1, 2) = "MT" Then GoTo LoopF
                        If Mid(A, 1, 2) = "WL" Then GoTo JumpWL
                        If Mid(A, 1, 1) = "(" Then GoTo LOOP20
                        If Mid(A, 1, 3) = "SET" Then GoTo LOOP25
                        If Mid(A, 1, 3) = "MAT" Then Exit While
                        If Mid(A, 1, 4) = "YCOD" Then GoTo LOOP6
                        GoTo LOOPX

LoopF:
                        '集中荷重
                        If M = 0 Then
                            NFORC = NFORC + 1
                            M = 1
                            For Module1.I = 1 To 3
                                FCM0(NFORC, Module1.I) = MCM0(1, Module1.I)
                            Next Module1.I

                        End If

                        ' The third character picks the axis (Asc minus 87 maps X, Y and Z to 1, 2
                        ' and 3) and the value starts at the fifth character, so "FCZ=-5" stores
                        ' -5 in column 3.
                        If A.Substring(0, 1) = "F" Then
                            B = Mid(A, 3, 1)
                            Module1.J = Asc(B) - 87
                            Module1.K = Len(A)
                            F = Mid(A, 5, Module1.K - 4)
                            FCM(NFORC, Module1.J) = F
                        End If

                        ' MT strings fill columns 4 to 6 in the same way, so "MTX=2" stores 2 in
                        ' column 4.
                        If A.Substring(0, 1) = "M" Then
                            B = Mid(A, 3, 1)
                            Module1.J = Asc(B) - 87
                            Module1.K = Len(A)
                            F = Mid(A, 5, Module1.K - 4)
                            FCM(NFORC, Module1.J + 3) = F
                        End If

                        GoTo LOOPX

JumpWL:
                        '分布荷重
                        L = 0
                        ' The first WL in an entity opens a new load at the insertion point; a
                        ' second one fills the load's second slot.
                        If LL = 0 Then
                            NLOAD = NLOAD + 1
                            For Module1.I = 1 To 3
                                PCM(NLOAD, Module1.I) = MCM0(1, Module1.I)
                            Next Module1.I
                        End If

                        LL = LL + 1
                        B = Mid(A, 3, 1)

                        Module1.J = Asc(B) - 87
                        Module1.K = Len(A)
                        L = InStr(A, "/")
                        ' Without "/" both end values are equal, so "WLY=3" gives 3 and 3; with
                        ' it, "WLY=3/5" gives 3 from before the slash and 5 from after it.
                        If L = 0 Then
                            '両側同じ場合
                            AAW(1) = Mid(A, 5, Module1.K - 4)
                            AAW(2) = AAW(1)
                        End If

                        If L > 0 Then
                            '両側異なる場合
                            AAW(1) = Mid(A, 5, L - 5)
                            AAW(2) = Mid(A, L + 1, Module1.K - L)
                        End If

                        ' PCMNO keeps the axis number, negated when either end value is negative.
                        PCMNO(NLOAD, LL) = Module1.J
                        If AAW(1) < 0 Or AAW(2) < 0 Then PCMNO(NLOAD, LL) = -Module1.J

                        ' Slot LL uses PWCM columns 2·LL−1 and 2·LL.
                        For Module1.I = 1 To 2
                            PWCM(NLOAD, (LL - 1) * 2 + Module1.I) = AAW(Module1.I)
                        Next Module1.I

                        GoTo LOOPX

LOOP20:
                        '座標の格納
                        NICOS = NICOS + 1
                        For Module1.I = 1 To 3
                            BCMDD(NICOS, Module1.I) = MCM0(1, Module1.I)
                        Next Module1.I
                        ML = Len(A)
                        BCMDLG(NICOS) = Mid(A, 2, ML - 2)

                        GoTo LOOP5

LOOP25:
                        ' SET strings have the form SET<name>=<value>: "SETSC=0.05" gives MJ =
                        ' "SC" and sets SC to 0.05. Unknown names are ignored.
                        ML = Len(A)
                        L = InStr(A, "=") : MJ = Mid(A, 4, L - 4)
                        MK = A.Substring(L)
                        If MJ = "NAME" Then TITLEX = MK
                        If MJ = "SC" Then SC = MK
                        If MJ = "E" Then P1 = MK
                        If MJ = "G" Then P2 = MK
                        If MJ = "F" Then P3 = MK
                        If MJ = "S" Then P4 = MK
                        If MJ = "K" Then P5 = MK
                        If MJ = "GRA" Then GRAVI = MK
                        If MJ = "HGR" Then HGRAV = MK
                        GoTo LOOP5

LOOP6:
                        '第３座標

                        NYCOD = NYCOD + 1
                        For Module1.I = 1 To 3
                            YCMNO(NYCOD, Module1.I) = MCM0(1, Module1.I)
                        Next Module1.I
                        Module1.K = Len(A)
                        L = InStr(A, "=")
                        A = A.Substring((A.Length - (Module1.K - L)))

                        M = InStr(A, "/")
                        YC1(NYCOD, 1) = CSng(A.Substring(0, M - 1))

                        Module1.K = Len(A)
                        L = InStr(A, "/")
                        A = A.Substring((A.Length - (Module1.K - L)))

                        M = InStr(A, "/")
                        YC1(NYCOD, 2) = CSng(A.Substring(0, M - 1))

                        Module1.K = Len(A)
                        L = InStr(A, "/")
                        A = A.Substring((A.Length - (Module1.K - L)))
                        YC1(NYCOD, 3) = CSng(A)

                        GoTo LOOP5

' Reaching here continues the field scan; only a MAT string leaves the loop for the material code
' below.
LOOPX:
                    End While

                    '材料データ
                    ML = Len(A)
                    L = InStr(A, "=")
                    Module1.I = Mid(A, 4, L - 4)
                    MJ = A.Substring(L)
                    MATNO(MM) = Module1.I
                    DMATE(Module1.I) = MJ

                    If NMATS < Module1.I Then NMATS = Module1.I

' Every finished TEXT entity, recognised or not, ends here.
LOOP5:

                Case "EOF"
                    FileClose(1)
                    Exit While

                Case Else
                    'Do Nothing
            End Select
        End While

        ' Both sides hold whole numbers, so "< 1" on every axis means exact equality; if several
        ' nodes match, the last one wins.
        For Module1.I = 1 To NBOUN
            For Module1.J = 1 To NPOIN
                Module1.KEYWORD = 0
                For Module1.K = 1 To 3
                    SA = CM3(Module1.I, Module1.K)
                    SB = BCM(Module1.J, Module1.K)
                    If Math.Abs(SA - SB) < 1 Then Module1.KEYWORD = Module1.KEYWORD + 1
                Next Module1.K
                If Module1.KEYWORD = 3 Then
                    CM3NO(Module1.I) = Module1.J
                End If
            Next Module1.J

            If CM3NO(Module1.I) = 0 Then
                MA = CM3(Module1.I, 1) : MB = CM3(Module1.I, 2) : MC = CM3(Module1.I, 3)
                MsgBox("境界節点(Circle)に該当する節点座標が見当たりません" & vbCrLf & "X=" & MA & "  Y=" & MB & "  Z=" & MC & vbCrLf & _
                "境界節点数に加えず無視して続行します", 48, "境界節点 ｴﾗｰ")

                For Module1.L = Module1.I To NBOUN - 1
                    For Module1.K = 1 To 3
                        CM3(Module1.L, Module1.K) = CM3(Module1.L + 1, Module1.K)
                    Next Module1.K
                Next Module1.L
                Module1.I = Module1.I - 1
                NBOUN = NBOUN - 1
                If Module1.I = NBOUN Then Exit For

            End If
        Next Module1.I


        '	111117　大小逆に並んでいる数を並べ替え */

        For Module1.I = 1 To NBOUN - 1
            For Module1.J = Module1.I + 1 To NBOUN
                If CM3NO(Module1.I) > CM3NO(Module1.J) Then
                    Module1.K = CM3NO(Module1.I)
                    CM3NO(Module1.I) = CM3NO(Module1.J)
                    CM3NO(Module1.J) = Module1.K
                End If
            Next Module1.J
        Next Module1.I

        ' "<= 1" accepts a code text placed up to one unit off the node on each axis; the last
        ' matching text wins.
        For Module1.I = 1 To NBOUN
            Module1.K = CM3NO(Module1.I)
            SJ = 0
            For Module1.J = 1 To NICOS
                Module1.KEYWORD = 0
                For Module1.L = 1 To 3
                    SA = BCMDD(Module1.J, Module1.L)
                    SB = BCM(Module1.K, Module1.L)
                    If Math.Abs(SA - SB) <= 1 Then Module1.KEYWORD = Module1.KEYWORD + 1
                Next Module1.L
                If Module1.KEYWORD = 3 Then
                    BCMDN(Module1.I) = BCMDLG(Module1.J)
                    SJ = 1
                End If
            Next Module1.J

            ' Without a matching text the code stays 0.
            If SJ = 0 Then
                MA = BCM(Module1.K, 1) : MB = BCM(Module1.K, 2) : MC = BCM(Module1.K, 3)
                MsgBox("境界節点に一致するText座標が見当たりません" & vbCrLf & "X=" & MA & "  Y=" & MB & "  Z=" & MC & vbCrLf & _
                "境界条件=(000000)として続行します", 48, "境界条件 ｴﾗｰ")
            End If
        Next Module1.I

        '	集中荷重節点座標の一致する節点及び集中荷重の存在を確認する */


        For Module1.I = 1 To NFORC
            For Module1.J = 1 To NPOIN
                Module1.KEYWORD = 0

                For Module1.K = 1 To 3
                    SA = FCM0(Module1.I, Module1.K)
                    SB = BCM(Module1.J, Module1.K)
                    If Math.Abs(SA - SB) < 1 Then Module1.KEYWORD = Module1.KEYWORD + 1
                Next Module1.K

                If Module1.KEYWORD = 3 Then
                    FCMNO(Module1.I) = Module1.J
                End If
            Next Module1.J

            If FCMNO(Module1.I) = 0 Then
                MA = FCM0(Module1.I, 1) : MB = FCM0(Module1.I, 2) : MC = FCM0(Module1.I, 3)
                MsgBox("集中荷重節点(Text)に一致する節点座標が見当たりません" & vbCrLf & "X=" & MA & "  Y=" & MB & "  Z=" & MC & vbCrLf & _
                "集中荷重数に加えず無視して続行します", 48, "集中荷重 ｴﾗｰ")

                For Module1.L = Module1.I To NFORC - 1
                    For Module1.K = 1 To 3
                        FCM0(Module1.L, Module1.K) = FCM0(Module1.L + 1, Module1.K)
                    Next Module1.K
                    For Module1.K = 1 To 6 : FCM(Module1.L, Module1.K) = FCM(Module1.L + 1, Module1.K) : Next Module1.K
                Next Module1.L

                Module1.I = Module1.I - 1
                NFORC = NFORC - 1
                If Module1.I = NFORC Then Exit For

            End If
        Next Module1.I

        'NO.を並べ替え（NO2以降の間に.をいれない）

        For Module1.I = 1 To NFORC - 1
            For Module1.J = Module1.I + 1 To NFORC
                If FCMNO(Module1.I) > FCMNO(Module1.J) Then
                    Module1.K = FCMNO(Module1.I)
                    FCMNO(Module1.I) = FCMNO(Module1.J)
                    FCMNO(Module1.J) = Module1.K
                    For Module1.L = 1 To 6
                        SA = FCM(Module1.I, Module1.L)
                        FCM(Module1.I, Module1.L) = FCM(Module1.J, Module1.L)
                        FCM(Module1.J, Module1.L) = SA
                    Next Module1.L
                End If
            Next Module1.J
        Next Module1.I

        '	分布荷重節点座標の一致するYの節点は座標が一致しなかったので
        '	代わりに、BM-No.を決定し、第２座標を用いて求める

        For Module1.I = 1 To NLOAD
            For Module1.J = 1 To NELEM
                Module1.KEYWORD = 0

                For Module1.K = 1 To 3
                    SA = PCM(Module1.I, Module1.K)
                    SB = YC(Module1.J, Module1.K)
                    If Math.Abs(SA - SB) < 0.6 Then Module1.KEYWORD = Module1.KEYWORD + 1
                Next Module1.K

                If Module1.KEYWORD = 3 Then
                    LMEMB(Module1.I) = Module1.J
                End If
            Next Module1.J

            If LMEMB(Module1.I) = 0 Then
                MA = PCM(Module1.I, 1) : MB = PCM(Module1.I, 2) : MC = PCM(Module1.I, 3)
                MsgBox("分布荷重部材(Text)に一致する部材が見当たりません" & vbCrLf & "X=" & MA & "  Y=" & MB & "  Z=" & MC & vbCrLf & _
                "分布荷重数に加えず無視して続行します", 48, "分布荷重 ｴﾗｰ")

                For Module1.L = Module1.I To NLOAD - 1
                    For Module1.K = 1 To 3
                        PCM(Module1.L, Module1.K) = PCM(Module1.L + 1, Module1.K)
                    Next Module1.K
                    For Module1.K = 1 To 4 : PWCM(Module1.L, Module1.K) = PWCM(Module1.L + 1, Module1.K) : Next Module1.K
                    For Module1.K = 1 To 2 : PCMNO(Module1.L, Module1.K) = PCMNO(Module1.L + 1, Module1.K) : Next Module1.K
                Next Module1.L

                Module1.I = Module1.I - 1
                NLOAD = NLOAD - 1
                If Module1.I = NLOAD Then Exit For

            End If
        Next Module1.I

        ' For each load, the member's local axes are built and used to decide which stored column
        ' each load component goes into and with what sign.
        ReDim WL(2)
        ReDim TC(NELEM, 3, 3)
        For ILOAD = 1 To NLOAD
            IELEM = LMEMB(ILOAD)
            IO = RCM(IELEM, 1)
            JO = RCM(IELEM, 2)
            XI = BCM(IO, 1)
            YI = BCM(IO, 2)
            ZI = BCM(IO, 3)
            XJ = BCM(JO, 1)
            YJ = BCM(JO, 2)
            ZJ = BCM(JO, 3)
            AL = Math.Sqrt((XJ - XI) ^ 2 + (YJ - YI) ^ 2 + (ZJ - ZI) ^ 2)
            ' A zero-length member skips the axis setup, so its TC entries are not set here and,
            ' if still zero, both WL entries come out as 4.
            If AL = 0 Then GoTo 500
            CU(1) = (XJ - XI) / AL
            CU(2) = (YJ - YI) / AL
            CU(3) = (ZJ - ZI) / AL

            ' CC is the unit vector of the axis named by WLS (X, Y, Z give 1, 2, 3); WLS is still
            ' X, Y or Z here because "W" is only set later by YCOD matching.
            For Module1.I = 1 To NDIME : CC(Module1.I) = 0 : Next Module1.I
            Module1.I = Asc(WLS(IELEM)) - 87
            CC(Module1.I) = 1
            ' Local z is local x crossed with the reference axis, normalised, and local y is z
            ' crossed with x. For a member along +X with WLS "Y": CU=(1,0,0), CW=(0,0,1),
            ' CV=(0,1,0).
            CW(1) = CU(2) * CC(3) - CU(3) * CC(2)
            CW(2) = CU(3) * CC(1) - CU(1) * CC(3)
            CW(3) = CU(1) * CC(2) - CU(2) * CC(1)
            ACW = Math.Sqrt((CW(1)) ^ 2 + (CW(2)) ^ 2 + (CW(3)) ^ 2)
            For Module1.I = 1 To NDIME
                CW(Module1.I) = CW(Module1.I) / ACW
            Next Module1.I
            CV(1) = CW(2) * CU(3) - CW(3) * CU(2)
            CV(2) = CW(3) * CU(1) - CW(1) * CU(3)
            CV(3) = CW(1) * CU(2) - CW(2) * CU(1)
            For Module1.I = 1 To NDIME
                TC(IELEM, Module1.I, 1) = CU(Module1.I)
                TC(IELEM, Module1.I, 2) = CV(Module1.I)
                TC(IELEM, Module1.I, 3) = CW(Module1.I)
            Next Module1.I
500:
            ' JL 0 sets EQ to (·,0,1) to read TC's local z column, and JL 1 sets it to (·,1,0) for
            ' local y; a component within 0.001 of ±1 names that global axis with its sign. In the
            ' +X example WL(1)=3 and WL(2)=2.
            For JL = 0 To 1
                WL(JL + 1) = 0
                FL = 1
                EQ(3 - JL) = FL
                EQ(2 + JL) = 0
                For Module1.I = 1 To 3
                    EF(Module1.I) = 0
                    For Module1.J = 2 To 3
                        EF(Module1.I) = EF(Module1.I) + TC(IELEM, Module1.I, Module1.J) * EQ(Module1.J)
                    Next Module1.J
                Next Module1.I
                For Module1.I = 1 To 3
                    If EF(Module1.I) > 0.999 And EF(Module1.I) < 1.001 Then WL(JL + 1) = Module1.I
                    If EF(Module1.I) < -0.999 And EF(Module1.I) > -1.001 Then WL(JL + 1) = -Module1.I
                Next Module1.I
                If WL(JL + 1) = 0 Then WL(JL + 1) = 4
            Next JL

            ' For each load slot, K takes the sign of the WL entry on the same axis (1 if none).
            ' Loads along the WLS axis go to MATW columns 3 and 4 and MATNO1 column 2, others to
            ' columns 1 and 2 and column 1; in the +X example "WLY=3/5" puts 3 and 5 in columns 3
            ' and 4.
            JJ = Asc(WLS(IELEM)) - 87
            For Module1.I = 1 To 2
                Module1.K = 1
                For Module1.J = 1 To 2
                    If Math.Abs(PCMNO(ILOAD, Module1.I)) = Math.Abs(WL(Module1.J)) Then Module1.K = WL(Module1.J) / Math.Abs(WL(Module1.J))
                Next Module1.J
                If PCMNO(ILOAD, Module1.I) <> 0 Then
                    KK = (Module1.I - 1) * 2
                    If Math.Abs(PCMNO(ILOAD, Module1.I)) = JJ Then
                        MATW(ILOAD, 3) = PWCM(ILOAD, KK + 1) * Module1.K
                        MATW(ILOAD, 4) = PWCM(ILOAD, KK + 2) * Module1.K
                        MATNO1(ILOAD, 2) = PCMNO(ILOAD, Module1.I)
                    Else
                        MATW(ILOAD, 1) = PWCM(ILOAD, KK + 1) * Module1.K
                        MATW(ILOAD, 2) = PWCM(ILOAD, KK + 2) * Module1.K
                        MATNO1(ILOAD, 1) = PCMNO(ILOAD, Module1.I)
                    End If
                End If
            Next Module1.I

        Next ILOAD


        ' Loads are ordered by member number, with their MATW and MATNO1 rows moving along.
        For Module1.I = 1 To NLOAD - 1
            For Module1.J = Module1.I + 1 To NLOAD
                If LMEMB(Module1.I) > LMEMB(Module1.J) Then
                    Module1.K = LMEMB(Module1.I)
                    LMEMB(Module1.I) = LMEMB(Module1.J)
                    LMEMB(Module1.J) = Module1.K
                    For Module1.L = 1 To 4
                        SA = MATW(Module1.I, Module1.L)
                        MATW(Module1.I, Module1.L) = MATW(Module1.J, Module1.L)
                        MATW(Module1.J, Module1.L) = SA
                    Next Module1.L
                    For Module1.L = 1 To 2
                        SA = MATNO1(Module1.I, Module1.L)
                        MATNO1(Module1.I, Module1.L) = MATNO1(Module1.J, Module1.L)
                        MATNO1(Module1.J, Module1.L) = SA
                    Next Module1.L
                End If
            Next Module1.J
        Next Module1.I

        ' PROPS rows are material numbers; the columns used below run from 1 to 13.
        ReDim PROPS(NMATS, NPROP) : ReDim MATER(NMATS)

        ' Defaults apply when no SET string gave the value, so an explicit 0 cannot be set this
        ' way.
        If P1 = 0 Then P1 = 2100
        If P2 = 0 Then P2 = 810
        If P3 = 0 Then P3 = 2.4
        If P4 = 0 Then P4 = 1.6
        If P5 = 0 Then P5 = 1

        ' With no MAT string read, a single empty material row is made and the jump also skips the
        ' YCOD matching below.
        If NMATS < 1 Then
            ReDim PROPS(1, NPROP) : ReDim MATER(1)
            GoTo 1000
        End If

        For Module1.I = 1 To NMATS
            ' Reset for each material, so a text that no routine recognises leaves zeros rather
            ' than the previous material's values.
            FF = 0 : FB = 0
            MJ = DMATE(Module1.I)
            ML = Len(MJ)

            AA = 0
            IK = 0
            IY = 0
            IZ = 0
            IJ = 0
            ZY = 0
            ZZ = 0
            Module1.KEYWORD = 0
            ' M1 to M8 are the first one to eight characters, empty when the text is shorter;
            ' MATDATA1 matches on them.
            M1 = "" : If ML >= 1 Then M1 = Mid(MJ, 1, 1)
            M2 = "" : If ML >= 2 Then M2 = Mid(MJ, 1, 2)
            M3 = "" : If ML >= 3 Then M3 = Mid(MJ, 1, 3)
            M4 = "" : If ML >= 4 Then M4 = Mid(MJ, 1, 4)
            M5 = "" : If ML >= 5 Then M5 = Mid(MJ, 1, 5)
            M6 = "" : If ML >= 6 Then M6 = Mid(MJ, 1, 6)
            M7 = "" : If ML >= 7 Then M7 = Mid(MJ, 1, 7)
            M8 = "" : If ML >= 8 Then M8 = Mid(MJ, 1, 8)
            ' An unmatched first letter leaves every section value at 0 and MATER empty.
            If M1 = "L" Or M1 = "C" Or M1 = "H" Then MATDATA1()
            If M1 = "B" Or M1 = "P" Then MATDATA2() : MATER(Module1.I) = DMATE(Module1.I)
            If M1 = "F" Or M1 = "K" Then MATDATA3() : MATER(Module1.I) = "-"

            PROPS(Module1.I, 1) = P1
            PROPS(Module1.I, 2) = P2
            PROPS(Module1.I, 10) = P3
            PROPS(Module1.I, 11) = P4
            PROPS(Module1.I, 12) = P5
            PROPS(Module1.I, 13) = GRAVI
            ' Materials starting with "K" get no gravity value.
            If M1 = "K" Then PROPS(Module1.I, 13) = 0

            ' A "/a*b" suffix read by OURYOKU replaces columns 10 and 11 with a and b.
            If FF <> 0 Then PROPS(Module1.I, 10) = FF : PROPS(Module1.I, 11) = FB

            PROPS(Module1.I, 3) = AA
            PROPS(Module1.I, 9) = IK
            ' The test reads the last two characters of MJ as the material routine left it, using
            ' ML as that routine last set it; a "*0" ending leaves columns 4 to 8 at zero.
            If ML > 0 Then
                If Mid(MJ, ML - 1, 2) = "*0" Then
                    MATER(Module1.I) = MATER(Module1.I) & "*0"
                Else
                    PROPS(Module1.I, 4) = IY
                    PROPS(Module1.I, 5) = IZ
                    PROPS(Module1.I, 6) = IJ
                    PROPS(Module1.I, 7) = ZY
                    PROPS(Module1.I, 8) = ZZ
                End If
            End If
        Next Module1.I

        '	端の座標と端に存在する材料を確認し、部材に指定する */

        For Module1.I = 1 To NYCOD
            OK = 0
            For Module1.J = 1 To NELEM
                Module1.KEYWORD = 0

                For Module1.K = 1 To 3
                    SA = YCMNO(Module1.I, Module1.K)
                    SB = YC(Module1.J, Module1.K)
                    If Math.Abs(SA - SB) < 1 Then Module1.KEYWORD = Module1.KEYWORD + 1
                Next Module1.K

                If Module1.KEYWORD = 3 Then
                    WLS(Module1.J) = "W"
                    OK = 1
                    For Module1.K = 1 To 3
                        YCW(Module1.J, Module1.K) = YC1(Module1.I, Module1.K)
                    Next Module1.K
                End If
            Next Module1.J
            If OK = 0 Then
                MA = YCMNO(Module1.I, 1)
                MB = YCMNO(Module1.I, 2)
                MC = YCMNO(Module1.I, 3)
                MsgBox("第３座標指定位置(Text)に一致する部材が見当たりません" & vbCrLf & "X=" & MA & "  Y=" & _
                 MB & "  Z=" & MC & vbCrLf & "第３座標を無視して続行します", 48, "第３座標 ｴﾗｰ")
            End If
        Next Module1.I


1000:
        MCUTN = 2

        ' Output arrays are sized to the final counts, after unmatched circles, forces and loads
        ' have been removed.
        ReDim COORD(NPOIN, 3) : ReDim LNODS(NELEM, 2) : ReDim LMATS(NELEM), YCODL(NELEM), YCODP(NELEM, 3)
        ReDim CUTLE(NELEM), NCUTP(NELEM), LCODE(NELEM, 12), BUZAIL(NELEM), WGRAV(NELEM), ZAKTL(NELEM)
        ReDim LBOUN(NBOUN), FIXED(NBOUN), VFIXD(NBOUN, NDOFS)
        ReDim LFORC(NFORC), FORCE(NFORC, NDOFS)
        ReDim LLOAD(NLOAD), VLOAD(NLOAD, 4), HLOAD(NLOAD, 2)


        ' SC scales drawing units to model units; without a SETSC string a factor of 0.1 is used.
        If SC = 0 Then SC = 0.1

        For Module1.I = 1 To NPOIN
            For Module1.J = 1 To 3
                ' Scales the magnitude, rounds it to one decimal and restores the sign: with
                ' SC=0.1, -1234 becomes 1234 → 123.4 → -123.4.
                COORD(Module1.I, Module1.J) = CInt(Math.Abs(BCM(Module1.I, Module1.J)) * SC * 10) / 10
                If BCM(Module1.I, Module1.J) < 0 Then COORD(Module1.I, Module1.J) = COORD(Module1.I, Module1.J) * -1
            Next Module1.J
        Next Module1.I


        For Module1.I = 1 To NELEM
            For Module1.J = 1 To 2
                LNODS(Module1.I, Module1.J) = RCM(Module1.I, Module1.J)
            Next Module1.J
            ' Layer number (TIKURC) maps to material number through MATNO.
            LMATS(Module1.I) = MATNO(TIKURC(Module1.I))
            YCODL(Module1.I) = WLS(Module1.I)
            ' "W" members take their YCOD vector; the others get 1 in the column of their
            ' reference axis.
            If YCODL(Module1.I) = "W" Then
                For Module1.J = 1 To 3
                    YCODP(Module1.I, Module1.J) = YCW(Module1.I, Module1.J)
                Next Module1.J
            Else
                II = Asc(YCODL(Module1.I)) - 87
                YCODP(Module1.I, II) = 1
            End If
            CUTLE(Module1.I) = 0
            NCUTP(Module1.I) = 2

            For Module1.J = 1 To 12
                LCODE(Module1.I, Module1.J) = MBP(Module1.I, Module1.J)
            Next Module1.J
            WGRAV(Module1.I) = WYC(Module1.I)
        Next Module1.I

        ' Boundary nodes stay in the ascending order sorted earlier, each with its code.
        For Module1.I = 1 To NBOUN
            LBOUN(Module1.I) = CM3NO(Module1.I)
            FIXED(Module1.I) = BCMDN(Module1.I)
        Next Module1.I

        ' Copies NDOFS components per force from the six stored in FCM.
        For Module1.I = 1 To NFORC
            LFORC(Module1.I) = FCMNO(Module1.I)
            For Module1.J = 1 To NDOFS
                FORCE(Module1.I, Module1.J) = FCM(Module1.I, Module1.J)
            Next Module1.J
        Next Module1.I

        ' VLOAD holds the four MATW values and HLOAD the signed load axes from MATNO1.
        For Module1.I = 1 To NLOAD
            LLOAD(Module1.I) = LMEMB(Module1.I)
            For Module1.J = 1 To 4
                VLOAD(Module1.I, Module1.J) = MATW(Module1.I, Module1.J)
            Next Module1.J
            HLOAD(Module1.I, 1) = MATNO1(Module1.I, 1)
            HLOAD(Module1.I, 2) = MATNO1(Module1.I, 2)
        Next Module1.I


        '-----チェック用-----
        SAMIN = 0
        For Module1.K = 1 To 3
            SAMIN = SAMIN + Math.Abs(COORD(1, Module1.K) - COORD(2, Module1.K))
        Next Module1.K
        PP1 = 1 : PP2 = 2
        For Module1.I = 1 To NPOIN
            For Module1.J = Module1.I + 1 To NPOIN
                SA = 0
                For Module1.K = 1 To 3
                    SA = SA + Math.Abs(COORD(Module1.I, Module1.K) - COORD(Module1.J, Module1.K))
                Next Module1.K
                If SA < SAMIN Then SAMIN = SA : PP1 = Module1.I : PP2 = Module1.J
                ' Every pair closer than ZS gets its own warning, besides the closest-pair report
                ' after the loop.
                If SA < ZS Then
                    MsgBox("節点が接近しています" & vbCrLf & "節点No," & Module1.I & "～節点No," & Module1.J & " = " & SA & vbCrLf & _
                    "続行します(後でﾁｪｯｸして下さい)", 16, "部材図形ｴﾗｰ?")
                End If
            Next Module1.J
        Next Module1.I
        ' Reports the closest pair only when it is 10 or less apart.
        If SAMIN <= 10 Then MsgBox("最も接近している節点の３軸距離は" & vbCrLf & "節点No," & PP1 & "～節点No," & _
                                           PP2 & " = " & SAMIN & vbCrLf & "続行します(確認して下さい)", 48, "最接近節点座標")

        ' A member end is reported when its node appears at no other member end and carries no
        ' support or force; a member can be listed twice, once for each end.
        If ZH = 1 Then
            MSG = ""
            For Module1.I = 1 To NELEM

                For Module1.J = 1 To 2
                    Module1.KEYWORD = 0
                    II = LNODS(Module1.I, Module1.J)
                    For Module1.K = 1 To NELEM
                        For Module1.L = 1 To 2
                            If II = LNODS(Module1.K, Module1.L) Then Module1.KEYWORD = Module1.KEYWORD + 1
                        Next Module1.L
                    Next Module1.K
                    For Module1.M = 1 To NBOUN
                        If II = LBOUN(Module1.M) Then Module1.KEYWORD = 2
                    Next Module1.M
                    For Module1.M = 1 To NFORC
                        If II = LFORC(Module1.M) Then Module1.KEYWORD = 2
                    Next Module1.M
                    If Module1.KEYWORD < 2 Then MSG = MSG & Module1.I & ","

                Next Module1.J

            Next Module1.I

            If MSG <> "" Then
                MsgBox("部材端に接続部材がありません" & vbCrLf & "部材No,=" & MSG & vbCrLf & _
                                       "続行します(確認して下さい)", 48, "端接続部材の有無")
            End If

        End If


        ' Two members are doubled when they join the same two nodes in either order; each pair is
        ' listed as "i=j".
        If ZD = 1 Then
            MSG = ""
            For Module1.I = 1 To NELEM - 1
                II = LNODS(Module1.I, 1) : JJ = LNODS(Module1.I, 2)
                For Module1.J = Module1.I + 1 To NELEM
                    Module1.KEYWORD = 0
                    KK = LNODS(Module1.J, 1) : LL = LNODS(Module1.J, 2)
                    If II = KK And JJ = LL Then Module1.KEYWORD = 1
                    If II = LL And JJ = KK Then Module1.KEYWORD = 1
                    If Module1.KEYWORD = 1 Then MSG = MSG & Module1.I & "=" & Module1.J & ","
                Next Module1.J
            Next Module1.I

            If MSG <> "" Then
                MsgBox("部材が二重になっています" & vbCrLf & "部材No,→" & MSG & vbCrLf & _
                                       "続行します(後でﾁｪｯｸして下さい)", 16, "部材図形ｴﾗｰ?")
            End If

        End If
        ' The imported model is a new, unsaved one: KEYWORD no longer a counter, no results, and
        ' FL0 no longer the drawing, so a save asks for a name and never writes over the .DXF.
        Module1.KEYWORD = 0 : FL0 = "" : MARIAN = 0
        Me.Close() : Exit Sub

' Any runtime error in Load or in the helpers it calls lands here; the file is closed and the same
' reset as on success is done, but no checks run.
ErrorHandler:
        MsgBox(A & vbCrLf & "ｴﾗｰNo:" & Err.Number & "…" & ErrorToString(Err.Number), 16)
        FileClose(1)
        Module1.KEYWORD = 0 : FL0 = "" : MARIAN = 0
        Me.Close()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Sets MATER(Module1.I) and the section values from a fixed table keyed by the leading
    ''' characters in M2 to M8. Every If is tested, so when several keys match, the last one wins; a
    ''' text matching none leaves MATER unset and the values at zero.
    ''' </summary>
    Private Sub MATDATA1()

        If M2 = "L5" Then
            MATER(Module1.I) = "L50*50*6"
            AA = 5.644
            IY = 12.6
            IZ = 12.6
            IJ = 0.676
            ZY = 3.55
            ZZ = 3.55
            IK = 0.96
            ZJ = 1.12
        End If

        If M2 = "L6" Then
            MATER(Module1.I) = "L65*65*6"
            AA = 7.527
            IY = 29.4
            IZ = 29.4
            IJ = 0.892
            ZY = 6.27
            ZZ = 6.27
            IK = 1.27
            ZJ = 1.49
        End If

        ' Both the short form and the full name are accepted for this entry.
        If M5 = "L75*6" Or M8 = "L75*75*6" Then
            MATER(Module1.I) = "L75*75*6"
            AA = 8.727
            IY = 46.1
            IZ = 46.1
            IJ = 1.03
            ZY = 8.47
            ZZ = 8.47
            IK = 1.47
            ZJ = 1.71
        End If

        If M5 = "L75*9" Or M8 = "L75*75*9" Then
            MATER(Module1.I) = "L75*75*9"
            AA = 12.69
            IY = 64.4
            IZ = 64.4
            IJ = 3.42
            ZY = 12.1
            ZZ = 12.1
            IK = 1.45
        End If


        If M2 = "L9" Then
            MATER(Module1.I) = "L90*90*10"
            AA = 17.0
            IY = 125.0
            IZ = 125.0
            IJ = 5.66
            ZY = 19.5
            ZZ = 19.5
            IK = 1.75
        End If

        If M2 = "L1" Then
            MATER(Module1.I) = "L100*100*10"
            AA = 19.0
            IY = 175.0
            IZ = 175.0
            IJ = 6.33
            ZY = 24.4
            ZZ = 24.4
            IK = 1.95
        End If

        If M3 = "C10" Then
            MATER(Module1.I) = "C100*50*5"
            AA = 11.92
            IY = 189.0
            IZ = 26.9
            IJ = 1.76
            ZY = 37.8
            ZZ = 7.82
            IK = 1.5
        End If

        If M3 = "C12" Then
            MATER(Module1.I) = "C125*65*6"
            AA = 17.11
            IY = 425.0
            IZ = 65.5
            IJ = 3.0
            ZY = 68.0
            ZZ = 14.4
            IK = 1.96
        End If

        If M3 = "C15" Then
            MATER(Module1.I) = "C150*75*6.5"
            AA = 23.71
            IY = 864.0
            IZ = 122.0
            IJ = 6.19
            ZY = 115.0
            ZZ = 23.6
            IK = 2.27
        End If

        If M3 = "C18" Then
            MATER(Module1.I) = "C180*75*7"
            AA = 27.2
            IY = 1380.0
            IZ = 137.0
            IJ = 7.6
            ZY = 154.0
            ZZ = 25.5
            IK = 2.24
        End If

        If M3 = "C20" Then
            MATER(Module1.I) = "C200*90*8"
            AA = 38.65
            IY = 2490.0
            IZ = 286.0
            IJ = 17.7
            ZY = 249.0
            ZZ = 45.9
            IK = 2.72
        End If

        If M3 = "C25" Then
            MATER(Module1.I) = "C250*90*9"
            AA = 44.07
            IY = 4180.0
            IZ = 306.0
            IJ = 18.6
            ZY = 335.0
            ZZ = 46.5
            IK = 2.64
        End If


        If M3 = "C30" Then
            MATER(Module1.I) = "C300*90*9"
            AA = 48.57
            IY = 6440.0
            IZ = 325.0
            IJ = 19.8
            ZY = 429.0
            ZZ = 48.0
            IK = 2.59
        End If


        If M6 = "H100*1" Then
            MATER(Module1.I) = "H100*100*6*8"
            AA = 21.59
            IY = 378.0
            IZ = 134.0
            IJ = 4.01
            ZY = 75.6
            ZZ = 26.7
            IK = 2.49
        End If


        If M3 = "H12" Then
            MATER(Module1.I) = "H125*125*6.5*9"
            AA = 30.0
            IY = 839.0
            IZ = 293.0
            IJ = 7.05
            ZY = 134.0
            ZZ = 46.9
            IK = 3.13
        End If

        If M3 = "H14" Then
            MATER(Module1.I) = "H148*100*6*9"
            AA = 26.35
            IY = 1000.0
            IZ = 150.0
            IJ = 5.79
            ZY = 135.0
            ZZ = 30.1
            IK = 2.39
        End If

        If M6 = "H150*7" Then
            MATER(Module1.I) = "H150*75*5*7"
            AA = 17.85
            IY = 666.0
            IZ = 49.5
            IJ = 2.28
            ZY = 88.8
            ZZ = 13.2
            IK = 1.66
        End If

        If M6 = "H150*1" Then
            MATER(Module1.I) = "H150*150*7*10"
            AA = 39.65
            IY = 1620.0
            IZ = 563.0
            IJ = 11.5
            ZY = 216.0
            ZZ = 75.1
            IK = 3.77
        End If

        If M6 = "H175*9" Then
            MATER(Module1.I) = "H175*90*5*8"
            AA = 22.9
            IY = 1210.0
            IZ = 97.5
            IJ = 3.73
            ZY = 138.0
            ZZ = 21.7
            IK = 2.06
        End If

        If M6 = "H175*1" Then
            MATER(Module1.I) = "H175*175*7.5*11"
            AA = 51.42
            IY = 2900.0
            IZ = 984.0
            IJ = 17.7
            ZY = 331.0
            ZZ = 112.0
            IK = 4.37
        End If

        If M3 = "H19" Then
            MATER(Module1.I) = "H194*150*6*9"
            AA = 38.11
            IY = 2630.0
            IZ = 507.0
            IJ = 8.56
            ZY = 271.0
            ZZ = 67.6
            IK = 3.65
        End If

        If M6 = "H200*1" Then
            MATER(Module1.I) = "H200*100*5.5*8"
            AA = 26.67
            IY = 1810.0
            IZ = 134.0
            IJ = 4.43
            ZY = 181.0
            ZZ = 26.7
            IK = 2.24
        End If

        If M6 = "H200*2" Then
            MATER(Module1.I) = "H200*200*8*12"
            AA = 63.53
            IY = 4720.0
            IZ = 1600.0
            IJ = 26.0
            ZY = 472.0
            ZZ = 160.0
            IK = 5.02
        End If

        If M3 = "H24" Then
            MATER(Module1.I) = "H244*175*7*11"
            AA = 55.49
            IY = 6040.0
            IZ = 984.0
            IJ = 18.1
            ZY = 495.0
            ZZ = 112.0
            IK = 4.21
        End If

        If M6 = "H250*1" Then
            MATER(Module1.I) = "H250*125*6*9"
            AA = 36.97
            IY = 3960.0
            IZ = 294.0
            IJ = 7.75
            ZY = 317.0
            ZZ = 47.0
            IK = 2.82
        End If

        If M6 = "H250*2" Then
            MATER(Module1.I) = "H250*250*9*14"
            AA = 91.43
            IY = 10700.0
            IZ = 3650.0
            IJ = 51.1
            ZY = 860.0
            ZZ = 292.0
            IK = 6.32
        End If

        If M3 = "H29" Then
            MATER(Module1.I) = "H294*200*8*12"
            AA = 71.05
            IY = 11100.0
            IZ = 1600.0
            IJ = 27.6
            ZY = 756.0
            ZZ = 160.0
            IK = 4.75
        End If

        If M6 = "H300*1" Then
            MATER(Module1.I) = "H300*150*6.5*9"
            AA = 46.78
            IY = 7210.0
            IZ = 508.0
            IJ = 9.87
            ZY = 481.0
            ZZ = 67.7
            IK = 3.29
        End If

        If M6 = "H300*3" Then
            MATER(Module1.I) = "H300*300*10*15"
            AA = 118.4
            IY = 20200.0
            IZ = 6750.0
            IJ = 76.5
            ZY = 1350.0
            ZZ = 450.0
            IK = 7.55
        End If

        If M3 = "H34" Then
            MATER(Module1.I) = "H340*250*9*14"
            AA = 99.53
            IY = 21200.0
            IZ = 3650.0
            IJ = 53.3
            ZY = 1250.0
            ZZ = 292.0
            IK = 6.05
        End If

        If M6 = "H350*1" Then
            MATER(Module1.I) = "H350*175*7*11"
            AA = 62.91
            IY = 13500.0
            IZ = 984.0
            IJ = 19.3
            ZY = 771.0
            ZZ = 112.0
            IK = 3.96
        End If

        If M6 = "H350*3" Then
            MATER(Module1.I) = "H350*350*12*19"
            AA = 171.9
            IY = 39800.0
            IZ = 13600.0
            IJ = 178.0
            ZY = 2280.0
            ZZ = 776.0
            IK = 8.89
        End If

        If M3 = "H39" Then
            MATER(Module1.I) = "H390*300*10*16"
            AA = 133.2
            IY = 37900.0
            IZ = 7200.0
            IJ = 93.9
            ZY = 1940.0
            ZZ = 480.0
            IK = 7.35
        End If

        If M6 = "H400*2" Then
            MATER(Module1.I) = "H400*200*8*13"
            AA = 83.37
            IY = 23500.0
            IZ = 1740.0
            IJ = 35.7
            ZY = 1170.0
            ZZ = 174.0
            IK = 4.56
        End If

        If M6 = "H400*4" Then
            MATER(Module1.I) = "H400*400*13*21"
            AA = 218.7
            IY = 66600.0
            IZ = 22400.0
            IJ = 273.0
            ZY = 3330.0
            ZZ = 1120.0
            IK = 10.1
        End If

        If M3 = "H44" Then
            MATER(Module1.I) = "H440*300*11*18"
            AA = 153.9
            IY = 54700.0
            IZ = 8110.0
            IJ = 135.0
            ZY = 2490.0
            ZZ = 540.0
            IK = 7.26
        End If

        If M4 = "H450" Then
            MATER(Module1.I) = "H450*200*9*14"
            AA = 95.43
            IY = 32900.0
            IZ = 1870.0
            IJ = 46.8
            ZY = 1460.0
            ZZ = 187.0
            IK = 4.43
        End If

        If M3 = "H50" Then
            MATER(Module1.I) = "H500*200*10*16"
            AA = 112.2
            IY = 46800.0
            IZ = 2140.0
            IJ = 70.2
            ZY = 1870.0
            ZZ = 214.0
            IK = 4.36
        End If

        If M3 = "H48" Then
            MATER(Module1.I) = "H488*300*11*18"
            AA = 159.2
            IY = 68900.0
            IZ = 8110.0
            IJ = 137.0
            ZY = 2820.0
            ZZ = 540.0
            IK = 7.14
        End If

        If M3 = "H58" Then
            MATER(Module1.I) = "H588*300*12*20"
            AA = 187.2
            IY = 114000.0
            IZ = 9010.0
            IJ = 192.0
            ZY = 3890.0
            ZZ = 601.0
            IK = 6.94
        End If

        If M2 = "H6" Then
            MATER(Module1.I) = "H600*200*11*17"
            AA = 131.7
            IY = 75600.0
            IZ = 2270.0
            IJ = 90.6
            ZY = 2520.0
            ZZ = 227.0
            IK = 4.16
        End If

        If M2 = "H7" Then
            MATER(Module1.I) = "H700*300*13*24"
            AA = 231.5
            IY = 197000.0
            IZ = 10800.0
            IJ = 324.0
            ZY = 5640.0
            ZZ = 721.0
            IK = 6.83
        End If

        If M2 = "H8" Then
            MATER(Module1.I) = "H800*300*14*26"
            AA = 263.5
            IY = 286000.0
            IZ = 11700.0
            IJ = 420.0
            ZY = 7160.0
            ZZ = 781.0
            IK = 6.67
        End If

        If M2 = "H9" Then
            MATER(Module1.I) = "H900*300*16*28"
            AA = 305.8
            IY = 404000.0
            IZ = 12600.0
            IJ = 554.0
            ZY = 8990.0
            ZZ = 842.0
            IK = 6.43
        End If


        '	非対称H  */
        If M4 = "H414" Then
            MATER(Module1.I) = "H414*405*18*28"
            AA = 295.4
            IY = 92800.0
            IZ = 31000.0
            IJ = 662.0
            ZY = 4480.0
            ZZ = 1530.0
            IK = 10.2
        End If

        If M4 = "H428" Then
            MATER(Module1.I) = "H428*407*20*35"
            AA = 360.7
            IY = 119000.0
            IZ = 39400.0
            IJ = 1258.0
            ZY = 5570.0
            ZZ = 1930.0
            IK = 10.4
        End If
        If M4 = "H458" Then
            MATER(Module1.I) = "H458*417*30*50"
            AA = 528.6
            IY = 187000.0
            IZ = 60500.0
            IJ = 3797.0
            ZY = 8170.0
            ZZ = 2900.0
            IK = 10.7
        End If
        If M4 = "H498" Then
            MATER(Module1.I) = "H498*432*45*70"
            AA = 770.1
            IY = 298000.0
            IZ = 94400.0
            IJ = 10966.0
            ZY = 12000.0
            ZZ = 4370.0
            IK = 11.1
        End If
        ' A "/a*b" suffix is split off and read by OURYOKU; the table match above used the
        ' prefixes, so the suffix does not affect it.
        ML = Len(MJ) : L = InStr(MJ, "/")
        If L <> 0 Then
            SMJ = MJ.Substring(L)
            MJ = MJ.Substring(0, L - 1)
            OURYOKU()
        End If
    End Sub


    ''' <summary>
    ''' Computes section values from a dimension string: a two-letter type followed by H*SB*W*F,
    ''' each divided by ten (PP takes H*thickness, BS adds a fifth value S). "BH200*100*5.5*8" gives
    ''' H=20, SB=10, W=0.55, F=0.8, AA about 26.1 and IY 1760 after FIVEDIGITS. An extra "*" field
    ''' sets KEYWORD to 1, which zeroes the bending values at the end.
    ''' </summary>
    Private Sub MATDATA2()
        Module1.KEYWORD = 0
        ML = Len(MJ)
        L = InStr(MJ, "/")
        Dim PT As Object
        ' The suffix is split off first (OURYOKU sets FF and FB) and DMATE keeps the text without
        ' it, which Load then uses for MATER.
        If L <> 0 Then SMJ = MJ.Substring(L) : MJ = MJ.Substring(0, L - 1) : OURYOKU() : DMATE(Module1.I) = MJ

        MN = MJ.Substring(0, 2)
        ML = Len(MJ) : MJ = MJ.Substring(2)
        ML = Len(MJ) : L = InStr(MJ, "*")
        H = CDbl(MJ.Substring(0, L - 1)) / 10.0 : MJ = Mid(MJ, L + 1, ML - L)
        If MN <> "PP" Then
            ML = Len(MJ) : L = InStr(MJ, "*")
            SB = CDbl(MJ.Substring(0, L - 1)) / 10.0 : MJ = Mid(MJ, L + 1, ML - L)
            ML = Len(MJ) : L = InStr(MJ, "*")
            W = CDbl(MJ.Substring(0, L - 1)) / 10.0 : MJ = Mid(MJ, L + 1, ML - L)
            ML = Len(MJ) : L = InStr(MJ, "*")
            ' For BS the fourth field is not read here; the BS case reads F and S itself from the
            ' remaining text and the L just found.
            If MN <> "BS" Then
                If L = 0 Then
                    ' The last field may end the text or be followed by another "*" field, which
                    ' marks KEYWORD.
                    F = CDbl(MJ) / 10.0
                Else
                    F = CDbl(MJ.Substring(0, L - 1)) / 10.0 : Module1.KEYWORD = 1
                End If
            End If
        End If

        ' E1 and E2 add up to H and split the depth at the centroid; IY sums the cubes of the
        ' parts about that line, and ZY divides by E1.
        If MN = "BT" Then
            H1 = H - F : B1 = SB - W
            AA = H * SB - H1 * B1
            E1 = (W * H ^ 2 + 2 * B1 * F * H - B1 * F ^ 2) / (2 * (B1 * F + W * H))
            E2 = (B1 * F ^ 2 + W * H ^ 2) / (2 * (B1 * F + W * H))
            IY = (SB * E2 ^ 3 - B1 * (E2 - F) ^ 3 + W * E1 ^ 3) / 3
            ZY = IY / E1
            E1 = SB / 2
            IZ = (F * SB ^ 3 + (H1 * W ^ 3)) / 12
            IJ = (SB * F ^ 3 + H1 * W ^ 3) / 3
            ZZ = IZ / E1
            If IZ < IY Then
                IK = Math.Sqrt(IZ / AA)
            Else
                IK = Math.Sqrt(IY / AA)
            End If
        End If

        ' The Y values are as in the previous case; for Z the same centroid split is made across
        ' SB with the roles of H/F and SB/W exchanged, and IK is divided by 1.56.
        If MN = "BL" Then
            H1 = H - F : B1 = SB - W
            AA = H * SB - H1 * B1
            E1 = (W * H ^ 2 + 2 * B1 * F * H - B1 * F ^ 2) / (2 * (B1 * F + W * H))
            E2 = (B1 * F ^ 2 + W * H ^ 2) / (2 * (B1 * F + W * H))
            IY = (SB * E2 ^ 3 - B1 * (E2 - F) ^ 3 + W * E1 ^ 3) / 3
            ZY = IY / E1
            E1 = (F * SB ^ 2 + 2 * H1 * W * SB - H1 * W ^ 2) / (2 * (H1 * W + F * SB))
            E2 = (H1 * W ^ 2 + F * SB ^ 2) / (2 * (H1 * W + F * SB))
            IZ = (H * E2 ^ 3 - H1 * (E2 - W) ^ 3 + F * E1 ^ 3) / 3
            IJ = (SB * F ^ 3 + H1 * W ^ 3) / 3
            ZZ = IZ / E1
            IK = Math.Sqrt(IZ / AA)
            IK = IK / 1.56
        End If

        ' Y values are symmetric about H/2; the Z values use a centroid split across SB with two
        ' parts of thickness F.
        If MN = "BC" Then
            H1 = H - 2 * F : B1 = SB - W
            AA = H * SB - H1 * B1
            IY = (SB * H ^ 3 - B1 * H1 ^ 3) / 12
            E1 = (2 * F * SB ^ 2 + 2 * H1 * W * SB - H1 * W ^ 2) / (2 * (H1 * W + 2 * F * SB))
            E2 = (H1 * W ^ 2 + 2 * F * SB ^ 2) / (2 * (H1 * W + 2 * F * SB))
            IZ = (H * E2 ^ 3 - H1 * (E2 - W) ^ 3 + 2 * F * E1 ^ 3) / 3
            IJ = (2 * SB * F ^ 3 + H1 * W ^ 3) / 3
            ZY = IY / (H / 2)
            ZZ = IZ / E1
            IK = Math.Sqrt(IZ / AA)
        End If

        ' Symmetric about both axes: two SB by F parts and a W by H−2F part.
        If MN = "BH" Then
            H1 = H - 2 * F : B1 = SB - W
            AA = H * SB - H1 * B1
            IY = (SB * H ^ 3 - B1 * H1 ^ 3) / 12
            IZ = (2 * F * SB ^ 3 + H1 * W ^ 3) / 12
            IJ = (2 * SB * F ^ 3 + H1 * W ^ 3) / 3
            ZY = IY / (H / 2)
            ZZ = IZ / (SB / 2)
            IK = Math.Sqrt(IZ / AA)
        End If

        ' A solid H by SB rectangle minus an inner H−2F by SB−2W void; IJ is computed from the
        ' centreline widths SB−W and H−F.
        If MN = "BX" Then
            H1 = H - 2 * F : B1 = SB - 2 * W
            AA = H * SB - H1 * B1
            IY = (SB * H ^ 3 - B1 * H1 ^ 3) / 12
            IZ = (H * SB ^ 3 - H1 * B1 ^ 3) / 12
            IJ = 2 * W * F * (SB - W) ^ 2 * (H - F) ^ 2 / (SB * W + H * F - W ^ 2 - F ^ 2)
            ZY = IY / (H / 2)
            ZZ = IZ / (SB / 2)
            IK = Math.Sqrt(IZ / AA)
        End If


        ' F and S are read here; IZ adds the parallel-axis term for two W-thick parts at offset E1
        ' = SB/2 − S − W/2, and IJ uses BS = SB − 2S in place of SB.
        If MN = "BS" Then
            F = CDbl(MJ.Substring(0, L - 1)) / 10.0
            MJ = Mid(MJ, L + 1, ML - L)
            ML = Len(MJ)
            L = InStr(MJ, "*")
            If L = 0 Then
                S = CDbl(MJ) / 10.0
            Else
                S = CDbl(MJ.Substring(0, L - 1)) / 10.0
                Module1.KEYWORD = 1
            End If

            H1 = H - 2 * F : B1 = SB - 2 * W
            AA = H * SB - H1 * B1
            IY = (SB * H ^ 3 - B1 * H1 ^ 3) / 12
            E1 = SB / 2 - S - W / 2
            IZ = (2 * F * SB ^ 3 + 2 * H1 * W ^ 3) / 12 + 2 * H1 * W * E1 ^ 2
            BS = SB - 2 * S
            IJ = 2 * W * F * (BS - W) ^ 2 * (H - F) ^ 2 / (BS * W + H * F - W ^ 2 - F ^ 2)
            ZY = IY / (H / 2)
            ZZ = IZ / (SB / 2)
            IK = Math.Sqrt(IZ / AA)
        End If

        ' H is the outer diameter and the next field the wall thickness; IJ is twice IY, and both
        ' section moduli use OD/2.
        If MN = "PP" Then
            L = InStr(MJ, "*")
            If L = 0 Then
                PT = CDbl(MJ) / 10.0
            Else
                PT = CDbl(MJ.Substring(0, L - 1)) / 10.0
                Module1.KEYWORD = 1
            End If
            OD = H : ID = OD - 2 * PT
            AA = (OD ^ 2 - ID ^ 2) * PAI / 4
            IY = (OD ^ 4 - ID ^ 4) * PAI / 64
            IZ = IY
            IJ = IY * 2
            ZY = IY / (OD / 2)
            ZZ = ZY
            IK = Math.Sqrt(IZ / AA)
        End If

        ' AA and IK always pass through FIVEDIGITS; the bending values do so only when KEYWORD is
        ' 0, otherwise they are set to 0.
        SJ = AA : FIVEDIGITS() : AA = SJ
        If Module1.KEYWORD = 0 Then SJ = IY : FIVEDIGITS() : IY = SJ : SJ = IZ : FIVEDIGITS() : IZ = SJ : SJ = IJ : FIVEDIGITS() : IJ = SJ : SJ = ZZ : FIVEDIGITS() : ZZ = SJ : SJ = ZY : FIVEDIGITS() : ZY = SJ
        If Module1.KEYWORD = 1 Then IY = 0 : IZ = 0 : IJ = 0 : ZZ = 0 : ZY = 0
        SJ = IK : FIVEDIGITS() : IK = SJ
    End Sub


    ''' <summary>
    ''' Splits SMJ at its first "*": "3.5*2" gives FF=3.5 and FB=2. A suffix without "*" makes
    ''' Substring fail, and the error reaches Load's ErrorHandler.
    ''' </summary>
    Private Sub OURYOKU()
        ML = Len(SMJ) : L = InStr(SMJ, "*")
        MK = SMJ.Substring(0, L - 1) : SMJ = SMJ.Substring(L) : FF = CSng(MK)
        FB = CSng(SMJ)
    End Sub

    ''' <summary>
    ''' Rewrites SJ so that its text fits five characters, using MJ and ML as scratch, so a caller's
    ''' MJ and ML are replaced.
    ''' </summary>
    Private Sub FIVEDIGITS()
        'SSPACKには5文字以外の小数点指示は使えないので、補正する。

        MJ = CStr(SJ)
        ' Exponent notation is retried as Double, then as a rounded Long; if it persists, the
        ' value is only shown to the user.
        If InStr(MJ, "E") > 0 Then MJ = CStr(CDbl(SJ))
        If InStr(MJ, "E") > 0 Then MJ = CStr(CLng(SJ))
        If InStr(MJ, "E") > 0 Then MsgBox("ﾁｪｯｸ" & MJ)

        ML = Len(MJ) : L = InStr(MJ, ".")
        ' With no decimal point, L becomes ML + 1, so L − 1 is always the count of integer digits.
        If L = 0 Then L = ML + 1
        ' Five or more integer digits keep the first four and restore the magnitude: 123456 gives
        ' 1234 × 10^2 = 123400.
        If SJ >= 10000 Then SJ = CSng(MJ.Substring(0, 4)) * 10 ^ (L - 5)
        ' Four integer digits keep the integer part: "1760.9" gives 1760.
        If L = 5 Then SJ = CSng(MJ.Substring(0, 4))
        ' Other values under 10000 longer than five characters are cut to five characters, as
        ' "12.3456" to "12.34".
        If SJ < 10000 And ML > 5 Then SJ = CSng(MJ.Substring(0, 5))
        ' Values with at most two integer digits are then cut down to two decimals by Int.
        If L > 0 And L <= 3 Then SJ = Int(SJ * 100) / 100

    End Sub


    ''' <summary>
    ''' Reads values written directly in the text: after an optional "/a*b" suffix and four leading
    ''' characters, six "*"-separated numbers give AA, IY, IZ, IJ, ZY and ZZ, and the remainder
    ''' gives IK; a tail of "12.5*300*100*5*30*15*2.1" yields AA=12.5 and IK=2.1.
    ''' </summary>
    Private Sub MATDATA3()
        ML = Len(MJ) : L = InStr(MJ, "/")
        If L <> 0 Then SMJ = MJ.Substring(L) : MJ = MJ.Substring(0, L - 1) : OURYOKU()

        ML = Len(MJ) : MJ = MJ.Substring(4)

        MATDATA3SUB() : AA = CSng(MK)
        MATDATA3SUB() : IY = CSng(MK)
        MATDATA3SUB() : IZ = CSng(MK)
        MATDATA3SUB() : IJ = CSng(MK)
        MATDATA3SUB() : ZY = CSng(MK)
        MATDATA3SUB() : ZZ = CSng(MK)
        IK = CSng(MJ)

    End Sub

    ''' <summary>
    ''' Moves the text before MJ's first "*" into MK and leaves the rest in MJ; with no "*" left the
    ''' call fails into Load's ErrorHandler.
    ''' </summary>
    Private Sub MATDATA3SUB()
        ML = Len(MJ)
        L = InStr(MJ, "*")
        MK = MJ.Substring(0, L - 1)
        MJ = MJ.Substring(L)
    End Sub
End Class
