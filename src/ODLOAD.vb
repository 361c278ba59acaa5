''' <summary>
''' On form load, unless KEYWORD is 1, it fills shared arrays from result files named after DRX:
''' per-point displacements from .HNI, selected element forces from .ENF and boundary forces from
''' .BOF. Success sets MARIAN to 1 and closes the form. Any error jumps to label 200, which closes
''' file 1 and the form without setting MARIAN.
''' </summary>
Public Class ODLOAD

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加してください。

    End Sub

    Private Sub ODLOAD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ILOAD, IERR, II, KCASE, JPOIN, XJ, YJ, ZJ, XK, YK, ZK As Object
        If KEYWORD = 1 Then
        Else
            ' Any failed open or read below lands at label 200, so a missing or short file cancels
            ' the whole load.
            On Error GoTo 200
            ReDim BFORC(NBOUN, NDOFS)
            ReDim AFORC(NLOAD, 4)
            ReDim ASDIS(NTDOF), EFORC(NEDOF)
            ReDim XPOSI(MCUTN), AXIAL(MCUTN), SHEAY(MCUTN), SHEAZ(MCUTN)
            ReDim BENDY(MCUTN), BENDZ(MCUTN), TORTX(MCUTN)
            ReDim SIGMAC(MCUTN), SGMABY(MCUTN), SGMABZ(MCUTN), TOTALSGM(MCUTN)
            FL1 = DRX & ".ENF"
            FL2 = DRX & ".INF"
            FL3 = DRX & ".SGM"
            FL4 = DRX & ".HNI"
            FL5 = DRX & ".BOF"
            FileOpen(1, FL4, OpenMode.Input)
            For IPOIN = 1 To NPOIN
                Input(1, IPOIN)
                ' Each point owns NDOFS slots in ASDIS, but only its first six are filled; with
                ' NDOFS = 6, point 3 fills slots 13 to 18.
                LPOSI = (IPOIN - 1) * NDOFS
                For INDIS = 1 To 6
                    Input(1, ASDIS(LPOSI + INDIS))
                Next INDIS
            Next IPOIN
            FileClose(1)
            '       節点荷重データをよみこみます. MARIANの所はあらかじめON
            If NLOAD > 0 Then
                FileOpen(1, FL1, OpenMode.Input)
                ILOAD = 1
                For IELEM = 1 To NELEM
                    Input(1, KCASE) : Input(1, JPOIN)
                    For II = 1 To NEDOF
                        Input(1, EFORC(II))
                    Next II
                    ' Records are matched against LLOAD in order, so the wanted load cases must
                    ' appear in the file in LLOAD's order; a record for a later case is passed
                    ' over while an earlier one is still awaited.
                    If KCASE = LLOAD(ILOAD) Then
                        ' Each AFORC row takes components 3, 5, 2 and 6 of the element force
                        ' record, in that order.
                        AFORC(ILOAD, 1) = EFORC(3)
                        AFORC(ILOAD, 2) = EFORC(5)
                        AFORC(ILOAD, 3) = EFORC(2)
                        AFORC(ILOAD, 4) = EFORC(6)
                        ILOAD = ILOAD + 1
                        If ILOAD > NLOAD Then
                            ' Setting the loop counter to its limit stops reading once all NLOAD
                            ' cases are found.
                            IELEM = NELEM
                        End If
                    End If
                Next IELEM
                FileClose(1)
            End If

            '        境界条件
            FileOpen(1, FL5, OpenMode.Input)
            For IBOUN = 1 To NBOUN
                Input(1, LBOUN(IBOUN))
                For II = 1 To NDOFS
                    Input(1, BFORC(IBOUN, II))
                Next II
            Next IBOUN
            FileClose(1)


            '     境界条件チェックの準備(大型版ではかならずすりぬける)
            IERR = 0
            For I = 1 To NBOUN
                For J = 1 To 6
                    If VFIXD(I, J) <> 0 Then
                        IERR = 1
                    End If
                Next J
            Next I
            '       接点データのチェック

            For I = 1 To NELEM
                J = LNODS(I, 1)
                K = LNODS(I, 2)
                XJ = COORD(J, 1)
                YJ = COORD(J, 2)
                ZJ = COORD(J, 3)
                XK = COORD(K, 1)
                YK = COORD(K, 2)
                ZK = COORD(K, 3)
            Next I

            MARIAN = 1
            Me.Close()

            Exit Sub
200:        If KEYWORD = 0 Then
                MsgBox("ODLOAD-キャンセルします！")
            End If
            FileClose(1)
            Me.Close()
        End If
    End Sub
End Class
