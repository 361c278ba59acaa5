''' <summary>
''' Draws a model of nodes and two-node members from the shared arrays COORD and LNODS onto
''' PictureBox1 in an oblique view, where the model Y axis is drawn at 30 degrees and Z points up.
''' grzukei runs once at load: it projects every node, fits the picture into a 700 by 500 box scaled
''' by FSCALE, stores pixel positions in XG and YG, and finds the largest force, moment and load
''' values that later size arrows, arcs and hatching. Button1 then clears the box and redraws the
''' axes, members and support symbols, followed by each layer whose check box is ticked, with later
''' layers drawn over earlier ones. The routines hand points to JARROW, JMOMENT, JARC and JSHAFT
''' through class fields, not parameters, so each caller must set those fields just before the call.
''' Layers 5 and 6 are only offered and drawn when MARIAN is 1.
''' </summary>
Public Class ZUKEI
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Projected node coordinates in model units, shifted so the smallest of each is 0. They are
    ''' indexed by node number from 1, so slot 0 is unused. JHENI reads them again to place
    ''' deflected members.
    ''' </summary>
    Private XX() As Single
    Private YY() As Single
    ''' <summary>
    ''' Pixel position of each node on PictureBox1, rounded to whole pixels on assignment; every
    ''' drawing routine reads them, so grzukei must have run first.
    ''' </summary>
    Private XG() As Integer
    Private YG() As Integer
    ''' <summary>
    ''' Pixel origin of the projected model, (50, 550) times FSCALE, which sits near the lower left
    ''' because screen Y grows downward.
    ''' </summary>
    Private XX0 As Single
    Private YY0 As Single
    ''' <summary>
    ''' Largest absolute value in columns 1 to 3 of FORCE and, when MARIAN is not 0, of BFORC; a
    ''' value this size is drawn as an arrow FGRMAX pixels long.
    ''' </summary>
    Private FMAX As Single
    ''' <summary>
    ''' Same as FMAX for columns 4 to 6; a value this size gives a moment arc FMGRMAX pixels across.
    ''' </summary>
    Private FMMAX As Single
    ''' <summary>
    ''' Largest absolute VLOAD entry; a load this size is hatched 30 * FSCALE pixels deep.
    ''' </summary>
    Private FLMAX As Single
    ''' <summary>
    ''' Pixels per model unit, set in grzukei so the model fits. It is kept between loads, so a
    ''' model with zero width and zero height keeps the earlier value.
    ''' </summary>
    Private ZSCALE As Single
    Private pb As Pen = New Pen(Color.Black, 1)
    Private pr As Pen = New Pen(Color.Red, 1)
    ''' <summary>
    ''' Shared scratch coordinates that most drawing routines overwrite; nothing in them is meant to
    ''' carry from one routine to the next.
    ''' </summary>
    Dim X1, Y1, X2, Y2 As Integer
    ''' <summary>
    ''' Arrow geometry for JARROW: (IXP, IYP) is the node and arrow tip, (IXP1, IYP1) the tail, and
    ''' points 2 and 3 the barb ends. (IXP, IYP) is also the arc centre for JMOMENT and JARC, and
    ''' (IXP4, IYP4) the start of the moment arrowhead strokes.
    ''' </summary>
    Dim IXP, IYP As Integer
    Dim IXP1, IYP1 As Integer
    Dim IXP2, IYP2 As Integer
    Dim IXP3, IYP3 As Integer
    Dim IXP4, IYP4 As Integer
    ''' <summary>
    ''' Shaft endpoints read by JSHAFT.
    ''' </summary>
    Dim KXP, KYP As Integer
    Dim KXP1, KYP1 As Integer
    Dim KXP2, KYP2 As Integer
    Dim KXP3, KYP3 As Integer
    ''' <summary>
    ''' Width and height in pixels of the box that JMOMENT and JARC draw an arc in, centred on (IXP,
    ''' IYP).
    ''' </summary>
    Dim IRMW, IRMH As Integer
    ''' <summary>
    ''' Longest force arrow and widest moment arc in pixels, reached at FMAX and FMMAX.
    ''' </summary>
    Dim FGRMAX As Integer = 30
    Dim FMGRMAX As Integer = 50
    ''' <summary>
    ''' Start angle and sweep passed to DrawArc, in degrees measured clockwise; JHASHIRA reuses them
    ''' as ellipse width and height.
    ''' </summary>
    Dim SR, ER As Single
    Dim XA, YA, XB, YB As Integer
    Dim L1, L2 As Integer
    Dim ISX, ISY, B, H, B2 As Integer
    Dim Y1X, Y1Y, Y2X, Y2Y As Integer
    Dim YC, HC, XE, YE As Integer
    ''' <summary>
    ''' TS is the magnification read by JHENI; BSC is the stroke size read by JHASHIRA.
    ''' </summary>
    Dim TS, BSC As Single
    Private X, Y, Z As Single

    Private Sub ZUKEI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If MARIAN = 1 Then
            CheckBox5.Enabled = True
            CheckBox6.Enabled = True
        End If
        ' grzukei fills XG, YG, ZSCALE and the maxima before any button can be pressed; every
        ' later drawing depends on them.
        grzukei()
        Button1.Focus()

    End Sub

    ''' <summary>
    ''' Anything drawn through CreateGraphics is not kept by the control, so the whole picture is
    ''' rebuilt here in layers each time.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim graphicsObj As Graphics = PictureBox1.CreateGraphics
        graphicsObj.Clear(PictureBox1.BackColor)
        graphicsObj.Dispose()
        ' Axes, members and support symbols are always drawn, and the optional layers follow so
        ' they appear on top.
        JJIKU()
        JZUKEI()
        JKYOKAIM()

        If CheckBox1.Checked = True Then
            JSETTEN()
        End If
        If CheckBox2.Checked = True Then
            JBUZAI()
        End If

        If CheckBox3.Checked = True Then
            JKAJUP()
        End If

        If CheckBox4.Checked = True Then
            JKAJUW()
        End If

        If MARIAN = 1 Then
            If CheckBox5.Checked = True Then
                JKYOKAI()
            End If
            If CheckBox6.Checked = True Then
                JHENI()
            End If
        End If

        If CheckBox7.Checked = True Then
            JHASHIRA()
        End If

    End Sub

    Private Sub grzukei()

        Dim graphicsObj As Graphics = PictureBox1.CreateGraphics
        ' Label1 shows the shared title TITLEX.
        Label1.Text = TITLEX

        If MARIAN = 0 Then
            CheckBox5.Enabled = False
            CheckBox6.Enabled = False
            TextBox1.Enabled = False
        End If

        ' ReDim discards earlier contents; the bound NPOIN gives slots 0 to NPOIN, with nodes
        ' stored from 1.
        ReDim XX(NPOIN)
        ReDim YY(NPOIN)
        ReDim XG(NPOIN)
        ReDim YG(NPOIN)

        XX0 = 50 * FSCALE
        YY0 = 550 * FSCALE

        Dim P1, Q1, Q2, S1, S2 As Object
        ' Oblique projection: model Y is drawn at 30 degrees (0.866 and 0.5 are its cosine and
        ' sine) and Z straight up. For example, (10, 20, 5) gives XX = 10 + 17.32 = 27.32 and YY =
        ' 10 + 5 = 15.
        For I = 1 To NPOIN
            X = COORD(I, 1)
            Y = COORD(I, 2)
            Z = COORD(I, 3)
            XX(I) = X + Y * 0.866
            YY(I) = Y * 0.5 + Z

            ' The first node seeds all four extents so that later comparisons start from a real
            ' projected value.
            If I = 1 Then
                P1 = XX(I)
                Q1 = XX(I)
                S1 = YY(I)
                S2 = YY(I)
            End If
            If XX(I) < P1 Then P1 = XX(I)
            If XX(I) > Q1 Then Q1 = XX(I)
            If YY(I) < S1 Then S1 = YY(I)
            If YY(I) > S2 Then S2 = YY(I)

        Next

        ' Shifting by the minima puts the leftmost and lowest projected points at 0, so every
        ' projected coordinate is zero or positive.
        For IPOIN = 1 To NPOIN
            XX(IPOIN) = XX(IPOIN) - P1
            If Q2 < XX(IPOIN) Then Q2 = XX(IPOIN)
            YY(IPOIN) = YY(IPOIN) - S1
        Next

        ' A model with no horizontal spread skips the width fit. For example, a span of 140 with
        ' FSCALE 1 gives 700 / 140 = 5 pixels per unit.
        If Q1 - P1 = 0 Then
        Else
            ZSCALE = 700 * FSCALE / (Q1 - P1)
        End If
        Dim M1 As Object
        ' The height fit replaces the width fit when it is smaller, or when ZSCALE is still 0.
        ' With a height span of 50, M1 is 500 / 50 = 10, so the scale stays at 5 and the model is
        ' limited by its width.
        If S2 - S1 = 0 Then
        Else
            M1 = 500 * FSCALE / (S2 - S1)
            If M1 < ZSCALE Or ZSCALE = 0 Then ZSCALE = M1
        End If
        ' Example with ZSCALE 5 and FSCALE 1: a shifted point at (20, 10) lands at XG = 50 + 100 =
        ' 150 and YG = 550 - 50 = 500, above the origin because Y is subtracted.
        For IPOIN = 1 To NPOIN
            XG(IPOIN) = XX0 + XX(IPOIN) * ZSCALE
            YG(IPOIN) = YY0 - YY(IPOIN) * ZSCALE
        Next

        ' The maxima are reset on each load so that values from an earlier model cannot set the
        ' scale.
        FMAX = 0
        FMMAX = 0

        If NFORC = 0 Then
        Else
            Dim ID1, ID2 As Integer
            For IFORC = 1 To NFORC
                For ID1 = 1 To 3
                    If FMAX < Math.Abs(FORCE(IFORC, ID1)) Then FMAX = Math.Abs(FORCE(IFORC, ID1))
                Next ID1
            Next
            For IFORC = 1 To NFORC
                For ID2 = 4 To 6
                    If FMMAX < Math.Abs(FORCE(IFORC, ID2)) Then FMMAX = Math.Abs(FORCE(IFORC, ID2))
                Next ID2
            Next
        End If

        If MARIAN = 0 Then
        Else
            Dim ID1, ID2 As Integer

            For IBOUN = 1 To NBOUN
                For ID1 = 1 To 3
                    ' Entries smaller than 1e-10 in magnitude are passed over here, matching the
                    ' test in JKYOKAI that also leaves them undrawn.
                    If Math.Abs(BFORC(IBOUN, ID1)) < 0.0000000001 Then
                    Else
                        If FMAX < Math.Abs(BFORC(IBOUN, ID1)) Then FMAX = Math.Abs(BFORC(IBOUN, ID1))
                    End If
                Next ID1
                For ID2 = 4 To 6
                    If Math.Abs(BFORC(IBOUN, ID2)) < 0.0000000001 Then
                    Else
                        If FMMAX < Math.Abs(BFORC(IBOUN, ID2)) Then FMMAX = Math.Abs(BFORC(IBOUN, ID2))
                    End If
                Next ID2
            Next
        End If

        FLMAX = 0

        If NLOAD = 0 Then
        Else
            Dim ID1 As Integer
            For ILOAD = 1 To NLOAD
                For ID1 = 1 To 4
                    If FLMAX < Math.Abs(VLOAD(ILOAD, ID1)) Then FLMAX = Math.Abs(VLOAD(ILOAD, ID1))
                Next ID1
            Next
        End If


        ' Members are drawn once in black at load; Button1 clears this and redraws them through
        ' JZUKEI.
        For IELEM = 1 To NELEM
            Dim IX, JX As Object
            IX = LNODS(IELEM, 1)
            JX = LNODS(IELEM, 2)
            X1 = XG(CInt(IX))
            Y1 = YG(CInt(IX))
            X2 = XG(CInt(JX))
            Y2 = YG(CInt(JX))
            graphicsObj.DrawLine(pb, X1, Y1, X2, Y2)
        Next

        graphicsObj.Dispose()

    End Sub

    ''' <summary>
    ''' Draws a small red axis triad with blue X, Y and Z labels at (20, 550) times FSCALE, using
    ''' the same 30 degree slant for Y as the model projection.
    ''' </summary>
    Private Sub JJIKU()

        Dim graphicsObj As Graphics = PictureBox1.CreateGraphics
        Dim FONT1 As New System.Drawing.Font("MS UI Gothic", 10)
        Dim X0, Y0 As Object
        X0 = 20 * FSCALE
        Y0 = 550 * FSCALE
        ' FSCALE is applied to LL and again to each axis length, so lengths grow with the square
        ' of FSCALE: 50 pixels at FSCALE 1 and 200 at FSCALE 2.
        LL = 50 * FSCALE
        X1 = X0 + LL * FSCALE
        Y1 = Y0 - LL * FSCALE

        X2 = X0 + LL * 0.866 * FSCALE
        Y2 = Y0 - LL * 0.5 * FSCALE
        graphicsObj.DrawLine(pr, X0, Y0, X1, Y0)
        ' Each pair of short strokes forms an arrowhead 6 pixels back from an axis end.
        graphicsObj.DrawLine(pr, X1, Y0, X1 - 6, Y0 - 3)
        graphicsObj.DrawLine(pr, X1, Y0, X1 - 6, Y0 + 3)
        graphicsObj.DrawLine(pr, X0, Y0, X2, Y2)
        graphicsObj.DrawLine(pr, X2, Y2, X2 - 6, Y2)
        graphicsObj.DrawLine(pr, X2, Y2, X2 - 4, Y2 + 6)
        graphicsObj.DrawLine(pr, X0, Y0, X0, Y1)
        graphicsObj.DrawLine(pr, X0, Y1, X0 - 3, Y1 + 6)
        graphicsObj.DrawLine(pr, X0, Y1, X0 + 3, Y1 + 6)

        graphicsObj.DrawString("X", FONT1, Brushes.Blue, CSng(X1 + 10), CSng(Y0 - 8))
        graphicsObj.DrawString("Y", FONT1, Brushes.Blue, X2 + 5, Y2 - 12)
        graphicsObj.DrawString("Z", FONT1, Brushes.Blue, CSng(X0 - 5), CSng(Y1 - 20))
        graphicsObj.Dispose()
        FONT1.Dispose()

    End Sub

    ''' <summary>
    ''' Draws every member as a black line between the pixel positions of its two nodes, LNODS
    ''' columns 1 and 2.
    ''' </summary>
    Private Sub JZUKEI()

        Dim graphicsObj As Graphics = PictureBox1.CreateGraphics
        For IELEM = 1 To NELEM
            Dim IX, JX As Object
            IX = LNODS(IELEM, 1)
            JX = LNODS(IELEM, 2)
            X1 = XG(CInt(IX))
            Y1 = YG(CInt(IX))
            X2 = XG(CInt(JX))
            Y2 = YG(CInt(JX))
            graphicsObj.DrawLine(pb, X1, Y1, X2, Y2)
        Next
        graphicsObj.Dispose()

    End Sub
    ''' <summary>
    ''' Draws support symbols at boundary nodes: black triangles for digits 1 to 3 of FIXED and
    ''' small red circles for digits 4 to 6. B, H and the other sizes scale with FSCALE.
    ''' </summary>
    Private Sub JKYOKAIM()

        Dim graphicsObj As Graphics = PictureBox1.CreateGraphics
        B = 14 * FSCALE
        B2 = B / 2
        H = 14 * FSCALE
        Dim C As Object = 3 * FSCALE
        HC = C * FSCALE
        Dim D As Object = 6 * FSCALE
        ' Offsets of the diagonal triangle's far corners; with FSCALE 1 they are (14 + 7) / 1.414,
        ' rounded to 15, and 7 / 1.414, rounded to 5.
        L1 = (H + B / 2) / Math.Sqrt(2)
        L2 = (H - B / 2) / Math.Sqrt(2)

        For IBOUN = 1 To NBOUN
            ' A FIXED value of 0 draws nothing for that boundary entry.
            If FIXED(IBOUN) = 0 Then
            Else
                Dim C1 As Object = LBOUN(IBOUN)
                ISX = XG(C1)
                ISY = YG(C1)
                Y1X = ISX + L1
                Y1Y = ISY - L2
                Y2X = ISX + L2
                Y2Y = ISY - L1
                YC = (H - HC) / Math.Sqrt(2)
                ' The digits of MJ are right-aligned to positions 1 to 6, so missing leading
                ' digits count as 0. For example, "110" has length 3, so ST is 4: position 4 reads
                ' "1", position 5 reads "1" and position 6 reads "0", which draws circles 4 and 5
                ' only.
                MJ = FIXED(IBOUN)
                Dim ST As Object = 7 - Len(MJ)

                For I = ST To 6
                    J = 7 - I
                    If MJ.Substring(I - ST, 1) <> "1" Then
                    Else
                        Select Case I
                            ' The triangle's apex sits on the node, and it opens toward screen
                            ' right and down.
                            Case 1
                                graphicsObj.DrawLine(pb, ISX, ISY, ISX, ISY + B)
                                graphicsObj.DrawLine(pb, ISX, ISY + B, ISX + H, ISY + B2)
                                graphicsObj.DrawLine(pb, ISX + H, ISY + B2, ISX, ISY)
                            ' The triangle opens along the 45 degree diagonal toward the upper
                            ' right.
                            Case 2
                                graphicsObj.DrawLine(pb, ISX, ISY, Y1X, Y1Y)
                                graphicsObj.DrawLine(pb, Y1X, Y1Y, Y2X, Y2Y)
                                graphicsObj.DrawLine(pb, Y2X, Y2Y, ISX, ISY)
                            ' The triangle opens upward and to the left of the node.
                            Case 3
                                graphicsObj.DrawLine(pb, ISX, ISY, ISX - B2, ISY - H)
                                graphicsObj.DrawLine(pb, ISX - B2, ISY - H, ISX - B, ISY)
                                graphicsObj.DrawLine(pb, ISX - B, ISY, ISX, ISY)
                            ' The small offset X, 1 at FSCALE 1 and otherwise 2, nudges the circle
                            ' vertically; X is the class field, reused here as scratch.
                            Case 4
                                If FSCALE = 1 Then
                                    X = 1
                                Else
                                    X = 2
                                End If
                                graphicsObj.DrawEllipse(pr, ISX + HC, ISY + B2 - X, CSng(C), CSng(C))
                            Case 5
                                If FSCALE = 1 Then
                                    Y = 0
                                Else
                                    Y = 1
                                End If
                                graphicsObj.DrawEllipse(pr, ISX + YC - 3, ISY - YC - Y, CSng(C), CSng(C))
                            Case 6
                                graphicsObj.DrawEllipse(pr, ISX - B2 - 2, ISY - HC - 3, C, C)
                        End Select
                    End If
                Next

            End If

        Next
        graphicsObj.Dispose()
    End Sub

    ''' <summary>
    ''' Writes each node number 4 * FSCALE pixels right of and below its node.
    ''' </summary>
    Private Sub JSETTEN()

        Dim graphicsObj As Graphics = PictureBox1.CreateGraphics
        Dim FONT1 As New System.Drawing.Font("MS UI Gothic", 10)
        For IPOIN = 1 To NPOIN
            Dim XG1, YG1 As Object
            XG1 = XG(IPOIN) + 4 * FSCALE
            YG1 = YG(IPOIN) + 4 * FSCALE
            graphicsObj.DrawString(CStr(IPOIN), FONT1, Brushes.Black, XG1, YG1)
        Next
        graphicsObj.Dispose()
        FONT1.Dispose()

    End Sub

    ''' <summary>
    ''' Writes each member number in red near the midpoint of the member.
    ''' </summary>
    Private Sub JBUZAI()

        Dim graphicsObj As Graphics = PictureBox1.CreateGraphics
        Dim FONT1 As New System.Drawing.Font("MS UI Gothic", 10)
        For IELEM = 1 To NELEM
            Dim IX, JX As Object
            Dim D, C As Object
            IX = LNODS(IELEM, 1)
            JX = LNODS(IELEM, 2)
            X1 = XG(CInt(IX))
            Y1 = YG(CInt(IX))
            X2 = XG(CInt(JX))
            Y2 = YG(CInt(JX))
            D = 20
            C = 1
            XE = (X2 + X1) / 2
            YE = (Y2 + Y1) / 2
            ' Longer numbers are moved left so they stay roughly centred: member 125 is shifted 3
            ' * FSCALE pixels and then 5 more before the fixed (+6, +4) offset is added.
            If IELEM >= 10 Then XE = XE - 3 * FSCALE
            If IELEM >= 100 Then
                D = 40 * FSCALE
                C = 0.6
                XE = XE - 5
            End If
            graphicsObj.DrawString(IELEM, FONT1, Brushes.Red, XE + 6, YE + 4)
        Next
        graphicsObj.Dispose()
        FONT1.Dispose()

    End Sub

    ''' <summary>
    ''' Draws nodal loads: for each FORCE row it takes the node from LFORC and draws each nonzero
    ''' column 1 to 6 at that node. Columns 1 to 3 become arrows scaled by FMAX, and columns 4 to 6
    ''' become arcs scaled by FMMAX.
    ''' </summary>
    Private Sub JKAJUP()

        Dim graphicsObj As Graphics = PictureBox1.CreateGraphics
        Dim PR1 As Object = 2
        Dim C As Object
        Dim EX1, EY1, EX2, EY2 As Object
        If NFORC = 0 Then
        Else
            For IFORC = 1 To NFORC
                Dim J As Object
                J = LFORC(IFORC)
                IXP = XG(CInt(J))
                IYP = YG(CInt(J))
                Dim I, D1 As Object
                ' Only columns 1 to 6 have a case; any further columns up to NDOFS are read and
                ' ignored.
                For I = 1 To NDOFS
                    D1 = FORCE(IFORC, I)
                    If D1 = 0 Then
                    Else
                        Dim R1 As Object
                        Select Case I
                            ' The tail lies R1 pixels toward negative screen X and the barbs sit
                            ' just left of the node, so a positive value points toward +X. With D1
                            ' = 5 and FMAX = 10, R1 is 15. A negative D1 moves the tail to the
                            ' right, and the barbs are mirrored to match.
                            Case 1
                                R1 = (D1 / FMAX) * FGRMAX
                                IXP1 = IXP - R1
                                IYP1 = IYP
                                IXP2 = IXP - 4
                                IYP2 = IYP - 3
                                IXP3 = IXP - 4
                                IYP3 = IYP + 3
                                If D1 < 0 Then
                                    IXP2 = IXP + 4 * FSCALE
                                    IXP3 = IXP + 4 * FSCALE
                                End If
                                JARROW()
                            ' The arrow follows the 30 degree model Y direction, and its length
                            ' also scales with FSCALE.
                            Case 2
                                R1 = (D1 / FMAX) * FGRMAX * FSCALE
                                IXP1 = IXP - R1 * 0.866
                                IYP1 = IYP + R1 * 0.5
                                IXP2 = IXP - 7 * FSCALE
                                IYP2 = IYP + 1 * FSCALE
                                IXP3 = IXP - 4 * FSCALE
                                IYP3 = IYP + 6 * FSCALE

                                If D1 < 0 Then
                                    IXP2 = IXP + 7 * FSCALE
                                    IYP2 = IYP - 1 * FSCALE
                                    IXP3 = IXP + 4 * FSCALE
                                    IYP3 = IYP - 6 * FSCALE
                                End If
                                JARROW()
                            ' Screen Y grows downward, so a positive value puts the tail below the
                            ' node and the head points up, which is +Z.
                            Case 3
                                R1 = (D1 / FMAX) * FGRMAX
                                IXP1 = IXP
                                IYP1 = IYP + R1
                                IXP2 = IXP + 3 * FSCALE
                                IYP2 = IYP + 4 * FSCALE
                                IXP3 = IXP - 3 * FSCALE
                                IYP3 = IYP + 4 * FSCALE
                                If D1 > 0 Then
                                Else
                                    IYP2 = IYP - 4 * FSCALE
                                    IYP3 = IYP - 4 * FSCALE
                                End If
                                JARROW()
                            ' The arc box height is the scaled moment and its width is half that;
                            ' for D1 = FMMAX the box is 25 by 50 pixels. The sign of D1 chooses
                            ' which end of the arc gets the arrowhead.
                            Case 4
                                IRMH = Math.Abs((D1 / FMMAX) * FMGRMAX)
                                IRMW = IRMH * 0.5
                                SR = 45 * FSCALE
                                ER = 270 * FSCALE
                                IXP4 = IXP + (C * Math.Cos(SR)) / 2
                                IYP4 = IYP - C * Math.Sin(SR)
                                EX1 = IXP4 + 2 * FSCALE
                                EY1 = IYP4 - 4 * FSCALE
                                EX2 = IXP4 - 4 * FSCALE
                                EY2 = IYP4 - 4 * FSCALE
                                If D1 < 0 Then
                                Else
                                    IXP4 = IXP + (C * Math.Cos(ER)) / 2
                                    IYP4 = IYP - C * Math.Sin(ER)
                                    EX1 = IXP4 + 2 * FSCALE
                                    EY1 = IYP4 - 5 * FSCALE
                                    EX2 = IXP4 - 5 * FSCALE
                                    EY2 = IYP4 - 5 * FSCALE
                                End If
                                JMOMENT(EX1, EY1, EX2, EY2)
                            ' The box here is square, so the arc is circular.
                            Case 5
                                IRMH = Math.Abs((D1 / FMMAX) * FMGRMAX)
                                IRMW = IRMH
                                SR = 15 * FSCALE
                                ER = 270 * FSCALE
                                IXP4 = IXP + (C * Math.Cos(SR))
                                IYP4 = IYP - C * Math.Sin(SR)
                                EX1 = IXP4 + 1 * FSCALE
                                EY1 = IYP4 - 6 * FSCALE
                                EX2 = IXP4 + 6 * FSCALE
                                EY2 = IYP4 - 2 * FSCALE
                                If D1 > 0 Then
                                Else
                                    IXP4 = IXP + (C * Math.Cos(ER))
                                    IYP4 = IYP - C * Math.Sin(ER)
                                    EX1 = IXP4 - 1 * FSCALE
                                    EY1 = IYP4 - 6 * FSCALE
                                    EX2 = IXP4 - 6 * FSCALE
                                    EY2 = IYP4 - 2 * FSCALE
                                End If
                                JMOMENT(EX1, EY1, EX2, EY2)
                            ' The box here is wide: its width is the scaled moment and its height
                            ' is half that.
                            Case 6
                                IRMW = Math.Abs((D1 / FMMAX) * FMGRMAX)
                                IRMH = IRMW * 0.5
                                SR = -45 * FSCALE
                                ER = 270 * FSCALE
                                IXP4 = IXP + (C * Math.Cos(SR))
                                IYP4 = IYP - C * Math.Sin(SR) / 2
                                EX1 = IXP4 + 3 * FSCALE
                                EY1 = IYP4 - 6 * FSCALE
                                EX2 = IXP4 + 5 * FSCALE
                                EY2 = IYP4
                                If D1 < 0 Then
                                Else
                                    IXP4 = IXP + (C * Math.Cos(ER))
                                    IYP4 = IYP - C * Math.Sin(ER) / 2
                                    EX1 = IXP4 - 3 * FSCALE
                                    EY1 = IYP4 - 6 * FSCALE
                                    EX2 = IXP4 - 5 * FSCALE
                                    EY2 = IYP4
                                End If
                                JMOMENT(EX1, EY1, EX2, EY2)
                        End Select
                    End If
                Next
            Next
        End If
        graphicsObj.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the shaft and both barbs from (IXP, IYP) using the arrow fields the caller has just
    ''' set.
    ''' </summary>
    Private Sub JARROW()
        Dim graphicsObj As Graphics = PictureBox1.CreateGraphics
        graphicsObj.DrawLine(Pens.Red, IXP, IYP, IXP1, IYP1)
        graphicsObj.DrawLine(Pens.Red, IXP, IYP, IXP2, IYP2)
        graphicsObj.DrawLine(Pens.Red, IXP, IYP, IXP3, IYP3)
        graphicsObj.Dispose()
    End Sub

    ''' <summary>
    ''' Draws a moment arc in a box of IRMW by IRMH set around the node. A zero width or height is
    ''' drawn at a size of 5. The arrowhead strokes go from (IXP4, IYP4) to the caller's points.
    ''' </summary>
    Private Sub JMOMENT(ByVal EX1 As Object, ByVal EY1 As Object, ByVal EX2 As Object, ByVal EY2 As Object)
        Dim graphicsObj As Graphics = PictureBox1.CreateGraphics
        Dim S1 As Object
        Dim S2 As Object
        S1 = IXP - (IRMW / 2)
        S2 = IYP - (IRMH / 2)
        ' The box corner is computed before this fallback, so a box of 5 drawn in its place has
        ' its corner on the node rather than centred on it.
        If IRMW = 0 Or IRMH = 0 Then
            IRMW = 5
            IRMH = 5
        End If
        graphicsObj.DrawArc(Pens.Red, CSng(S1), CSng(S2), IRMW, IRMH, SR, ER)
        graphicsObj.DrawLine(Pens.Blue, IXP4, IYP4, EX1, EY1)
        graphicsObj.DrawLine(Pens.Blue, IXP4, IYP4, EX2, EY2)
        graphicsObj.Dispose()
    End Sub

    ''' <summary>
    ''' Draws only the arc from the IRMW, IRMH, SR and ER fields, with no arrowhead and no fallback
    ''' size; callers skip it when IRMH is 0.
    ''' </summary>
    Private Sub JARC()
        Dim graphicsObj As Graphics = PictureBox1.CreateGraphics
        Dim A1, A2 As Object
        A1 = IXP - (IRMW / 2)
        A2 = IYP - (IRMH / 2)
        graphicsObj.DrawArc(Pens.Red, CSng(A1), CSng(A2), IRMW, IRMH, SR, ER)
        graphicsObj.Dispose()
    End Sub

    ''' <summary>
    ''' Draws member loads as hatching. For each VLOAD row it finds the member from LLOAD, then
    ''' draws up to two trapezoids whose depth runs linearly from one end intensity to the other and
    ''' whose direction comes from HLOAD.
    ''' </summary>
    Private Sub JKAJUW()

        Dim graphicsObj As Graphics = PictureBox1.CreateGraphics
        If NLOAD = 0 Then
        Else
            Dim C, D As Object
            Dim PI1, PI2 As Object
            Dim P1, P2, AX, AY, BX, BY, S1, P As Object
            For ILOAD = 1 To NLOAD
                Dim I As Object
                I = LLOAD(ILOAD)
                P1 = LNODS(CInt(I), 1)
                P2 = LNODS(CInt(I), 2)
                X1 = XG(CInt(P1))
                X2 = XG(CInt(P2))
                Y1 = YG(CInt(P1))
                Y2 = YG(CInt(P2))
                ' BX and BY count the 8-pixel steps across the member's screen spread, and AX and
                ' AY become the signed step. For example, C = -40 at FSCALE 1 gives BX = 5 and AX
                ' = -8.
                C = X2 - X1
                D = Y2 - Y1
                AX = 8 * FSCALE
                AY = 8 * FSCALE
                BX = Math.Abs(C / AX)
                If BX = 0 Then
                    AX = 0
                Else
                    AX = C / BX
                End If
                BY = Math.Abs(D / AY)
                If BY = 0 Then
                    AY = 0
                Else
                    AY = D / BY
                End If
                ' This local B hides the field B that JKYOKAIM uses.
                Dim B As Integer
                ' Pass 1 uses VLOAD columns 1 and 2 and HLOAD column 1; pass 2 uses columns 3 and
                ' 4 and HLOAD column 2.
                For B = 1 To 2
                    Dim K1 As Object
                    K1 = B * 2 - 1
                    PI1 = Math.Abs(VLOAD(ILOAD, K1))
                    PI2 = Math.Abs(VLOAD(ILOAD, K1 + 1))
                    If PI1 = 0 And PI2 = 0 Then
                    Else
                        ' Depths are scaled so that FLMAX is 30 * FSCALE pixels and are rounded
                        ' into the Integer fields L1 and L2. A negative HLOAD code turns the
                        ' hatching to the other side.
                        L1 = PI1 / FLMAX * 30 * FSCALE
                        L2 = PI2 / FLMAX * 30 * FSCALE
                        If HLOAD(ILOAD, B) < 0 Then
                            L1 = -L1
                            L2 = -L2
                        End If


                        ' S1 is the change in depth from the first node to the second; the
                        ' fraction S1 / steps is added per hatch line.
                        S1 = L2 - L1

                        II = Math.Abs(HLOAD(ILOAD, B))
                        Select Case II
                            ' Horizontal hatching is stepped down the member's vertical spread. A
                            ' member that is flat on screen gets no hatch lines here, only the
                            ' outline.
                            Case 1
                                If BY = 0 Then
                                Else
                                    For J = 0 To BY
                                        XA = X1 + (C / BY) * J
                                        YA = Y1 + AY * J
                                        XB = XA - (L1 + (S1 / BY) * J)
                                        YB = YA
                                        graphicsObj.DrawLine(Pens.Red, XA, YA, XB, YB)
                                    Next
                                End If
                                graphicsObj.DrawLine(Pens.Red, X1 - L1, Y1, X2 - L2, Y2)
                            Case 2
                                ' Oblique hatching is stepped along the horizontal spread, or
                                ' along the vertical spread when the member is vertical on screen.
                                P = BX
                                If P = 0 Then P = BY
                                If P = 0 Then
                                Else
                                    For J = 0 To P
                                        XA = X1 + (C / P) * J
                                        YA = Y1 + (D / P) * J
                                        XB = XA - (L1 + (S1 / P) * J) * 0.866
                                        YB = YA + (L1 + (S1 / P) * J) * 0.5
                                        graphicsObj.DrawLine(Pens.Red, XA, YA, XB, YB)
                                    Next
                                End If
                                XA = X1 - L1 * 0.866
                                YA = Y1 + L1 * 0.5
                                XB = X2 - L2 * 0.866
                                YB = Y2 + L2 * 0.5
                                graphicsObj.DrawLine(Pens.Red, XA, YA, XB, YB)
                            ' Vertical hatching example: a member from (100, 300) to (140, 300) at
                            ' full load gives BX = 5 and lines at x = 100, 108, up to 140, each
                            ' running 30 pixels toward larger screen Y.
                            Case 3
                                If BX = 0 Then
                                Else
                                    For J = 0 To BX
                                        XA = X1 + AX * J
                                        YA = Y1 + (D / BX) * J
                                        XB = XA
                                        YB = YA + (L1 + (S1 / BX) * J)
                                        graphicsObj.DrawLine(Pens.Red, XA, YA, XB, YB)
                                    Next
                                End If
                                graphicsObj.DrawLine(Pens.Red, X1, Y1 + L1, X2, Y2 + L2)
                            Case 4
                                ' Four lines offset by -1 to 2 pixels give one thick stroke along
                                ' the member.
                                For K = -1 To 2
                                    graphicsObj.DrawLine(Pens.Red, X1 + K, Y1 + K, X2 + K, Y2 + K)
                                Next
                        End Select
                    End If
                Next
            Next
        End If
        graphicsObj.Dispose()

    End Sub

    ''' <summary>
    ''' Draws the values in BFORC at each boundary node from LBOUN. Columns 1 to 3 become arrows
    ''' with doubled shafts, drawn with the same geometry as JKAJUP, and columns 4 to 6 become arcs
    ''' without arrowheads.
    ''' </summary>
    Private Sub JKYOKAI()
        Dim graphicsObj As Graphics = PictureBox1.CreateGraphics
        Dim PR1 As Object = 3
        Dim EX1, EY1, EX2, EY2 As Object
        For IBOUN = 1 To NBOUN
            Dim J As Object
            J = LBOUN(IBOUN)
            IXP = XG(CInt(J))
            IYP = YG(CInt(J))
            Dim D, D1, D2 As Object
            Dim I As Object

            For I = 1 To NDOFS

                D1 = BFORC(IBOUN, I)
                ' Magnitudes below 1e-10 count as zero and are not drawn.
                If Math.Abs(D1) < 0.0000000001 Then
                Else
                    Select Case I
                        Case 1
                            D2 = (D1 / FMAX) * FGRMAX
                            IXP1 = IXP - D2
                            IYP1 = IYP
                            IXP2 = IXP - 4 * FSCALE
                            IYP2 = IYP - 3 * FSCALE
                            IXP3 = IXP - 4 * FSCALE
                            IYP3 = IYP + 3 * FSCALE
                            If D1 < 0 Then
                                IXP2 = IXP + 4 * FSCALE
                                IXP3 = IXP + 4 * FSCALE
                            End If
                            JARROW()
                            ' Two extra shafts offset one FSCALE unit on either side thicken the
                            ' arrow so it stands out from load arrows.
                            KXP = IXP
                            KYP = IYP - 1 * FSCALE
                            KXP1 = IXP1
                            KYP1 = KYP
                            JSHAFT()
                            KXP = IXP
                            KYP = IYP + 1 * FSCALE
                            KXP1 = IXP1
                            KYP1 = KYP
                            JSHAFT()
                        Case 2
                            D2 = (D1 / FMAX) * FGRMAX
                            IXP1 = IXP - D2 * 0.866
                            IYP1 = IYP + D2 * 0.5
                            IXP2 = IXP - 7 * FSCALE
                            IYP2 = IYP + 1 * FSCALE
                            IXP3 = IXP - 4 * FSCALE
                            IYP3 = IYP + 6 * FSCALE
                            If D1 < 0 Then
                                IXP2 = IXP + 7 * FSCALE
                                IYP2 = IYP - 1 * FSCALE
                                IXP3 = IXP + 4 * FSCALE
                                IYP3 = IYP - 6 * FSCALE
                            End If
                            JARROW()
                            KXP = IXP - 1 * FSCALE
                            KYP = IYP
                            KXP1 = IXP1 - 1 * FSCALE
                            KYP1 = IYP1
                            JSHAFT()
                            KXP = IXP + 1 * FSCALE
                            KYP = IYP
                            KXP1 = IXP1 + 1 * FSCALE
                            KYP1 = IYP1
                            JSHAFT()
                        Case 3
                            D2 = (D1 / FMAX) * FGRMAX
                            IXP1 = IXP
                            IYP1 = IYP + D2
                            IXP2 = IXP + 3 * FSCALE
                            IYP2 = IYP + 4 * FSCALE
                            IXP3 = IXP - 3 * FSCALE
                            IYP3 = IYP + 4 * FSCALE
                            If D1 < 0 Then
                                IYP2 = IYP - 4 * FSCALE
                                IYP3 = IYP - 4 * FSCALE
                            End If
                            JARROW()
                            KXP = IXP - 1 * FSCALE
                            KYP = IYP
                            KXP1 = KXP
                            KYP1 = IYP1
                            JSHAFT()
                            KXP = IXP + 1 * FSCALE
                            KYP = IYP
                            KXP1 = KXP
                            KYP1 = IYP1
                            JSHAFT()
                        Case 4
                            IRMH = Math.Abs((D1 / FMMAX) * FMGRMAX)
                            IRMW = IRMH * 0.5
                            SR = 45 * FSCALE
                            ER = 270 * FSCALE
                            IXP4 = IXP + (D * Math.Cos(SR)) / 2
                            IYP4 = IYP - D * Math.Sin(SR)
                            EX1 = IXP4 + 2 * FSCALE
                            EY1 = IYP4 - 4 * FSCALE
                            EX2 = IXP4 - 4 * FSCALE
                            EY2 = IYP4 - 4 * FSCALE
                            If D1 > 0 Then
                                IXP4 = IXP + (D * Math.Cos(ER)) / 2
                                IYP4 = IYP - D * Math.Sin(ER)
                                EX1 = IXP4 + 2 * FSCALE
                                EY1 = IYP4 - 5 * FSCALE
                                EX2 = IXP4 - 5 * FSCALE
                                EY2 = IYP4 - 5 * FSCALE
                            End If
                            ' An arc is drawn only when the scaled size is nonzero; JARC has no
                            ' fallback size.
                            If IRMH = 0 Then
                            Else
                                JARC()
                            End If
                        Case 5
                            IRMH = Math.Abs((D1 / FMMAX) * FMGRMAX)
                            IRMW = IRMH
                            SR = 15 * FSCALE
                            ER = 270 * FSCALE
                            IXP4 = IXP + (D * Math.Cos(SR))
                            IYP4 = IYP - D * Math.Sin(SR)
                            EX1 = IXP4 + 1 * FSCALE
                            EY1 = IYP4 - 6 * FSCALE
                            EX2 = IXP4 + 6 * FSCALE
                            EY2 = IYP4 - 2 * FSCALE
                            If D1 < 0 Then
                                IXP4 = IXP + (D * Math.Cos(ER))
                                IYP4 = IYP - D * Math.Sin(ER)
                                EX1 = IXP4 - 1 * FSCALE
                                EY1 = IYP4 - 6 * FSCALE
                                EX2 = IXP4 - 6 * FSCALE
                                EY2 = IYP4 - 2 * FSCALE
                            End If
                            If IRMH = 0 Then
                            Else
                                JARC()
                            End If
                        Case 6
                            IRMW = Math.Abs((D1 / FMMAX) * FMGRMAX)
                            IRMH = IRMW * 0.5
                            SR = -45 * FSCALE
                            ER = 270 * FSCALE
                            IXP4 = IXP + (D * Math.Cos(SR))
                            IYP4 = IYP - D * Math.Sin(SR) / 2
                            EX1 = IXP4 + 3 * FSCALE
                            EY1 = IYP4 - 6 * FSCALE
                            EX2 = IXP4 + 5 * FSCALE
                            EY2 = IYP4
                            If D1 > 0 Then
                                IXP4 = IXP + (D * Math.Cos(ER))
                                IYP4 = IYP - D * Math.Sin(ER) / 2
                                EX1 = IXP4 - 3 * FSCALE
                                EY1 = IYP4 - 6 * FSCALE
                                EX2 = IXP4 - 5 * FSCALE
                                EY2 = IYP4
                            End If
                            If IRMH = 0 Then
                            Else
                                JARC()
                            End If
                    End Select
                End If
            Next
        Next
        graphicsObj.Dispose()
    End Sub

    ''' <summary>
    ''' Draws one red line between (KXP, KYP) and (KXP1, KYP1).
    ''' </summary>
    Private Sub JSHAFT()
        Dim graphicsObj As Graphics = PictureBox1.CreateGraphics
        graphicsObj.DrawLine(Pens.Red, KXP, KYP, KXP1, KYP1)
        graphicsObj.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the deflected shape. TextBox1 is read with Val, so an empty or non-numeric box gives
    ''' 0, and a value of 0 is read as a magnification of 1.
    ''' </summary>
    Private Sub JHENI()
        Dim graphicsObj As Graphics = PictureBox1.CreateGraphics
        TS = Val(TextBox1.Text)
        Dim A As Object
        If TS = 0 Then TS = 1
        Dim GB, SB As Single
        ' Dividing by GB multiplies by ZSCALE, and dividing by SB multiplies by TS * ZSCALE, so
        ' positions become pixels and displacements become magnified pixels.
        GB = 1 / ZSCALE
        SB = 1 / TS / ZSCALE
        Dim Q1, Q2, Q3, Q4 As Object
        Dim V1, V2, V3, V4, V5, V6, V7 As Object
        Dim MK As Object = 0
        For IELEM = 1 To NELEM
            I = LNODS(IELEM, 1)
            J = LNODS(IELEM, 2)
            Dim XX1, YY1, XX2, YY2 As Object
            Dim A1, B1, D, NX, NY As Object
            XX1 = XX(I) / GB
            YY1 = YY(I) / GB
            XX2 = XX(J) / GB
            YY2 = YY(J) / GB
            A1 = XX2 - XX1
            B1 = YY2 - YY1
            ' D is the member length in pixels; NY and NX are the cosine and sine of its screen
            ' direction.
            D = Math.Sqrt(A1 ^ 2 + B1 ^ 2)
            NX = B1 / D
            NY = A1 / D
            ' Each node has NDOFS consecutive ASDIS entries. For example, node 3 with NDOFS 6
            ' starts at 12, so entries 13 to 15 are translations and 16 to 18 feed Q7.
            V1 = (I - 1) * NDOFS
            V2 = (J - 1) * NDOFS
            Q1 = ASDIS(V1 + 1)
            Q2 = ASDIS(V1 + 2)
            Q3 = ASDIS(V1 + 3)
            Q4 = ASDIS(V2 + 1)
            Dim Q5, Q6, Q7, Q8 As Object
            Q5 = ASDIS(V2 + 2)
            Q6 = ASDIS(V2 + 3)
            ' Node translations are projected with the same 30 degree rule as the geometry, then
            ' split into the component along the member (V3, V5) and the component across it (V4,
            ' V6).
            V3 = (Q1 + Q2 * 0.866) / SB * NY + (Q3 + Q2 * 0.5) / SB * NX
            V4 = -(Q1 + Q2 * 0.866) / SB * NX + (Q3 + Q2 * 0.5) / SB * NY
            V5 = (Q4 + Q5 * 0.866) / SB * NY + (Q6 + Q5 * 0.5) / SB * NX
            V6 = -(Q4 + Q5 * 0.866) / SB * NX + (Q6 + Q5 * 0.5) / SB * NY
            ' MK keeps the largest magnified end offset, in pixels, over all members.
            If MK < Math.Abs(V3) Then MK = Math.Abs(V3)
            If MK < Math.Abs(V4) Then MK = Math.Abs(V4)
            If MK < Math.Abs(V5) Then MK = Math.Abs(V5)
            If MK < Math.Abs(V6) Then MK = Math.Abs(V6)

            Dim SBUN As Object
            ' SBUN is the deformed chord length: the original length plus the difference in axial
            ' movement of the two ends.
            SBUN = D + (V5 - V3)
            Q7 = ASDIS(V1 + 4) - ASDIS(V1 + 5) + ASDIS(V1 + 6)
            Q8 = ASDIS(V2 + 4) - ASDIS(V2 + 5) + ASDIS(V2 + 6)
            Dim F1, F2, F3, F4 As Object
            ' These make a cubic a(s) = F1 s^3 + F2 s^2 + F3 s + F4 with a(0) = V4, a(SBUN) = V6
            ' and end slopes Q7 * TS and Q8 * TS, because /SB*GB equals times TS.
            F1 = (Q7 / SB * GB + Q8 / SB * GB) / SBUN ^ 2 - 2 * (V6 - V4) / SBUN ^ 3
            F2 = 3 * (V6 - V4) / SBUN ^ 2 - (2 * Q7 / SB * GB + Q8 / SB * GB) / SBUN
            F3 = Q7 / SB * GB
            F4 = V4
            ' The curve is drawn as about one segment per 40 pixels of chord at FSCALE 1; a
            ' 200-pixel chord gives 5 segments.
            NN = SBUN / 40 * FSCALE
            If NN = 0 Then
            Else
                Dim A3, A4, A5, A6, A7 As Object
                A3 = SBUN / NN
                A4 = F4
                A5 = V3
                ' Each local point (along, across) is rotated back to screen axes and shifted to
                ' the first node, with screen Y flipped.
                X = A5 * NY - A4 * NX
                Y = A5 * NX + A4 * NY
                A6 = XX0 + X + XX1
                A7 = YY0 - (Y + YY1)
                For A = 1 To NN
                    A5 = A3 * A
                    A4 = ((F1 * A5 + F2) * A5 + F3) * A5 + F4
                    A5 = A5 + V3
                    X = A5 * NY - A4 * NX
                    Y = A5 * NX + A4 * NY
                    X = XX0 + X + XX1
                    Y = YY0 - (Y + YY1)
                    graphicsObj.DrawLine(Pens.Blue, CSng(A6), CSng(A7), X, Y)
                    A6 = X
                    A7 = Y
                Next
            End If
        Next

        ' Label2 shows the magnification that would make the largest offset 20 * FSCALE pixels:
        ' with TS = 1 and MK = 4 it shows 5. It is left unchanged when nothing moves.
        If MK = 0 Then
            V7 = 0
        Else
            V7 = (20 * FSCALE) / MK
            Label2.Text = Int(TS * V7)
        End If
        graphicsObj.Dispose()

    End Sub

    ''' <summary>
    ''' Draws a red marker at the screen midpoint of each member whose ends share X and Y but differ
    ''' in Z; the marker shape depends on YCODL.
    ''' </summary>
    Private Sub JHASHIRA()
        Dim graphicsObj As Graphics = PictureBox1.CreateGraphics
        ' The stroke half-length is TextBox2 / ZSCALE pixels; 1 / 0.05 gives 20. An empty or
        ' non-numeric box reads as 0.
        BSC = Val(TextBox2.Text) / ZSCALE
        For IELEM = 1 To NELEM
            Dim Z1, Z2 As Object
            K = LNODS(IELEM, 1)
            L = LNODS(IELEM, 2)
            ' X1 to Y2 are Integer fields, so coordinates are rounded before the test; ends at X =
            ' 0.3 and 0.4 both read as 0 and count as equal.
            X1 = COORD(K, 1)
            Y1 = COORD(K, 2)
            Z1 = COORD(K, 3)
            X2 = COORD(L, 1)
            Y2 = COORD(L, 2)
            Z2 = COORD(L, 3)
            XE = (XG(K) + XG(L)) / 2
            YE = (YG(K) + YG(L)) / 2
            If X1 = X2 And Y1 = Y2 And Z1 <> Z2 Then
                ' "X" gives a stroke along the 30 degree direction with a horizontal cross stroke
                ' at each end.
                If YCODL(IELEM) = "X" Then
                    IXP1 = XE - BSC * 0.866
                    IYP1 = YE + BSC / 2
                    IXP2 = XE + BSC * 0.866
                    IYP2 = YE - BSC / 2
                    graphicsObj.DrawLine(Pens.Red, IXP1, IYP1, IXP2, IYP2)
                    IXP3 = IXP1 - BSC
                    IYP3 = IYP1
                    IXP4 = IXP1 + BSC
                    IYP4 = IYP1
                    graphicsObj.DrawLine(Pens.Red, IXP3, IYP3, IXP4, IYP4)

                    IXP3 = IXP2 - BSC
                    IYP3 = IYP2
                    IXP4 = IXP2 + BSC
                    IYP4 = IYP2

                    graphicsObj.DrawLine(Pens.Red, IXP3, IYP3, IXP4, IYP4)
                End If
                ' "Y" gives a horizontal stroke with an oblique cross stroke at each end.
                If YCODL(IELEM) = "Y" Then
                    IXP1 = XE - BSC
                    IYP1 = YE
                    IXP2 = XE + BSC
                    IYP2 = YE
                    graphicsObj.DrawLine(Pens.Red, IXP1, IYP1, IXP2, IYP2)

                    IXP3 = IXP1 - BSC * 0.866
                    IYP3 = IYP1 + BSC / 2
                    IXP4 = IXP1 + BSC * 0.866
                    IYP4 = IYP1 - BSC / 2

                    graphicsObj.DrawLine(Pens.Red, IXP3, IYP3, IXP4, IYP4)

                    IXP3 = IXP2 - BSC * 0.866
                    IYP3 = IYP2 + BSC / 2
                    IXP4 = IXP2 + BSC * 0.866
                    IYP4 = IYP2 - BSC / 2
                    graphicsObj.DrawLine(Pens.Red, IXP3, IYP3, IXP4, IYP4)
                End If

                If YCODL(IELEM) = "W" Then
                    ' "W" gives an ellipse centred on the midpoint; BSC = 20 makes it 40 wide and
                    ' 24 tall.
                    SR = BSC * 2
                    ER = 2 * BSC * 0.6
                    IXP = XE - SR / 2
                    IYP = YE - ER / 2
                    graphicsObj.DrawEllipse(Pens.Red, IXP, IYP, SR, ER)

                End If
            End If
        Next
        graphicsObj.Dispose()
    End Sub

    ''' <summary>
    ''' Unticks every layer, then closes the form.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        CheckBox4.Checked = False
        CheckBox5.Checked = False
        CheckBox6.Checked = False
        CheckBox7.Checked = False
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Shows a fixed message and prints nothing.
        MsgBox("印刷はできません")
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Draws the picture box's Image at (50, 100) on the page at the box's size.
        e.Graphics.DrawImage(PictureBox1.Image, 50, 100, PictureBox1.Width, PictureBox1.Height)
    End Sub

    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        ' Selecting the whole text on entry lets a new value replace the old one as it is typed.
        Me.TextBox1.SelectAll()
    End Sub

    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        TextBox2.SelectAll()
    End Sub

End Class
