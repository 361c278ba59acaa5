''' <summary>
''' Reorders a finite-element model held in shared arrays when Button1 is pressed, applying each
''' step whose check box is ticked and then closing the form. Materials are sorted by their
''' properties, nodes are renumbered by Z, then X, then Y coordinate, and elements are sorted by
''' material and end nodes. Supports and loads are sorted by the node or element they point to, and
''' members are turned so they run in the positive direction of their largest coordinate change.
''' Every swap carries the rows of every array tied to the same index, and every renumbering
''' rewrites the references held in other arrays. Button2 closes the form without changes.
''' </summary>
Public Class ISSOR
    ''' <summary>
    ''' SPOIN(p) holds the original number of the node now at sorted position p. Slot 0 is scratch
    ''' for SUBSWAP, and the array is resized each time nodes are renumbered.
    ''' </summary>
    Dim SPOIN() As Integer, I5, I6, I11, I12 As Integer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' TEMP holds one value during swaps of both integer and real entries. The local I11 hides
        ' the class field of the same name within this method and becomes the old-to-new node map;
        ' di and SMAX serve the member-turning step.
        Dim TEMP, I11, di, SMAX

        If Me.CheckBox4.Checked Then
            ' Exchange sort over material numbers: each pair I<J is tested, and a swap happens
            ' only when J should come first. A full tie keeps its order because column 3 is
            ' compared with >=.
            For I = 1 To NMATS - 1
                For J = I + 1 To NMATS
                    ' Order is column 13 descending, then materials with column 4 above zero before
                    ' those at zero, then column 3 descending.
                    If PROPS(I, 13) > PROPS(J, 13) Then
                        GoTo 80
                    ElseIf PROPS(I, 13) < PROPS(J, 13) Then
                        GoTo 100
                    End If
                    '塑性特性がないもの
                    If PROPS(I, 4) > 0 And PROPS(J, 4) = 0 Then
                        GoTo 80
                    ElseIf PROPS(I, 4) = 0 And PROPS(J, 4) > 0 Then
                        GoTo 100
                    End If
                    '塑性特性があるもの
                    If PROPS(I, 3) >= PROPS(J, 3) Then GoTo 80
100:
                    For K = 1 To NELEM
                        If LMATS(K) = I Then
                            LMATS(K) = J
                        ElseIf LMATS(K) = J Then
                            LMATS(K) = I
                        End If
                    Next K

                    TEMP = MATER(I)
                    MATER(I) = MATER(J)
                    MATER(J) = TEMP
                    For K = 1 To NPROP
                        TEMP = PROPS(I, K)
                        PROPS(I, K) = PROPS(J, K)
                        PROPS(J, K) = TEMP
                    Next K
80:
                Next J
            Next I
        End If

        If Me.CheckBox1.Checked Then
            ' Each position starts holding its own node number; every coordinate swap in SUBSWAP
            ' carries SPOIN along, so afterwards the array records where each node came from.
            ReDim SPOIN(NPOIN)
            ReDim I11(NPOIN)
            For I = 1 To NPOIN
                SPOIN(I) = I
            Next I
            ' The first pass sorts by Z. Later passes only swap pairs whose earlier keys are
            ' equal, so they sort within those groups without breaking the Z order.
            For I = 1 To NPOIN - 1
                For J = I + 1 To NPOIN
                    'Ｚ座標の小さい順に並び替える
                    If COORD(I, 3) > COORD(J, 3) Then Call SUBSWAP()
                Next J
            Next I
            For I = 1 To NPOIN - 1
                For J = I + 1 To NPOIN
                    'Ｚ座標が等しい時はＸ座標の小さい順に並び替える
                    If COORD(I, 3) = COORD(J, 3) Then
                        If COORD(I, 1) > COORD(J, 1) Then Call SUBSWAP()
                    End If
                Next J
            Next I
            For I = 1 To NPOIN - 1
                For J = I + 1 To NPOIN
                    'Ｚ座標，Ｘ座標が等しい時はＹ座標の小さい順に並び替える
                    If COORD(I, 3) = COORD(J, 3) And COORD(I, 1) = COORD(J, 1) Then
                        If COORD(I, 2) > COORD(J, 2) Then Call SUBSWAP()
                    End If
                Next J
            Next I
            ' Inverts SPOIN into I11(old) = new; for example, if node 5 ended at position 2,
            ' SPOIN(2) = 5 gives I11(5) = 2.
            For I = 1 To NPOIN
                J = SPOIN(I)
                I11(J) = I
            Next I
            ' Element end nodes, supports and loaded nodes are rewritten through I11 so they still
            ' point at the same points after renumbering.
            For I = 1 To NELEM
                For J = 1 To 2
                    K = LNODS(I, J)
                    LNODS(I, J) = I11(K)
                Next J
            Next I
            For I = 1 To NBOUN
                K = LBOUN(I)
                LBOUN(I) = I11(K)
            Next I
            ' Renumbering can put supports out of node order, so they are re-sorted ascending
            ' together with their FIXED code and VFIXD row.
            For I = 1 To NBOUN - 1
                For J = I + 1 To NBOUN
                    If LBOUN(I) > LBOUN(J) Then
                        TEMP = LBOUN(I)
                        LBOUN(I) = LBOUN(J)
                        LBOUN(J) = TEMP
                        TEMP = FIXED(I)
                        FIXED(I) = FIXED(J)
                        FIXED(J) = TEMP
                        For K = 1 To NDOFS
                            TEMP = VFIXD(I, K)
                            VFIXD(I, K) = VFIXD(J, K)
                            VFIXD(J, K) = TEMP
                        Next K
                    End If
                Next J
            Next I
            For I = 1 To NFORC
                K = LFORC(I)
                LFORC(I) = I11(K)
            Next I
            For I = 1 To NFORC - 1
                For J = I + 1 To NFORC
                    If LFORC(I) > LFORC(J) Then
                        TEMP = LFORC(I)
                        LFORC(I) = LFORC(J)
                        LFORC(J) = TEMP
                        ' Row 0 of FORCE is scratch for the six values of the row being swapped.
                        For K = 1 To 6
                            FORCE(0, K) = FORCE(I, K)
                        Next K
                        For K = 1 To 6
                            FORCE(I, K) = FORCE(J, K)
                        Next K
                        For K = 1 To 6
                            FORCE(J, K) = FORCE(0, K)
                        Next K
                    End If
                Next J
            Next I
        End If

        If Me.CheckBox2.Checked Then
            ' Elements are ordered by material, then first node, then second node. When all three
            ' keys match, control falls to label 30 and the pair is swapped.
            For I = 1 To NELEM - 1
                For J = I + 1 To NELEM
                    If LMATS(I) < LMATS(J) Then
                        GoTo 20
                    ElseIf LMATS(I) > LMATS(J) Then
                        GoTo 30
                    ElseIf LNODS(I, 1) < LNODS(J, 1) Then
                        GoTo 20
                    ElseIf LNODS(I, 1) > LNODS(J, 1) Then
                        GoTo 30
                    ElseIf LNODS(I, 2) < LNODS(J, 2) Then
                        GoTo 20
                    End If
30:
                    TEMP = LNODS(I, 1)
                    LNODS(I, 1) = LNODS(J, 1)
                    LNODS(J, 1) = TEMP
                    TEMP = LNODS(I, 2)
                    LNODS(I, 2) = LNODS(J, 2)
                    LNODS(J, 2) = TEMP
                    TEMP = LMATS(I)
                    LMATS(I) = LMATS(J)
                    LMATS(J) = TEMP
                    ' Every per-element array swaps along with LNODS and LMATS so each element's
                    ' data stay together.
                    TEMP = YCODL(I)
                    YCODL(I) = YCODL(J)
                    YCODL(J) = TEMP
                    For K = 1 To 3
                        TEMP = YCODP(I, K)
                        YCODP(I, K) = YCODP(J, K)
                        YCODP(J, K) = TEMP
                    Next K
                    TEMP = CUTLE(I)
                    CUTLE(I) = CUTLE(J)
                    CUTLE(J) = TEMP
                    TEMP = NCUTP(I)
                    NCUTP(I) = NCUTP(J)
                    NCUTP(J) = TEMP
                    For K = 1 To 12
                        TEMP = LCODE(I, K)
                        LCODE(I, K) = LCODE(J, K)
                        LCODE(J, K) = TEMP
                    Next K
                    TEMP = WGRAV(I)
                    WGRAV(I) = WGRAV(J)
                    WGRAV(J) = TEMP
                    TEMP = ZAKTL(I)
                    ZAKTL(I) = ZAKTL(J)
                    ZAKTL(J) = TEMP
                    If NLOAD = 0 Then GoTo 20
                    ' Every load of either member moves with it.
                    For L = 1 To NLOAD
                        If LLOAD(L) = I Then
                            LLOAD(L) = J
                        ElseIf LLOAD(L) = J Then
                            LLOAD(L) = I
                        End If
                    Next L
20:
                Next J
            Next I

            ' Loads are then sorted ascending by element number, carrying their VLOAD and HLOAD
            ' rows. Only a strictly smaller LLOAD(L) skips, so equal entries are also exchanged.
            If NLOAD = 0 Then GoTo 10
            For L = 1 To NLOAD - 1
                For K = L + 1 To NLOAD
                    If LLOAD(L) < LLOAD(K) Then GoTo 50
                    TEMP = LLOAD(L)
                    LLOAD(L) = LLOAD(K)
                    LLOAD(K) = TEMP
                    For J = 1 To 4
                        TEMP = VLOAD(L, J)
                        VLOAD(L, J) = VLOAD(K, J)
                        VLOAD(K, J) = TEMP
                    Next J
                    For J = 1 To 2
                        TEMP = HLOAD(L, J)
                        HLOAD(L, J) = HLOAD(K, J)
                        HLOAD(K, J) = TEMP
                    Next J
50:
                Next K
            Next L
10:
        End If

        If Me.CheckBox3.Checked Then
            ' Sorts supports ascending by node with their FIXED and VFIXD rows, whether or not the
            ' node step ran.
            For I = 1 To NBOUN - 1
                For J = I + 1 To NBOUN
                    If LBOUN(I) < LBOUN(J) Then GoTo 70
                    TEMP = LBOUN(I)
                    LBOUN(I) = LBOUN(J)
                    LBOUN(J) = TEMP
                    TEMP = FIXED(I)
                    FIXED(I) = FIXED(J)
                    FIXED(J) = TEMP
                    For K = 1 To NDOFS
                        TEMP = VFIXD(I, K)
                        VFIXD(I, K) = VFIXD(J, K)
                        VFIXD(J, K) = TEMP
                    Next K
70:
                Next J
            Next I
        End If

        If Me.CheckBox5.Checked Then
            Dim JO(NELEM, 12) As Integer
            ' Each member is checked along its vector from end 1 to end 2, and SMAX takes the
            ' component of largest size, with the first one winning on ties. Example: ends at
            ' (0,0,0) and (-3,2,0) give SMAX = -3, so the member is reversed. A zero-length member
            ' leaves SMAX at 0 and is not touched.
            For I = 1 To NELEM
                SMAX = 0
                II = LNODS(I, 1)
                JJ = LNODS(I, 2)
                For J = 1 To 3
                    di = COORD(JJ, J) - COORD(II, J)
                    If Math.Abs(SMAX) < Math.Abs(di) Then SMAX = di
                Next J
                If SMAX < 0 Then
                    LNODS(I, 1) = JJ
                    LNODS(I, 2) = II
                    ' On reversal the two end values swap. Local z turns over with the member, so
                    ' its values also change sign, (a, b) becomes (-b, -a); local y keeps its way.
                    For K = 1 To NLOAD
                        If I = LLOAD(K) Then
                            SJ = VLOAD(K, 1)
                            VLOAD(K, 1) = -VLOAD(K, 2)
                            VLOAD(K, 2) = -SJ
                            SJ = VLOAD(K, 3)
                            VLOAD(K, 3) = VLOAD(K, 4)
                            VLOAD(K, 4) = SJ
                        End If
                    Next K
                    ' LCODE holds six codes per end. The row is copied to JO first because the two
                    ' halves would overwrite each other when exchanged.
                    For J = 1 To 12
                        JO(I, J) = LCODE(I, J)
                    Next J
                    For J = 1 To 6
                        LCODE(I, J) = JO(I, J + 6)
                    Next J
                    For J = 7 To 12
                        LCODE(I, J) = JO(I, J - 6)
                    Next J
                End If
            Next I
        End If
        ' The order of the blocks matters: the element sort and member turning use node numbers
        ' and coordinates after renumbering, and the element sort uses material numbers after the
        ' material sort.
        Me.Close()
    End Sub

    Private Sub SUBSWAP()
        SPOIN(0) = SPOIN(I)
        SPOIN(I) = SPOIN(J)
        SPOIN(J) = SPOIN(0)
        For K = 1 To 3
            COORD(0, K) = COORD(I, K)
        Next K
        For K = 1 To 3
            COORD(I, K) = COORD(J, K)
        Next K
        For K = 1 To 3
            COORD(J, K) = COORD(0, K)
        Next K
    End Sub

    ''' <summary>
    ''' Closes the form without changing the model.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
