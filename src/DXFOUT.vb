''' <summary>
''' Writes the loaded frame model to a DXF drawing: the input view when DXFZU is 1, or the output
''' view with optional supports, numbers, forces, loads, displaced shape and material diagrams when
''' it is 2. The Load handler asks for the path and derives the scales and an estimate NNT of the
''' last entity handle. It then copies templates DXF001 to DXF009 into the output, with header
''' values between them and the entities before the last. The entity writers read shared fields such
''' as CLR, LINECOD and TEXTCOD, so callers set those first, and each writer stamps and advances
''' handle NN. Template copies end only through the end-of-file error caught at L9.
''' </summary>
Public Class DXFOUT

    Public Sub New()

        '
        ' Windows フォーム デザイナ サポートに必要
        '
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' LINECOD rows are 0 to 2: SUBLINE writes row 1 as the start point and row 2 as the end point.
    ''' Row 0 holds a node position so the support symbols can return to it. ARCCOD and UCS feed
    ''' SUBARC, giving the centre and the extrusion direction.
    ''' </summary>
    Private ARCCOD(3) As Single, UCS(3) As Single, LINECOD(2, 4) As Single
    ''' <summary>
    ''' ALN(I) is the number of hatch lines drawn under load I. It is derived from the loaded
    ''' element's length divided by the hatch spacing.
    ''' </summary>
    Private CIRCLECOD(3) As Single, TEXTCOD(3) As Single, ALN(NLOAD) As Integer
    ''' <summary>
    ''' CC, CU, CV and CW serve MATRIX3 as the element axis vectors. The load hatching below reuses
    ''' CC and CU as per-step increments once MATRIX3 has run.
    ''' </summary>
    Private CC(3) As Double, CU(3) As Double, CV(3) As Double, CW(3) As Double
    ''' <summary>
    ''' TRINV and GPLAS come from MATRIX3. TRINV turns local element coordinates back into global
    ''' ones, and GPLAS is node 1 expressed in local coordinates.
    ''' </summary>
    Private TRINV(3, 3) As Double, GPLAS(3) As Double, DX00 As String
    ''' <summary>
    ''' DXCOD is COORD with each axis multiplied by its own DXFSC factor. Every drawn position
    ''' starts from these scaled coordinates.
    ''' </summary>
    Private DXCOD(NPOIN, 3) As Single, TEXTHIGH As Single, RR As Single
    Private CLR As String, TEXTMJ As String, CLLN1 As String
    ''' <summary>
    ''' GMOVE(e, k) and MXPOS(e, k) hold the value and local position of point k of element e, as
    ''' read from the material file. Index 0 and the slot after the last point are not filled by
    ''' that read, so they stay zero.
    ''' </summary>
    Private XLN As Integer, MJLC As String, GMOVE(NELEM, MCUTN + 1) As Double
    ''' <summary>
    ''' GRPOI collects the points of one diagram in local element coordinates, and GTOTA the same
    ''' points in global drawing coordinates after TRINV and DXFSCALE are applied.
    ''' </summary>
    Private TCOOD(3, 3) As Double, GRPOI(MCUTN + 1, 3) As Double, GTOTA(MCUTN + 1, 3) As Double
    ''' <summary>
    ''' GNCOU(e) is the number of diagram points read for element e.
    ''' </summary>
    Private KCOUN As Integer, GNCOU(NELEM) As Integer, MXPOS(NELEM, MCUTN + 1) As Single
    ''' <summary>
    ''' LXPOS(I, 2) is the loaded element's length in model units. LXPOS(I, 1) is never assigned, so
    ''' it stays zero and the diagram starts at node 1. LMOVE holds the load ordinates currently
    ''' being drawn.
    ''' </summary>
    Private LXPOS(NLOAD, 3) As Single, LMOVE(NLOAD, 4) As Single

    ''' <summary>
    ''' Runs the whole export when the form loads and closes the form when done, or on cancel.
    ''' Everything below runs in this order: scales, entity estimate, header templates, entities,
    ''' closing template.
    ''' </summary>
    Private Sub DXFOUT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These locals are declared without a type, so they start as Nothing, which late-bound
        ' arithmetic and comparisons treat as zero. The counters NBOUN2, NFORC2 and NN2 and the
        ' maxima FORMX, FORMT and VLMAX start from that zero.
        Dim XT, YT, XB, YB, A, NBOUN2, NFORC2, NNT, FORMX, FORMT, VLMAX, GMMAX, NN2, NEN
        Dim INFOLN, INFOMT, INFOPO, INFOEL, INFOPM, INFOBO, INFOFO, INFOFN, INFOLO, INFOYY
        Dim LLP1, LLP2, LGL, X1, X2, Y1, Y2, Z1, Z2, TEXTX, TEXTY, TEXTZ, I2
        Dim FORCEX, FORCEM, VLOADX1, VLOADX2, LOADX1, LOADX2, ISTR, IEND, KFLAG
        Dim YGAP, DIMGAP, ARROW, XA, YA, YYD, YYL
        Dim RFORC, RMOM, YAFX, TX, TXX, TX1, TY, TZ, J2, XMOM
        Dim IHL, KPOIN, KP, XX, MTLAS

        ' The template fragments DXF001.DX0 to DXF009.DX0 are read from the program's own folder.
        DX00 = Application.StartupPath & "\"

        ' Every error from here on, including the designed end-of-file at the end of each
        ' template, goes to L9.
        On Error GoTo L9
        Dim dlg As New System.Windows.Forms.SaveFileDialog()
        dlg.Title = "MARION  ﾃﾞｰﾀﾌｧｲﾙ の保存"
        dlg.Filter = "保存データ　ﾌｧｲﾙ (*.DXF)|*.DXF"
        dlg.InitialDirectory = DR0    'フォルダ　"DRAWING"
        ' The suggested name ends in -DI for the input view and in -DO for the output view.
        If DXFZU = 1 Then dlg.FileName = TITLEX & "-DI.DXF"
        If DXFZU = 2 Then dlg.FileName = TITLEX & "-DO.DXF"
        If dlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Me.Close()
            Exit Sub
        End If
        FL0 = dlg.FileName
        ' Strips the four-character extension, so a chosen name "frame-DO.DXF" leaves "frame-DO"
        ' in DRX.
        LL = Len(FL0) - 4
        DRX = FL0.Substring(0, LL)

        '-----------------------------------------SCALE
        DXFSCALE = DXFSC(1)
        ' The output view uses the largest of the three axis scales. The input view keeps the x
        ' scale. For DXFSC = (0.01, 0.02, 0.01), DXFSCALE is 0.02 for DO and 0.01 for DI.
        If DXFSCALE < DXFSC(2) Then DXFSCALE = DXFSC(2)
        If DXFSCALE < DXFSC(3) Then DXFSCALE = DXFSC(3)
        If DXFZU = 1 Then DXFSCALE = DXFSC(1)

        '-----------------------------------------DXFOUT-DI,DO     COMMON
        For I = 1 To NPOIN
            ' Coordinates are scaled per axis, so differing DXFSC values stretch the model along
            ' that axis.
            For J = 1 To 3
                DXCOD(I, J) = COORD(I, J) * DXFSC(J)
            Next J
            ' Projects each node isometrically to measure the drawing's extent: screen X = (x −
            ' y)·cos30°, screen Y = (x − y)·sin30° + z. The node (10, 0, 0) lands at (8.66, 5) and
            ' (0, 10, 0) at (−8.66, −5).
            X = DXCOD(I, 1) * Math.Cos(PAI / 6) - DXCOD(I, 2) * Math.Cos(PAI / 6)
            Y = DXCOD(I, 1) * Math.Sin(PAI / 6) - DXCOD(I, 2) * Math.Sin(PAI / 6) + DXCOD(I, 3)
            ' XT and YT become the smallest and largest projected X, and XB and YB the smallest
            ' and largest projected Y. The first node seeds all four.
            If I = 1 Then XT = X : YT = X : XB = Y : YB = Y
            If XT > X Then XT = X
            If XB > Y Then XB = Y
            If YT < X Then YT = X
            If YB < Y Then YB = Y
        Next I
        ' DIMSCALE is the larger of the extent width over 841 and the height over 594. A width of
        ' 1682 and a height of 594 give 2 and 1, so DIMSCALE is 2. It sizes text, symbols and gaps
        ' throughout, and the line type scale is six times it.
        DIMSCALE = (YT - XT) / 841
        A = (YB - XB) / 594
        If A > DIMSCALE Then DIMSCALE = A
        LTSCALE = DIMSCALE * 6

        '-----------------------------------------DXFOUT-DI
        If DXFZU = 1 Then
            ' Counts the "W" elements, because each one gets an extra label in the input view.
            For I = 1 To NELEM
                If YCODL(I) = "W" Then NBOUN2 = NBOUN2 + 1
            Next I
            For I = 1 To NFORC
                For J = 1 To 6
                    If FORCE(I, J) <> 0 Then NFORC2 = NFORC2 + 1
                Next J
            Next I
            ' Estimate for the input view: a fixed base plus one handle per element line, per "W"
            ' label, per nonzero force component, per load label and per material line, and two
            ' per support (circle and text).
            NNT = 729 + NELEM + NBOUN2 + NBOUN * 2 + NFORC2 + NLOAD + NMATS
        End If

        '-----------------------------------------DXFOUT-DO     Condition
        If DXFZU = 2 Then

            '-------------------------------------------------------------FORCE
            If NFORC > 0 And OUTFO Then
                '   ----------------------------------NN
                For I = 1 To NFORC
                    ' Translational components 1 to 3 feed FORMX and rotational components 4 to 6
                    ' feed FORMT. Each maximum later picks one of three symbol sizes.
                    For J = 1 To 3
                        If FORCE(I, J) <> 0 Then NFORC2 = NFORC2 + 1
                        If FORMX < Math.Abs(FORCE(I, J)) Then FORMX = Math.Abs(FORCE(I, J))
                    Next J
                    For J = 4 To 6
                        If FORCE(I, J) <> 0 Then NFORC2 = NFORC2 + 1
                        If FORMT < Math.Abs(FORCE(I, J)) Then FORMT = Math.Abs(FORCE(I, J))
                    Next J
                Next I
            End If

            '-------------------------------------------------------------LOAD
            INFOLN = 0
            ' INFOLN is 1 when load values are labelled, adding one text per loaded direction to
            ' the estimate.
            If OUTLN Then INFOLN = 1
            If NLOAD > 0 And OUTLO Then
                ' LLP2 is the hatch spacing in drawing units. With LLP = 5 and DIMSCALE = 2, a
                ' loaded element 1000 units long gets ALN = 100 hatch lines.
                LLP2 = LLP * DIMSCALE
                '   ----------------------------------
                For I = 1 To NLOAD
                    N = 0
                    '   ------------------------------NN
                    For J = 1 To 2
                        ' N counts the directions of this load whose HLOAD code is nonzero; the
                        ' hatch estimate is multiplied by it.
                        If HLOAD(I, J) <> 0 Then N = N + 1
                    Next J
                    II = LLOAD(I) : JJ = LNODS(II, 1)
                    KK = LNODS(II, 2)
                    X1 = DXCOD(JJ, 1) : Y1 = DXCOD(JJ, 2) : Z1 = DXCOD(JJ, 3)
                    X2 = DXCOD(KK, 1) : Y2 = DXCOD(KK, 2) : Z2 = DXCOD(KK, 3)
                    LGL = Math.Sqrt((X2 - X1) ^ 2 + (Y2 - Y1) ^ 2 + (Z2 - Z1) ^ 2)
                    ' ALN is an Integer, so the ratio is rounded when stored.
                    ALN(I) = LGL / LLP2
                    ' Each nonzero load direction is estimated at ALN hatch lines plus 3 profile
                    ' lines, plus one label when OUTLN is set.
                    NN2 = NN2 + N * (ALN(I) + 3 + INFOLN)
                    '   ----------------------------------
                    LXPOS(I, 2) = LGL / DXFSCALE
                    ' VLMAX becomes the largest load magnitude over all four ordinates. It later
                    ' sets the drawing scale so this value plots at a fixed height.
                    For J = 1 To 4
                        LMOVE(I, J) = VLOAD(I, J)
                        If VLOAD(I, J) <> 0 Then
                            If VLMAX < Math.Abs(VLOAD(I, J)) Then VLMAX = Math.Abs(VLOAD(I, J))
                        End If
                    Next J
                Next I
            End If

            '-------------------------------------------------------------MATERIAL
            INFOMT = 0
            If OUTMT Then

                INFOMT = 1
                GMMAX = 0
                NEN = 0
                ' File number 1 is used for the material file here and closed again before the DXF
                ' output claims the same number.
                FileOpen(1, FL2, OpenMode.Input)              'CONDITI.MT2
                ' Each element record gives a discarded value, the point count, then for each
                ' point its position, three discarded values, two values, and one discarded value.
                ' MTJIK chooses which of the two becomes GMOVE.
                For IELEM = 1 To NELEM
                    Input(1, A)             'KELEM
                    Input(1, GNCOU(IELEM))
                    For II = 1 To GNCOU(IELEM)
                        Input(1, MXPOS(IELEM, II))
                        For K = 1 To 3
                            Input(1, A)
                        Next K
                        If MTJIK = 1 Then
                            Input(1, GMOVE(IELEM, II))
                            Input(1, A)
                        Else
                            Input(1, A)
                            Input(1, GMOVE(IELEM, II))
                        End If
                        Input(1, A)
                        If GMMAX < Math.Abs(GMOVE(IELEM, II)) Then GMMAX = Math.Abs(GMOVE(IELEM, II))
                    Next II
                    ' Adds the point count plus one per element to the handle estimate, matching
                    ' the line segments the material diagram draws.
                    NEN = NEN + GNCOU(IELEM) + 1
                Next IELEM
                If NLOAD > 0 Then
                    For I = 1 To NLOAD
                        If HLOAD(I, MTJIK) <> 0 Then
                        End If
                    Next I
                End If

            End If
            FileClose(1)                  'CONDITI.MT2

            '-------------------------------------------------------------OTHERS
            INFOPO = 0 : If OUTPO Then INFOPO = 1
            ' Each flag becomes 0 or 1, so the estimate only counts the entity groups that will
            ' actually be drawn.
            INFOEL = 0 : If OUTEL Then INFOEL = 1
            INFOPM = 0 : If OUTPM Then INFOPM = 1
            INFOBO = 0 : If OUTBO Then INFOBO = 1
            INFOFO = 0 : If OUTFO Then INFOFO = 1
            INFOFN = 0 : If OUTFN Then INFOFN = 1
            INFOLO = 0 : If OUTLO Then INFOLO = 1
            INFOYY = 0 : If OUTYY Then INFOYY = 1
            INFOMT = 0 : If OUTMT Then INFOMT = 1
            ' Estimate for the output view: per node a number and a marker, per element a number
            ' text and circle, twelve per support and three lines per force component plus its
            ' label. Loads count their hatch and labels through NN2, and the local axis marker
            ' adds two lines per element.
            NNT = 720 + NELEM + INFOPO * NPOIN + INFOEL * 2 * NELEM + INFOPM * NPOIN
            NNT = NNT + INFOBO * 12 * NBOUN + INFOFO * NFORC2 * 3 + INFOFN * NFORC2
            NNT = NNT + INFOLO * NN2 + INFOLN * NN2 + INFOYY * 2 * NELEM + 1
            If OUTHE Then NNT = NNT + NELEM
            NNT = NNT + INFOMT * NEN

        End If

        '-----------------------------------------ENTITIES
        '
        TEXTX = 9.643767 * DXFSCALE            '実寸法　x
        ' The three text values are scaled with DXFSCALE and are written right after templates
        ' DXF006 and DXF007.
        TEXTY = 4.286607 * DXFSCALE            '実寸法　y
        TEXTZ = 18.371173 * DXFSCALE           '実寸法　z
        ' File number 1 receives the whole DXF from here on, and number 2 is reopened for each
        ' template in turn.
        FileOpen(1, FL0, OpenMode.Output)              'DXFOUT
        '
        FileOpen(2, DX00 & "DXF001.DX0", OpenMode.Input)
        ' KEYWORD tells the handler at L9 which template is being copied, so the end of file
        ' resumes at the label right after that loop.
        KEYWORD = 1
        Do
            Input(2, DXFA)
            ' Each template field is copied unchanged to its own line. Input splits on commas, so
            ' a field never contains one.
            A = DXFA
            If A <> DXFA Then
                Beep()
                PrintLine(1, DXFA)
            Else
                PrintLine(1, A)
            End If
        Loop
' Once DXF001 is exhausted, the minimum drawing extent is written as group codes 10, 20 and 30,
' each followed by its scaled value.
L0:     For I = 1 To 3
            PrintLine(1, I * 10)
            PrintLine(1, CStr(EXTMIN(I) * DXFSC(I)))
        Next I
        ' The "  9" group code introduces the $EXTMAX header variable, followed by the maximum
        ' extent in the same code/value form.
        PrintLine(1, "  9")
        PrintLine(1, "$EXTMAX")
        For I = 1 To 3
            PrintLine(1, I * 10)
            PrintLine(1, CStr(EXTMAX(I) * DXFSC(I)))
        Next I
        '
        FileOpen(2, DX00 & "DXF002.DX0", OpenMode.Input)
        KEYWORD = 2
        Do
            Input(2, DXFA)
            A = DXFA
            If A <> DXFA Then
                PrintLine(1, DXFA)
            Else
                PrintLine(1, A)
            End If
        Loop
' The line type scale follows DXF002.
L1:     PrintLine(1, LTSCALE)
        '
        FileOpen(2, DX00 & "DXF003.DX0", OpenMode.Input)
        KEYWORD = 3
        Do
            Input(2, DXFA)
            A = DXFA
            If A <> DXFA Then
                PrintLine(1, DXFA)
            Else
                PrintLine(1, A)
            End If
        Loop
' DIMSCALE follows DXF003.
L2:     PrintLine(1, DIMSCALE)
        '
        FileOpen(2, DX00 & "DXF004.DX0", OpenMode.Input)
        KEYWORD = 4
        Do
            Input(2, DXFA)
            A = DXFA
            If A <> DXFA Then
                PrintLine(1, DXFA)
            Else
                PrintLine(1, A)
            End If
        Loop
' The values after DXF004 and DXF005 are derived from the estimate NNT, so they rise with the
' number of entities the chosen options produce.
L3:     PrintLine(1, CStr(NNT + 2))
        '
        FileOpen(2, DX00 & "DXF005.DX0", OpenMode.Input)
        KEYWORD = 5
        Do
            Input(2, DXFA)
            A = DXFA
            If A <> DXFA Then
                PrintLine(1, DXFA)
            Else
                PrintLine(1, A)
            End If
        Loop
' One less than the value written after DXF004.
L4:     PrintLine(1, CStr(NNT + 1))
        '
        FileOpen(2, DX00 & "DXF006.DX0", OpenMode.Input)
        KEYWORD = 6
        Do
            Input(2, DXFA)
            A = DXFA
            If A <> DXFA Then
                PrintLine(1, DXFA)
            Else
                PrintLine(1, A)
            End If
        Loop
' Writes TEXTX, then group code 22, then TEXTY.
L5:     PrintLine(1, CStr(TEXTX))
        PrintLine(1, " 22")
        PrintLine(1, CStr(TEXTY))
        '
        FileOpen(2, DX00 & "DXF007.DX0", OpenMode.Input)
        KEYWORD = 7
        Do
            Input(2, DXFA)
            A = DXFA
            If A <> DXFA Then
                PrintLine(1, DXFA)
            Else
                PrintLine(1, A)
            End If
        Loop
' TEXTZ follows DXF007.
L6:     PrintLine(1, CStr(TEXTZ))
        '
        FileOpen(2, DX00 & "DXF008.DX0", OpenMode.Input)
        ' Input splits template lines at commas, so this loop rebuilds the known comma-joined
        ' lines from their pieces before writing them. When a piece after a leading token does not
        ' match, I2 records that one (1) or two (2) extra fields were already read; they are then
        ' written on lines of their own.
        KEYWORD = 8
        Do
            I2 = 0
            Input(2, DXFA)
            ' Only "SPZ" followed by "SYM" is rejoined; any other following field is kept and
            ' written separately.
            If DXFA = "SPZ" Then
                Input(2, DXFB)
                If DXFB = "SYM" Then
                    DXFA = "SPZ,SYM"
                Else
                    I2 = 1
                End If
            End If
            If DXFA = "DIM" Then
                Input(2, MJ)
                DXFA = "DIM,SYM"
            End If
            If DXFA = "CON" Then
                Input(2, DXFB)
                If DXFB = "BGD" Then
                    DXFA = "CON,BGD"
                Else
                    I2 = 1
                End If
            End If
            If DXFA = "HTC" Then
                Input(2, MJ)
                DXFA = "HTC,BGD"
            End If
            If DXFA = "HID" Then
                Input(2, MJ)
                DXFA = "HID,BGD"
            End If
            If DXFA = "8" Then
                Input(2, DXFB)
                If DXFB = "8N" Then
                    Input(2, MJ)
                    Input(2, MJ)
                    DXFA = "8,8N,*-8,*-8N"
                Else
                    I2 = 1
                End If
            End If
            ' For these keys the following fields are read and discarded without checking, and the
            ' fixed joined text replaces them.
            If DXFA = "[5-6]" Then
                Input(2, MJ)          '[5-6]N
                Input(2, MJ)          '[5-6]N
                Input(2, MJ)          '[5-6]N
                DXFA = "[5-6],[5-6]N,*-[5-6],*-[5-6]N"
            End If
            If DXFA = "4A" Then
                Input(2, DXFB)
                If DXFB = "4AN" Then
                    Input(2, MJ)
                    Input(2, MJ)
                    DXFA = "4A,4AN,*-4A,*-4AN"
                Else
                    I2 = 1
                End If
            End If
            ' "5" followed by "6" and "7" consumes one more field and becomes "5,6,7,8". Otherwise
            ' both read fields are written back on their own lines.
            If DXFA = "5" Then
                Input(2, DXFB)
                Input(2, DXFC)
                If DXFB = "6" And DXFC = "7" Then
                    Input(2, MJ)
                    DXFA = "5,6,7,8"
                Else
                    I2 = 2
                End If
            End If
            ' "7" followed by "8" discards eleven more fields and writes the fixed thirteen-item
            ' list instead.
            If DXFA = "7" Then
                Input(2, DXFB)
                If DXFB = "8" Then
                    For I = 1 To 11
                        Input(2, MJ)
                    Next I
                End If
                If DXFB = "8" Then
                    DXFA = "7,8,7A,7,4A,4,3A,3,2A,2,1,5,6"
                Else
                    I2 = 1
                End If
            End If
            A = DXFA
            If A <> DXFA Then
                PrintLine(1, DXFA)
            Else
                PrintLine(1, A)
            End If
            ' Writes the fields read ahead that did not belong to a joined line, so none of them
            ' is lost.
            If I2 = 1 Then PrintLine(1, DXFB)
            If I2 = 2 Then
                PrintLine(1, DXFB)
                PrintLine(1, DXFC)
            End If
        Loop
' Entity handles start at 721. Each entity writer writes NN and then increments it.
L7:     NN = 721

        '-----------------------------------------ENTITIES  DI
        If DXFZU = 1 Then

            ' Input view: every element line goes on a layer named after its material ("C" &
            ' LMATS).
            TEXTHIGH = TEXTF * DIMSCALE
            For IELEM = 1 To NELEM
                CLR = "C" & LMATS(IELEM)
                XLN = 0
                ' A "X" code gives the element a HIDDEN line type and "Z" a PHANTOM one through
                ' SUBLINE. Any other code keeps the default.
                If YCODL(IELEM) = "X" Then XLN = 1
                If YCODL(IELEM) = "Z" Then XLN = 2
                II = LNODS(IELEM, 1) : JJ = LNODS(IELEM, 2)
                For I = 1 To 3
                    LINECOD(1, I) = DXCOD(II, I)
                    LINECOD(2, I) = DXCOD(JJ, I)
                Next I
                MJLC = ""
                ' Builds the code text written under group 48 on this element's line. Positive
                ' LCODE entries 1 to 6 append I − 2 and entries 7 to 12 equal to 1 append I − 5.
                ' LCODE(e,3) > 0 with LCODE(e,8) = 1 gives "13"; entry 1 appends "-1".
                For I = 1 To 6
                    If LCODE(IELEM, I) > 0 Then MJLC = MJLC & (I - 2)
                Next I
                For I = 7 To 12
                    If LCODE(IELEM, I) = 1 Then MJLC = MJLC & (I - 5)
                Next I
                ' SUBLINE clears MJLC and XLN is reset on the next element, so the code text
                ' applies only to this line.
                SUBLINE()       'LINE         ELEMENT
                CLR = "C9"
                ' "W" elements get a text at their midpoint listing the three YCODP components
                ' separated by slashes.
                If YCODL(IELEM) = "W" Then
                    For I = 1 To 3
                        TEXTCOD(I) = (DXCOD(II, I) + DXCOD(JJ, I)) / 2
                    Next I
                    TEXTMJ = "YCOD=" & YCODP(IELEM, 1)
                    TEXTMJ = TEXTMJ & "/" & YCODP(IELEM, 2)
                    TEXTMJ = TEXTMJ & "/" & YCODP(IELEM, 3)
                    SUBTEXT2()      '              ﾃｷｽﾄ     ELEMENT
                End If
            Next IELEM

            CLR = "0"
            ' Each support gets a circle of radius LBO·DIMSCALE at its node and its FIXED code in
            ' brackets as text.
            RR = LBO * DIMSCALE         '半径
            TEXTHIGH = TEXTF * DIMSCALE
            For IBOUN = 1 To NBOUN
                II = LBOUN(IBOUN)
                For I = 1 To 3
                    CIRCLECOD(I) = DXCOD(II, I)
                    TEXTCOD(I) = DXCOD(II, I)
                Next I
                SUBCIRCLE()       'ﾉｰﾄﾞ       円
                TEXTMJ = "(" & FIXED(IBOUN) & ")"
                SUBTEXT2()                '              ﾃｷｽﾄ
            Next IBOUN

            CLR = CLRF2
            TEXTHIGH = TEXTF * DIMSCALE
            ' One text per force node lists its nonzero components, e.g. "FCX=5,MTZ=2". Chr(87 +
            ' JJ) maps 1, 2, 3 to X, Y, Z.
            For IFORC = 1 To NFORC
                II = LFORC(IFORC)
                N = 0
                TEXTMJ = ""
                For J = 1 To 3
                    TEXTCOD(J) = DXCOD(II, J)
                Next J
                For JJ = 1 To 3
                    FORCEX = FORCE(IFORC, JJ)
                    If FORCEX <> 0 Then
                        N = N + 1
                        If N > 1 Then TEXTMJ = TEXTMJ & ","
                        TEXTMJ = TEXTMJ & "FC" & Chr(87 + JJ) & "=" & FORCEX
                    End If
                Next JJ
                For JJ = 4 To 6
                    FORCEX = FORCE(IFORC, JJ)
                    If FORCEX <> 0 Then
                        N = N + 1
                        If N > 1 Then TEXTMJ = TEXTMJ & ","
                        TEXTMJ = TEXTMJ & "MT" & Chr(87 + JJ - 3) & "=" & FORCEX
                    End If
                Next JJ
                SUBTEXT2()        '             ﾃｷｽﾄ
            Next IFORC

            CLR = CLRL2
            TEXTHIGH = TEXTL * DIMSCALE
            For ILOAD = 1 To NLOAD
                II = LLOAD(ILOAD) : JJ = LNODS(II, 1)
                KK = LNODS(II, 2)
                N = 0
                TEXTMJ = ""
                For J = 1 To 3
                    TEXTCOD(J) = (DXCOD(JJ, J) + DXCOD(KK, J)) / 2
                Next J
                For I = 1 To 2
                    J = 1
                    ' Direction 1 reads VLOAD columns 1 and 2, and direction 2 reads columns 3 and
                    ' 4.
                    If I = 2 Then J = 3
                    VLOADX1 = Math.Abs(VLOAD(ILOAD, J))
                    VLOADX2 = Math.Abs(VLOAD(ILOAD, J + 1))
                    LL = HLOAD(ILOAD, I)
                    ' An HLOAD of 4 is treated as −3, so it gives a negative sign and the letter
                    ' Z.
                    If LL = 4 Then LL = -3
                    If VLOADX1 <> 0 Then
                        ' The magnitudes take the sign of the direction code. HLOAD = −2 with
                        ' VLOAD = 3 and 5 labels "WLY=-3/-5". The second value appears only when
                        ' it differs.
                        VLOADX1 = VLOADX1 * LL / Math.Abs(LL)
                        VLOADX2 = VLOADX2 * LL / Math.Abs(LL)
                        N = N + 1
                        If N > 1 Then TEXTMJ = TEXTMJ & ","
                        TEXTMJ = TEXTMJ & "WL" & Chr(87 + Math.Abs(LL)) & "=" & VLOADX1
                        If VLOADX1 <> VLOADX2 Then _
                            TEXTMJ = TEXTMJ & "/" & VLOADX2
                    End If
                Next I
                SUBTEXT2()                '                  ﾃｷｽﾄ
            Next ILOAD

            CLR = "C9"
            TEXTHIGH = TEXTF * 2 * DIMSCALE
            ' The title block starts below the model, centred on the x extent and a tenth of the x
            ' width below the minimum y.
            TEXTCOD(1) = (EXTMIN(1) + (EXTMAX(1) - EXTMIN(1)) / 2) * DXFSCALE
            TEXTCOD(2) = (EXTMIN(2) - (EXTMAX(1) - EXTMIN(1)) / 10) * DXFSCALE
            TEXTCOD(3) = EXTMIN(3) * DXFSCALE
            TEXTMJ = "SETNAME=" & TITLEX
            SUBTEXT2()
            ' Each written line moves the next one down by three text heights, so only lines
            ' actually written take space.
            TEXTCOD(2) = TEXTCOD(2) - TEXTHIGH * 3
            ' Settings equal to these fixed defaults are not written, so the block lists only
            ' values that differ.
            If DXFSCALE <> 10 Then
                TEXTMJ = "SETSC=" & 1 / DXFSCALE
                SUBTEXT2()
                TEXTCOD(2) = TEXTCOD(2) - TEXTHIGH * 3
            End If
            If PROPS(1, 1) <> 2.1 * 1.0E+03 Then        'COMMON
                TEXTMJ = "SETE=" & PROPS(1, 1)
                SUBTEXT2()
                TEXTCOD(2) = TEXTCOD(2) - TEXTHIGH * 3
            End If
            If PROPS(1, 2) <> 0.81 * 1.0E+03 Then        'COMMON
                TEXTMJ = "SETG=" & PROPS(1, 2)
                SUBTEXT2()
                TEXTCOD(2) = TEXTCOD(2) - TEXTHIGH * 3
            End If
            ' SETF is written only when every material shares the first material's PROPS column
            ' 10, and SETS likewise for column 11. II and JJ keep that result for the material
            ' lines below.
            II = 0
            For I = 1 To NMATS
                If PROPS(1, 10) <> PROPS(I, 10) Then II = 1
            Next I
            If II = 0 Then      'PROPS(1, 10) = PROPS(I, 10)
                TEXTMJ = "SETF=" & PROPS(1, 10)
                SUBTEXT2()
                TEXTCOD(2) = TEXTCOD(2) - TEXTHIGH * 3
            End If
            JJ = 0
            For I = 1 To NMATS
                If PROPS(1, 11) <> PROPS(I, 11) Then JJ = 1
            Next I
            If JJ = 0 Then      'PROPS(1, 11) = PROPS(I, 11)
                TEXTMJ = "SETS=" & PROPS(1, 11)
                SUBTEXT2()
                TEXTCOD(2) = TEXTCOD(2) - TEXTHIGH * 3
            End If
            If PROPS(1, 12) <> 1.0E+00 Then        'COMMON
                TEXTMJ = "SETK=" & PROPS(1, 12)
                SUBTEXT2()
                TEXTCOD(2) = TEXTCOD(2) - TEXTHIGH * 3
            End If
            If GRAVI <> 0 Then        'COMMON
                TEXTMJ = "SETGRA=" & GRAVI
                SUBTEXT2()
                TEXTCOD(2) = TEXTCOD(2) - TEXTHIGH * 3
            End If
            If HGRAV <> -3 Then        'COMMON
                TEXTMJ = "SETHGR=" & HGRAV
                SUBTEXT2()
            End If
            TEXTCOD(1) = EXTMAX(1) * DXFSCALE
            TEXTCOD(2) = (EXTMIN(2) - (EXTMAX(1) - EXTMIN(1)) / 10) * DXFSCALE
            ' One line per material, in the material's own layer colour, stacked downward from the
            ' right edge of the model.
            For I = 1 To NMATS
                CLR = "C" & I
                TEXTCOD(2) = TEXTCOD(2) - TEXTHIGH * 3
                TEXTMJ = "MAT" & I & "="
                ' A material named "-" is written as "FREE" followed by PROPS columns 3 to 9
                ' joined by "*".
                If MATER(I) <> "-" Then TEXTMJ = TEXTMJ & MATER(I)
                If MATER(I) = "-" Then
                    TEXTMJ = TEXTMJ & "FREE" & PROPS(I, 3)
                    For J = 4 To 9
                        TEXTMJ = TEXTMJ & "*" & PROPS(I, J)
                    Next J
                End If
                ' And binds tighter than Or here. Columns 10 and 11 are appended when column 10 is
                ' not 2.4 and varies across materials, or column 11 is not 1.6 and varies.
                If PROPS(I, 10) <> 2.4 And II = 1 Or PROPS(I, 11) <> 1.6 And JJ = 1 Then
                    TEXTMJ = TEXTMJ & "/" & PROPS(I, 10) & "*" & PROPS(I, 11)
                End If
                SUBTEXT2()
            Next I

        End If

        '-----------------------------------------ENTITIES  DO
        If DXFZU = 2 Then

            ' ISTR is not set earlier in this method, so the range is always every element, and
            ' each KFLAG scan below is skipped.
            If ISTR = 0 Then
                ISTR = 1
                IEND = NELEM
            End If
            '------------------------------------------------ELEMENT
            If CLLN1 = "" Then CLLN1 = "C4"
            ' An unset CLLN1 compares equal to an empty string, so element lines default to layer
            ' C4.
            For IELEM = ISTR To IEND
                CLR = CLLN1                      '                       LINE         ELEMENT
                II = LNODS(IELEM, 1) : JJ = LNODS(IELEM, 2)
                For I = 1 To 3
                    LINECOD(1, I) = DXCOD(II, I)
                    LINECOD(2, I) = DXCOD(JJ, I)
                Next I
                SUBLINE()     'LINE         ELEMENT
            Next IELEM

            '------------------------------------------------INFOHE  HEAT
            If OUTHE And ASMAX <> 0 Then
                ' ASSCALE makes the largest displacement plot at HENIMAX·DIMSCALE. With ASMAX =
                ' 0.02, HENIMAX = 10 and DIMSCALE = 2 it is 1000, so 0.02 draws as 20 units.
                ASSCALE = HENIMAX * DIMSCALE / ASMAX
                CLR = CLRH
                ' The displaced shape is drawn HIDDEN. XLN returns to 0 afterwards so later lines
                ' are drawn solid.
                XLN = 1
                For IELEM = ISTR To IEND
                    II = LNODS(IELEM, 1) : JJ = LNODS(IELEM, 2)
                    For I = 1 To 3
                        LINECOD(1, I) = DXCOD(II, I) + DASDIS(II, I) * ASSCALE
                        LINECOD(2, I) = DXCOD(JJ, I) + DASDIS(JJ, I) * ASSCALE
                    Next I
                    SUBLINE()     'LINE         ELEMENT
                Next IELEM
                XLN = 0
            End If

            '------------------------------------------------INFOBO  BOUNDARY
            If OUTBO Then
                RR = LBO / 5 * DIMSCALE         '半径
                YGAP = LBO * 3 / 5 * DIMSCALE      'ギャップ
                CLR = CLRB
                DIMGAP = LBO * DIMSCALE
                ARROW = LBO * 2 / 5 * DIMSCALE
                For IBOUN = 1 To NBOUN
                    II = LBOUN(IBOUN)
                    KFLAG = 1
                    If ISTR <> 1 Or IEND <> NELEM Then
                        KFLAG = 0
                        For I = ISTR To IEND
                            If LNODS(I, 1) = II Or LNODS(I, 2) = II Then
                                KFLAG = 1 : I = IEND
                            End If
                        Next I
                    End If
                    If KFLAG = 1 Then
                        ' The support code is read as digits counted from the right. Digits 1, 2
                        ' and 3 are circles offset by YGAP along z, y and x. Digits 4, 5 and 6 are
                        ' roller triangles VW, UW and UV. For "100001", the rightmost 1 draws a
                        ' circle above the node in z and the leading 1 draws the UV roller.
                        MJ = FIXED(IBOUN)
                        LL = Len(MJ)

                        '----------------------------------------------------拘束条件
                        KK = 3
                        If LL < 3 Then KK = LL
                        ' KK limits the circle checks to the digits the code has, so a two-digit
                        ' code tests only z and y.
                        For JJ = 1 To KK
                            If LL >= JJ And CDbl(MJ.Substring(LL - JJ, 1)) = 1 Then
                                For I = 1 To 3
                                    CIRCLECOD(I) = DXCOD(II, I)
                                Next I
                                ' Digit JJ from the right offsets the circle along axis 4 − JJ.
                                CIRCLECOD(4 - JJ) = CIRCLECOD(4 - JJ) + YGAP
                                SUBCIRCLE()                   '拘束           円
                            End If
                        Next JJ

                        '----------------------------------------------------ローラー条件
                        For I = 1 To 3
                            ' Row 0 keeps the node so each triangle can close back on it. Rows 1
                            ' and 2 start on the node, too.
                            LINECOD(0, I) = DXCOD(II, I)
                            LINECOD(1, I) = LINECOD(0, I)
                            LINECOD(2, I) = LINECOD(1, I)
                        Next I

                        ' UV roller: from the node out DIMGAP in x and ARROW in y, down 2·ARROW,
                        ' then back to the node, forming a triangle with its apex at the node.
                        If LL >= 6 Then
                            If CDbl(MJ.Substring(0, 1)) = 1 Then
                                LINECOD(2, 1) = LINECOD(2, 1) + DIMGAP
                                LINECOD(2, 2) = LINECOD(2, 2) + ARROW
                                SUBLINE()      'ローラー        UV
                                LINECOD(1, 1) = LINECOD(2, 1)
                                LINECOD(1, 2) = LINECOD(2, 2) - ARROW * 2
                                SUBLINE()
                                LINECOD(2, 1) = LINECOD(0, 1)
                                LINECOD(2, 2) = LINECOD(0, 2)
                                SUBLINE()
                            End If
                        End If
                        ' UW roller: the same triangle opening along +y with its base spread along
                        ' x. Row 2 was reset to the node by the previous roller or by the initial
                        ' copy.
                        If LL >= 5 Then
                            If CDbl(MJ.Substring(LL - 5, 1)) = 1 Then
                                LINECOD(1, 1) = LINECOD(0, 1)
                                LINECOD(1, 2) = LINECOD(0, 2)
                                LINECOD(2, 2) = LINECOD(2, 2) + DIMGAP
                                LINECOD(2, 1) = LINECOD(2, 1) + ARROW
                                SUBLINE()       'ローラー        UW
                                LINECOD(1, 2) = LINECOD(2, 2)
                                LINECOD(1, 1) = LINECOD(2, 1) - ARROW * 2
                                SUBLINE()
                                LINECOD(2, 2) = LINECOD(0, 2)
                                LINECOD(2, 1) = LINECOD(0, 1)
                                SUBLINE()
                            End If
                        End If
                        ' VW roller: opens along +z with its base spread along x.
                        If LL >= 4 Then
                            If CDbl(MJ.Substring(LL - 4, 1)) = 1 Then
                                LINECOD(1, 1) = LINECOD(0, 1)
                                LINECOD(1, 2) = LINECOD(0, 2)
                                LINECOD(2, 3) = LINECOD(2, 3) + DIMGAP
                                LINECOD(2, 1) = LINECOD(2, 1) + ARROW
                                SUBLINE()       'ローラー        VW
                                LINECOD(1, 3) = LINECOD(2, 3)
                                LINECOD(1, 1) = LINECOD(2, 1) - ARROW * 2
                                SUBLINE()
                                LINECOD(2, 3) = LINECOD(0, 3)
                                LINECOD(2, 1) = LINECOD(0, 1)
                                SUBLINE()
                            End If
                        End If

                    End If
                Next IBOUN
            End If

            '------------------------------------------------INFOPO  POINT
            If OUTPO Then
                TEXTHIGH = TEXTP * DIMSCALE
                CLR = CLRP
                ' Node numbers sit one text height to the right of the node and DIMSCALE above it.
                XA = TEXTP * DIMSCALE            'ノード番号記入位置
                YA = DIMSCALE
                For IPOIN = 1 To NPOIN
                    KFLAG = 1
                    If ISTR <> 1 Or IEND <> NELEM Then
                        KFLAG = 0
                        For I = ISTR To IEND
                            If LNODS(I, 1) = IPOIN Or LNODS(I, 2) = IPOIN Then
                                KFLAG = 1 : I = IEND
                            End If
                        Next I
                    End If
                    If KFLAG = 1 Then
                        For J = 1 To 3
                            TEXTCOD(J) = DXCOD(IPOIN, J)
                        Next J
                        ' TEXTMJ is a String field, so the node number is stored as its text;
                        ' SUBTEXT1 needs it to stay numeric.
                        TEXTCOD(1) = TEXTCOD(1) + XA
                        TEXTCOD(2) = TEXTCOD(2) + YA
                        TEXTMJ = IPOIN
                        SUBTEXT1()            'ノード番号    ﾃｷｽﾄ
                    End If
                Next IPOIN
            End If

            '------------------------------------------------POINT
            If OUTPM Then
                ' Every node used by the element range gets a marker circle of radius
                ' RPO·DIMSCALE.
                RR = RPO * DIMSCALE
                CLR = CLRPM
                For IPOIN = 1 To NPOIN
                    KFLAG = 1
                    If ISTR <> 1 Or IEND <> NELEM Then
                        KFLAG = 0
                        For I = ISTR To IEND
                            If LNODS(I, 1) = IPOIN Or LNODS(I, 2) = IPOIN Then
                                KFLAG = 1 : I = IEND
                            End If
                        Next I
                    End If
                    If KFLAG = 1 Then
                        For J = 1 To 3
                            CIRCLECOD(J) = DXCOD(IPOIN, J)
                        Next J
                        SUBCIRCLE()          'ノード番号    円
                    End If
                Next IPOIN
            End If

            '------------------------------------------------INFOEL  ELEMENT
            If OUTEL Then
                TEXTHIGH = TEXTE * DIMSCALE
                CLR = CLRE
                ' The element number is drawn at the element midpoint raised by DIMSCALE, with a
                ' circle of radius 1.5 text heights around it.
                RR = TEXTHIGH * 1.5       '隙間
                XA = TEXTE * DIMSCALE            'ノード番号記入位置
                YA = DIMSCALE
                For IELEM = ISTR To IEND
                    II = LNODS(IELEM, 1)
                    JJ = LNODS(IELEM, 2)
                    For J = 1 To 3
                        TEXTCOD(J) = (DXCOD(II, J) + DXCOD(JJ, J)) / 2
                    Next J
                    TEXTCOD(2) = TEXTCOD(2) + YA
                    TEXTMJ = IELEM
                    CLR = CLRE
                    SUBTEXT1()            'ノード番号    ﾃｷｽﾄ
                    CIRCLECOD(1) = TEXTCOD(1) + RR / 2    '円　　　ELEMENT
                    ' Single-digit numbers are narrower, so the circle shifts left by half a text
                    ' height to stay centred.
                    If IELEM < 10 Then CIRCLECOD(1) = CIRCLECOD(1) - XA / 2
                    CIRCLECOD(2) = TEXTCOD(2) + TEXTHIGH / 2
                    CIRCLECOD(3) = TEXTCOD(3)
                    CLR = "C8"
                    SUBCIRCLE()           '              円
                Next IELEM
            End If

            '------------------------------------------------INFOYY  Y
            If OUTYY Then
                CLR = CLRY
                ' Local axis marker: a line parallel to the element from one sixth to one half of
                ' its length, shifted by 3, 2 and 1 times DIMSCALE in x, y and z. A tick of length
                ' LYY·DIMSCALE follows along the axis named by YCODL.
                YYL = LYY * DIMSCALE
                ReDim YYD(3)
                For I = 1 To 3
                    YYD(I) = (4 - I) * DIMSCALE
                Next I
                For IELEM = ISTR To IEND
                    II = LNODS(IELEM, 1)
                    JJ = LNODS(IELEM, 2)
                    For J = 1 To 3
                        ' XA here is one sixth of the element's extent along axis J, used as the
                        ' start offset.
                        XA = (DXCOD(JJ, J) - DXCOD(II, J)) / 6
                        LINECOD(1, J) = DXCOD(II, J) + XA + YYD(J)
                        LINECOD(2, J) = LINECOD(1, J) + (DXCOD(JJ, J) - DXCOD(II, J)) / 3
                    Next J
                    SUBLINE()      'LINE   NODALY
                    ' Asc("X") − 87 = 1, "Y" gives 2, "Z" gives 3. A "W" code gives 0, and row
                    ' index 0 is not written by SUBLINE, so its tick has zero length.
                    KK = Asc(YCODL(IELEM)) - 87
                    For I = 1 To 3
                        LINECOD(2, I) = LINECOD(1, I)
                    Next I
                    LINECOD(2, KK) = LINECOD(1, KK) + YYL
                    SUBLINE()      'LINE   NODALY
                Next IELEM
            End If

            '-------------------------------------------------------------FORCE
            If NFORC > 0 And OUTFO Then
                ' Force arrow sizes and the moment arc radius all derive from LFO and YAF scaled
                ' by DIMSCALE.
                RFORC = LFO * DIMSCALE         '円
                YAFX = YAF * DIMSCALE
                TX = YAFX * 0.5
                TEXTHIGH = TEXTF * DIMSCALE
                RMOM = LFO * DIMSCALE        '円の大きさ　半径
                For IFORC = 1 To NFORC
                    II = LFORC(IFORC)
                    KFLAG = 1
                    If ISTR <> 1 Or IEND <> NELEM Then
                        KFLAG = 0
                        For I = ISTR To IEND
                            If LNODS(I, 1) = II Or LNODS(I, 2) = II Then
                                KFLAG = 1 : I = IEND
                            End If
                        Next I
                    End If
                    If KFLAG = 1 Then         'ELEMENT              FORCE
                        For J = 1 To 3
                            LINECOD(1, J) = DXCOD(II, J)
                            ARCCOD(J) = DXCOD(II, J)
                            ' Labels stack from a point DIMSCALE off the node on every axis. The
                            ' start is one step below, because each label first moves up by 1.5
                            ' text heights.
                            TEXTCOD(J) = LINECOD(1, J) + DIMSCALE
                        Next J
                        TEXTCOD(2) = TEXTCOD(2) - TEXTHIGH * 1.5

                        '------------------------------------------          軸力=円弧
                        For JJ = 1 To 3
                            CLR = CLRF1
                            For J = 1 To 3
                                LINECOD(2, J) = DXCOD(II, J)
                            Next J
                            FORCEX = FORCE(IFORC, JJ)
                            If FORCEX <> 0 Then
                                J2 = 1 : TXX = YAFX
                                ' Arrow length steps with magnitude relative to FORMX. With FORMX
                                ' = 30, a force of 8 gets 1/3, 15 gets 2/3, and −25 gets −1.
                                If Math.Abs(FORCEX) < FORMX * 2 / 3 Then J2 = 2 / 3
                                If Math.Abs(FORCEX) < FORMX * 1 / 3 Then J2 = 1 / 3
                                If FORCEX < 0 Then J2 = -J2 : TXX = -YAFX
                                ' The shaft ends on the negative side of the node for a positive
                                ' force, so the arrow points into the node along its axis.
                                LINECOD(2, JJ) = LINECOD(1, JJ) - RFORC * J2
                                SUBLINE()     '            軸力         LINE
                                ' For x and y forces the head spreads only along z, because index
                                ' 0 is not written. For z forces it spreads half as far along both
                                ' x and y.
                                KK = 3 : LL = 0 : MM = 1
                                If JJ = 3 Then KK = 1 : LL = 2 : MM = 2
                                ' Each head line runs from the node back along the force axis by
                                ' TXX and sideways by TX/MM, the two lines mirrored.
                                LINECOD(2, JJ) = LINECOD(1, JJ) - TXX
                                LINECOD(2, KK) = LINECOD(1, KK) + TX / MM
                                LINECOD(2, LL) = LINECOD(1, LL) - TX / MM
                                SUBLINE()     '            軸力         LINE
                                LINECOD(2, JJ) = LINECOD(1, JJ) - TXX
                                LINECOD(2, KK) = LINECOD(1, KK) - TX / MM
                                LINECOD(2, LL) = LINECOD(1, LL) + TX / MM
                                SUBLINE()     '            軸力         LINE
                                ' Force labels such as "FY=-12" are written only when OUTFN is
                                ' set.
                                If OUTFN Then
                                    CLR = CLRF2                   '                  ﾃｷｽﾄ
                                    TEXTCOD(2) = TEXTCOD(2) + TEXTHIGH * 1.5
                                    TEXTMJ = "F" & Chr(87 + JJ) & "=" & FORCEX
                                    SUBTEXT2()            '             ﾃｷｽﾄ
                                End If
                            End If
                        Next JJ

                        '------------------------------------------      MX,MY,MZ=矢印
                        For JJ = 4 To 6
                            CLR = CLRF1
                            FORCEM = FORCE(IFORC, JJ)
                            If FORCEM <> 0 Then
                                For I = 1 To 3
                                    UCS(I) = 0           'UCS
                                Next I
                                ' The extrusion vector is −1 along the moment axis, so the arc
                                ' lies in the plane normal to that axis.
                                UCS(JJ - 3) = -1             'X,Y,Z軸周り
                                ' Arc radius steps 1, 2/3 or 1/3 of RMOM with the moment's size
                                ' relative to FORMT.
                                XMOM = 1
                                TY = YAFX
                                TZ = YAFX
                                If Math.Abs(FORCEM) < FORMT * 2 / 3 Then XMOM = 2 / 3
                                If Math.Abs(FORCEM) < FORMT * 1 / 3 Then XMOM = 1 / 3
                                RR = RMOM * XMOM                 '円
                                SUBARC()             ' MXYZ        矢印
                                ' TX1 puts the arrowhead on the arc at 45 degrees from the node,
                                ' e.g. RR = 2 gives about 1.414. The sign of the moment picks
                                ' which end of the arc and which direction the two head lines
                                ' take.
                                TX1 = RR / Math.Sqrt(2)
                                For J = 1 To 3
                                    LINECOD(1, J) = DXCOD(II, J) - TX1
                                Next J
                                If JJ = 5 Then LINECOD(1, 1) = DXCOD(II, 1) + TX1
                                If FORCEM < 0 Then
                                    If JJ = 4 Then LINECOD(1, 2) = DXCOD(II, 2) + TX1
                                    If JJ = 5 Then LINECOD(1, 1) = DXCOD(II, 1) - TX1
                                    If JJ = 6 Then LINECOD(1, 1) = DXCOD(II, 1) + TX1
                                End If
                                LINECOD(1, JJ - 3) = DXCOD(II, JJ - 3)
                                For J = 1 To 3
                                    LINECOD(2, J) = LINECOD(1, J)
                                Next J
                                ' KK and LL are the two axes perpendicular to the moment axis. One
                                ' head line runs along KK by TY and the other along LL by TZ.
                                If JJ = 4 Then KK = 2 : LL = 3
                                If JJ = 5 Then KK = 1 : LL = 3 : TY = -YAFX
                                If JJ = 6 Then KK = 1 : LL = 2
                                If FORCEM < 0 Then TY = -TY
                                LINECOD(2, KK) = LINECOD(1, KK) - TY
                                SUBLINE()     '  MXYZ        矢印         LINE
                                LINECOD(2, KK) = LINECOD(1, KK)
                                LINECOD(2, LL) = LINECOD(1, LL) + TZ
                                SUBLINE()     '  MXYZ        矢印         LINE
                                If OUTFN Then
                                    CLR = CLRF2                   '                  ﾃｷｽﾄ
                                    TEXTCOD(2) = TEXTCOD(2) + TEXTHIGH * 1.5
                                    TEXTMJ = "M" & Chr(87 + JJ - 3) & "=" & FORCEM
                                    SUBTEXT2()            '             ﾃｷｽﾄ
                                End If
                            End If
                        Next JJ

                    End If
                Next IFORC
            End If

            '-------------------------------------------------------------LOAD
            If NLOAD > 0 And OUTLO Then
                ' LLP1 makes the largest load plot at LLO·DIMSCALE drawing units. With LLO = 10,
                ' DIMSCALE = 2, VLMAX = 5 and DXFSCALE = 0.01 it is 400, so a load of 5 gives 2000
                ' local units, then 20 after DXFSCALE.
                LLP1 = LLO * DIMSCALE / VLMAX / DXFSCALE     'U.L=1
                CLR = CLRL1
                TEXTHIGH = TEXTL * DIMSCALE
                For ILOAD = 1 To NLOAD
                    IELEM = LLOAD(ILOAD)
                    ' MATRIX3 reads the global IELEM, so IELEM is set to the loaded element first.
                    MATRIX3()     '    ELEMENT
                    For IHL = 1 To 2
                        If HLOAD(ILOAD, IHL) <> 0 Then
                            ' Direction 1 offsets the diagram along the local third axis and
                            ' direction 2 along the second axis.
                            If IHL = 1 Then
                                IDIME = 3
                                JDIME = 2
                            Else
                                IDIME = 2
                                JDIME = 3
                            End If
                            For J = 1 To 2
                                LMOVE(ILOAD, J) = VLOAD(ILOAD, J + 2 * (IHL - 1))
                            Next J
                            ' Four diagram points in local coordinates. Points 0 and 1 sit at the
                            ' element start, and points 2 and 3 at its end. Point 0 has no
                            ' ordinate, because LMOVE index 0 is never written, so it lies on the
                            ' element.
                            For KPOIN = 0 To 3
                                KP = KPOIN
                                If KPOIN = 0 Then KP = 1
                                If KPOIN = 3 Then KP = 2
                                ' Local positions are taken relative to node 1 by adding GPLAS.
                                GRPOI(KPOIN, 1) = LXPOS(ILOAD, KP) + GPLAS(1)
                                GRPOI(KPOIN, IDIME) = -LMOVE(ILOAD, KPOIN) * LLP1 + GPLAS(IDIME)
                                GRPOI(KPOIN, JDIME) = GPLAS(JDIME)
                            Next KPOIN
                            ' TRINV maps each local point back to global coordinates, and DXFSCALE
                            ' brings it into drawing units.
                            For KPOIN = 0 To 3
                                For IDIME = 1 To NDIME
                                    XX = 0
                                    For JDIME = 1 To NDIME
                                        XX = XX + TRINV(IDIME, JDIME) * GRPOI(KPOIN, JDIME)
                                    Next JDIME
                                    GTOTA(KPOIN, IDIME) = XX * DXFSCALE
                                Next IDIME
                            Next KPOIN
                            '
                            CLR = CLRL1
                            ' Outline: point 0 to 1, 1 to 2, and 2 back to node 2 itself, so point
                            ' 3 is not used for drawing.
                            For KPOIN = 0 To 2
                                KP = KPOIN + 1
                                For I = 1 To 3
                                    LINECOD(1, I) = GTOTA(KPOIN, I)
                                Next I
                                For I = 1 To 3
                                    LINECOD(2, I) = GTOTA(KP, I)
                                Next I
                                ' Closing on node 2 through DXCOD keeps the outline joined to the
                                ' drawn element line.
                                If KPOIN = 2 Then
                                    For I = 1 To 3
                                        LINECOD(2, I) = DXCOD(LNODS(IELEM, 2), I)
                                    Next I
                                End If
                                SUBLINE()      'LINE        SLAPE
                            Next KPOIN

                            ' ALN hatch lines link evenly spaced points on the element (point 0 to
                            ' node 2) to matching points on the load line (point 1 to point 2).
                            For I = 1 To 3
                                CC(I) = (DXCOD(LNODS(IELEM, 2), I) - GTOTA(0, I)) / ALN(ILOAD)
                            Next I
                            For I = 1 To 3
                                CU(I) = (GTOTA(2, I) - GTOTA(1, I)) / ALN(ILOAD)
                            Next I
                            For II = 1 To ALN(ILOAD)
                                For I = 1 To 3
                                    LINECOD(1, I) = GTOTA(0, I) + CC(I) * II
                                Next I
                                For I = 1 To 3
                                    LINECOD(2, I) = GTOTA(1, I) + CU(I) * II
                                Next I
                                SUBLINE()          'LINE        LINE
                            Next II


                            ' The label sits midway along the load line and shows the magnitudes,
                            ' with the second one after a slash when it differs.
                            If OUTLN Then
                                CLR = CLRL2
                                For J = 1 To 3
                                    TEXTCOD(J) = (GTOTA(1, J) + GTOTA(2, J)) / 2
                                Next J
                                LOADX1 = Math.Abs(VLOAD(ILOAD, 1 + 2 * (IHL - 1)))
                                LOADX2 = Math.Abs(VLOAD(ILOAD, 2 + 2 * (IHL - 1)))
                                TEXTMJ = LOADX1
                                If LOADX1 <> LOADX2 Then TEXTMJ = TEXTMJ & "/" & LOADX2
                                SUBTEXT2()        '                  ﾃｷｽﾄ
                            End If

                        End If
                    Next IHL
                Next ILOAD
            End If

            '-----------------------------------------ファイル名
            TEXTCOD(1) = (EXTMIN(1) + (EXTMAX(1) - EXTMIN(1)) / 2) * DXFSC(1)
            ' The file name label sits where the input view puts its title, below the model, but
            ' uses each axis's own scale.
            TEXTCOD(2) = (EXTMIN(2) - (EXTMAX(1) - EXTMIN(1)) / 10) * DXFSC(2)
            TEXTCOD(3) = EXTMIN(3) * DXFSC(3)
            CLR = "C9"
            TEXTHIGH = TEXTP * 2 * DIMSCALE
            TEXTMJ = "ファイル名 = " & TITLEX & " (-DO.DXF)"
            SUBTEXT2()              'ﾌｧｲﾙ名

            '------------------------------------------------INFOMT  MATERIAL
            If OUTMT And GMMAX <> 0 Then
                ' MTLAS scales the material diagram so the largest value GMMAX plots at
                ' MTMAX·DIMSCALE drawing units, as LLP1 does for loads.
                MTLAS = MTMAX * DIMSCALE / GMMAX / DXFSCALE     'U.L=1
                CLR = CLRM1
                For IELEM = 1 To NELEM
                    MATRIX3()     '    ELEMENT
                    If MTJIK = 1 Then
                        IDIME = 3
                        JDIME = 2
                    Else
                        IDIME = 2
                        JDIME = 3
                    End If
                    ' Points run from 0 to GNCOU + 1. The two end points reuse the first and last
                    ' positions with zero value, so the diagram starts and ends on the element
                    ' axis.
                    For KPOIN = 0 To GNCOU(IELEM) + 1
                        KP = KPOIN
                        If KPOIN = 0 Then KP = 1
                        If KPOIN = GNCOU(IELEM) + 1 Then KP = KPOIN - 1
                        GRPOI(KPOIN, 1) = MXPOS(IELEM, KP) + GPLAS(1)
                        ' The offset goes along the local third or second axis depending on MTJIK,
                        ' matching which value was read into GMOVE.
                        GRPOI(KPOIN, IDIME) = -GMOVE(IELEM, KPOIN) * MTLAS + GPLAS(IDIME)
                        GRPOI(KPOIN, JDIME) = GPLAS(JDIME)
                    Next KPOIN
                    For KPOIN = 0 To GNCOU(IELEM) + 1
                        For IDIME = 1 To NDIME
                            XX = 0
                            For JDIME = 1 To NDIME
                                XX = XX + TRINV(IDIME, JDIME) * GRPOI(KPOIN, JDIME)
                            Next JDIME
                            GTOTA(KPOIN, IDIME) = XX * DXFSCALE
                        Next IDIME
                    Next KPOIN
                    ' Consecutive points are joined, giving GNCOU + 1 segments per element, the
                    ' count added to the estimate.
                    For KPOIN = 0 To GNCOU(IELEM)
                        KP = KPOIN + 1
                        For I = 1 To 3
                            LINECOD(1, I) = GTOTA(KPOIN, I)
                        Next I
                        For I = 1 To 3
                            LINECOD(2, I) = GTOTA(KP, I)
                        Next I
                        SUBLINE()      'LINE        SLAPE
                    Next KPOIN
                Next IELEM
            End If

        End If

        '-----------------------------------------ENTITIES  END
        FileOpen(2, DX00 & "DXF009.DX0", OpenMode.Input)          'DXFOUT.DI0
        KEYWORD = 9
        ' The closing template is copied as is. Its end of file resumes at L8, where both files
        ' close.
        Do
            Input(2, DXFA)
            PrintLine(1, DXFA)
        Loop
L8:     FileClose(1)
        FileClose(2)

        ' Closes the form after a successful export; the error path returns without this call.
        Me.Close()
        Exit Sub

' Error 62 is Visual Basic's "Input past end of file". None of the template copy loops has an exit
' of its own. Reaching the end of a template raises this error, and KEYWORD tells the handler
' which label follows that loop. File 2 is closed here so the next template can reopen number 2.
' Any other error, or error 62 with an unexpected KEYWORD, falls through to the message box and
' ends the export with both files closed. Mono reports the end of file as error 5, so it is taken
' by its exception.
L9:     If TypeOf Err.GetException() Is IO.EndOfStreamException Then Err.Number = 62
        If KEYWORD = 1 And Err.Number = 62 Then FileClose(2) : Resume L0
        If KEYWORD = 2 And Err.Number = 62 Then FileClose(2) : Resume L1
        If KEYWORD = 3 And Err.Number = 62 Then FileClose(2) : Resume L2
        If KEYWORD = 4 And Err.Number = 62 Then FileClose(2) : Resume L3
        If KEYWORD = 5 And Err.Number = 62 Then FileClose(2) : Resume L4
        If KEYWORD = 6 And Err.Number = 62 Then FileClose(2) : Resume L5
        If KEYWORD = 7 And Err.Number = 62 Then FileClose(2) : Resume L6
        If KEYWORD = 8 And Err.Number = 62 Then FileClose(2) : Resume L7
        If KEYWORD = 9 And Err.Number = 62 Then FileClose(2) : Resume L8
        MsgBox("警告 ･･･ ｴﾗｰ No,= " & Err.Number & "･･･" & Err.Description & vbCrLf & Err.LastDllError,
        MsgBoxStyle.Critical, "DXFOUT ｴﾗｰ！")
        FileClose(1) : FileClose(2)
    End Sub

    ''' <summary>
    ''' Builds the local frame of element IELEM from unscaled COORD. CU is the unit axis from node 1
    ''' to node 2, CW is CU × YCODP normalised, and CV = CW × CU completes a right-handed
    ''' orthonormal set. YCODP must not be parallel to the element, or CW has zero length.
    ''' </summary>
    Private Sub MATRIX3()            'ELMAT3.SUB
        Dim IP1, IP2, X1, X2, Y1, Y2, Z1, Z2, LGL, XS
        IP1 = LNODS(IELEM, 1)
        IP2 = LNODS(IELEM, 2)
        X1 = COORD(IP1, 1)
        Y1 = COORD(IP1, 2)
        Z1 = COORD(IP1, 3)
        X2 = COORD(IP2, 1)
        Y2 = COORD(IP2, 2)
        Z2 = COORD(IP2, 3)
        LGL = Math.Sqrt((X2 - X1) ^ 2 + (Y2 - Y1) ^ 2 + (Z2 - Z1) ^ 2)
        ' LGL is zero when both nodes coincide, so each element needs two distinct nodes.
        CU(1) = (X2 - X1) / LGL
        CU(2) = (Y2 - Y1) / LGL
        CU(3) = (Z2 - Z1) / LGL
        For I = 1 To 3
            CC(I) = YCODP(IELEM, I)
        Next I
        CW(1) = CU(2) * CC(3) - CU(3) * CC(2)
        CW(2) = CU(3) * CC(1) - CU(1) * CC(3)
        CW(3) = CU(1) * CC(2) - CU(2) * CC(1)
        ACW = Math.Sqrt(Math.Pow(CW(1), 2) + Math.Pow(CW(2), 2) + Math.Pow(CW(3), 2))
        For I = 1 To 3
            CW(I) = CW(I) / ACW
        Next I
        ' CW and CU are perpendicular unit vectors, so CV needs no normalising.
        CV(1) = CW(2) * CU(3) - CW(3) * CU(2)
        CV(2) = CW(3) * CU(1) - CW(1) * CU(3)
        CV(3) = CW(1) * CU(2) - CW(2) * CU(1)
        For I = 1 To 3
            TCOOD(1, I) = CU(I)
            TCOOD(2, I) = CV(I)
            TCOOD(3, I) = CW(I)
        Next I
        ' TCOOD rows are the local axes, and TRINV is its transpose, which inverts an orthonormal
        ' matrix. GPLAS(I) is node 1's coordinate along local axis I, so adding it to a local
        ' offset and applying TRINV returns a global point.
        For I = 1 To 3
            XS = 0
            For J = 1 To 3
                TRINV(J, I) = TCOOD(I, J)
                XS = XS + COORD(IP1, J) * TCOOD(I, J)
            Next J
            GPLAS(I) = XS
            XS = 0
        Next I
    End Sub

    ''' <summary>
    ''' Writes one LINE entity: handle NN, layer CLR, optional line type, optional group 48 text,
    ''' start point from LINECOD row 1 (codes 10–30) and end point from row 2 (codes 11–31).
    ''' </summary>
    Private Sub SUBLINE()
        PrintLine(1, "LINE")
        PrintLine(1, "  5")
        PrintLine(1, CStr(NN))
        PrintLine(1, "100")
        PrintLine(1, "AcDbEntity")
        PrintLine(1, "  8")
        PrintLine(1, CLR)
        ' XLN 1 writes HIDDEN and 2 writes PHANTOM; any other value keeps the layer's line type.
        If XLN = 1 Then
            PrintLine(1, "  6")
            PrintLine(1, "HIDDEN")
        End If
        If XLN = 2 Then
            PrintLine(1, "  6")
            PrintLine(1, "PHANTOM")
        End If
        If MJLC <> "" Then
            L = 48
            PrintLine(1, L)
            PrintLine(1, MJLC)
        End If
        ' MJLC is cleared so the code text from one element never carries over to later lines.
        MJLC = ""
        PrintLine(1, "100")
        PrintLine(1, "AcDbLine")
        For L = 1 To 3
            PrintLine(1, L * 10)
            PrintLine(1, CStr(LINECOD(1, L)))
        Next L
        For L = 1 To 3
            PrintLine(1, L * 10 + 1)
            PrintLine(1, CStr(LINECOD(2, L)))
        Next L
        ' Each writer ends with "  0", which introduces the next entity or the closing template,
        ' so writers can be called in any sequence.
        PrintLine(1, "  0")
        NN = NN + 1
    End Sub

    ''' <summary>
    ''' Writes one CIRCLE with centre CIRCLECOD and radius RR on layer CLR, using and advancing
    ''' handle NN.
    ''' </summary>
    Private Sub SUBCIRCLE()
        PrintLine(1, "CIRCLE")
        PrintLine(1, "  5")
        PrintLine(1, CStr(NN))
        PrintLine(1, "100")
        PrintLine(1, "AcDbEntity")
        PrintLine(1, "  8")
        PrintLine(1, CLR)
        PrintLine(1, "100")
        PrintLine(1, "AcDbCircle")
        For L = 1 To 3
            PrintLine(1, L * 10)
            PrintLine(1, CStr(CIRCLECOD(L)))
        Next L
        PrintLine(1, " 40")
        PrintLine(1, CStr(RR))
        PrintLine(1, "  0")
        NN = NN + 1
    End Sub

    ''' <summary>
    ''' Writes one ARC of radius RR on layer CLR. JJ 4, 5 or 6 selects the moment axis. For 4 and 5
    ''' an extrusion vector UCS is written, so the centre is given in that entity's object
    ''' coordinates as a signed permutation of ARCCOD.
    ''' </summary>
    Private Sub SUBARC()
        PrintLine(1, "ARC")
        PrintLine(1, "  5")
        PrintLine(1, CStr(NN))
        PrintLine(1, "100")
        PrintLine(1, "AcDbEntity")
        PrintLine(1, "  8")
        PrintLine(1, CLR)
        PrintLine(1, "100")
        PrintLine(1, "AcDbCircle")
        If JJ = 4 Then
            PrintLine(1, " 10")
            PrintLine(1, CStr(-ARCCOD(2)))
            PrintLine(1, " 20")
            PrintLine(1, CStr(ARCCOD(3)))
            PrintLine(1, " 30")
            PrintLine(1, CStr(-ARCCOD(1)))
        End If
        If JJ = 5 Then
            PrintLine(1, " 10")
            PrintLine(1, CStr(ARCCOD(1)))
            PrintLine(1, " 20")
            PrintLine(1, CStr(ARCCOD(3)))
            PrintLine(1, " 30")
            PrintLine(1, CStr(-ARCCOD(2)))
        End If
        If JJ = 6 Then
            For L = 1 To 3
                PrintLine(1, L * 10)
                PrintLine(1, CStr(ARCCOD(L)))
            Next L
        End If
        PrintLine(1, " 40")
        PrintLine(1, CStr(RR))
        If JJ <> 6 Then
            For I = 1 To 3
                PrintLine(1, CStr((20 + I) * 10))
                PrintLine(1, CStr(UCS(I)))
            Next I
        End If
        PrintLine(1, "100")
        PrintLine(1, "AcDbArc")
        ' The arc runs counterclockwise from 315 to 225 degrees, leaving a quarter gap for the
        ' arrowhead.
        PrintLine(1, " 50")
        PrintLine(1, "315.0")
        PrintLine(1, " 51")
        PrintLine(1, "225.0")
        PrintLine(1, "  0")
        NN = NN + 1
    End Sub

    ''' <summary>
    ''' Writes a TEXT entity for numeric labels such as node and element numbers. TEXTMJ must
    ''' convert to a number, because its value sets the width factor.
    ''' </summary>
    Private Sub SUBTEXT1()
        PrintLine(1, "TEXT")
        PrintLine(1, "  5")
        PrintLine(1, CStr(NN))
        PrintLine(1, "100")
        PrintLine(1, "AcDbEntity")
        PrintLine(1, "  8")
        PrintLine(1, CLR)
        PrintLine(1, "100")
        PrintLine(1, "AcDbText")
        For L = 1 To 3
            PrintLine(1, L * 10)
            PrintLine(1, CStr(TEXTCOD(L)))
        Next L
        PrintLine(1, " 40")
        PrintLine(1, CStr(TEXTHIGH))
        PrintLine(1, "1")
        PrintLine(1, TEXTMJ)
        ' Numbers from 100 to 999 are compressed to 0.7 width and numbers from 1000 up to 0.5, so
        ' longer numbers keep a similar footprint.
        If CSng(TEXTMJ) >= 100 And CSng(TEXTMJ) < 1000 Then
            PrintLine(1, " 41")
            PrintLine(1, "0.7")
        End If
        If CSng(TEXTMJ) >= 1000 Then
            PrintLine(1, " 41")
            PrintLine(1, "0.5")
        End If
        ' Text uses the style named KANJI.
        PrintLine(1, "  7")
        PrintLine(1, "KANJI")
        PrintLine(1, "100")
        PrintLine(1, "AcDbText")
        PrintLine(1, "  0")
        NN = NN + 1
    End Sub

    ''' <summary>
    ''' Writes a TEXT entity for general labels at TEXTCOD with height TEXTHIGH. TEXTMJ may be any
    ''' text.
    ''' </summary>
    Private Sub SUBTEXT2()
        PrintLine(1, "TEXT")
        PrintLine(1, "  5")
        PrintLine(1, CStr(NN))
        PrintLine(1, "100")
        PrintLine(1, "AcDbEntity")
        PrintLine(1, "  8")
        PrintLine(1, CLR)
        PrintLine(1, "100")
        PrintLine(1, "AcDbText")
        For L = 1 To 3
            PrintLine(1, L * 10)
            PrintLine(1, CStr(TEXTCOD(L)))
        Next L
        PrintLine(1, " 40")
        PrintLine(1, CStr(TEXTHIGH))
        PrintLine(1, "1")
        PrintLine(1, TEXTMJ)
        ' In the input view every label is drawn at 0.7 width and rotated 315 degrees.
        If DXFZU = 1 Then
            PrintLine(1, " 41")
            PrintLine(1, "0.7")
            PrintLine(1, " 50")
            PrintLine(1, "315")
        End If
        PrintLine(1, "  7")
        PrintLine(1, "KANJI")
        PrintLine(1, "100")
        PrintLine(1, "AcDbText")
        PrintLine(1, "  0")
        NN = NN + 1
    End Sub

End Class
