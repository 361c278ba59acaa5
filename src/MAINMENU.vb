''' <summary>
''' Main menu form for a 3-D frame model held in shared globals: it sets fixed model constants on
''' load, opens the data-entry, file, DXF, check, calculation and print dialogs, then refreshes its
''' buttons and drawing. settei enables buttons from TITLEX, MARIAN and KYOKU, and DrawZukei redraws
''' the members in an oblique projection from COORD and LNODS. New data entry in CMDF0 runs the
''' entry dialogs in a fixed order and opens the shared save form after each step. Each dialog is
''' modal, so each handler continues only after the user closes it.
''' </summary>
Public Class MAINMENU

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        '初期化処理は InitializeComponent() 呼び出しの後で追加します。

    End Sub

    ''////////////////////////////////////////////////////////////////////////////////////////////////
    '変数宣言
    Dim RC    As Integer         '実行時の返戻コード
    ''' <summary>
    ''' Scratch copies of one node's coordinates, used only inside DrawZukei's projection loop.
    ''' </summary>
    Dim X As Single
    Dim Y As Single
    Dim Z As Single
    ''' <summary>
    ''' Projected coordinates per node, indexed 1 to NPOIN (index 0 unused), shifted so the smallest
    ''' value is 0.
    ''' </summary>
    Dim XX() As Single
    Dim YY() As Single
    ''' <summary>
    ''' Pixel positions per node; assigning the Single products to Integer rounds them.
    ''' </summary>
    Dim XG() As Integer
    Dim YG() As Integer
    ''' <summary>
    ''' Screen origin of the drawing area's lower-left corner, in pixels scaled by FSCALE.
    ''' </summary>
    Dim XX0 As Single
    Dim YY0 As Single
    ''' <summary>
    ''' Model-to-pixel factor, recomputed on every redraw.
    ''' </summary>
    Dim ZSCALE As Single
    ''' <summary>
    ''' One save form is created with the menu and reused for every save; a modal form that is
    ''' closed is hidden, not disposed, so ShowDialog can be called on it again.
    ''' </summary>
    Dim frm_sv As New IDSAVE        'IDSAVE Form の定義
    ''////////////////////////////////////////////////////////////////////////////////////////////////

    Private Sub MAINMENU_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '' MAINMENU Form のロード

        JIGEN = 3
        NPROP = 13
        NNODP = 2
        NDOFS = 6
        NDIME = 3
        PAI = 3.14159
        Call settei()

        MARIONVER = Label9.Text

    End Sub

    ''' <summary>
    ''' Only ever enables buttons, never disables them, so buttons stay enabled after TITLEX is
    ''' cleared.
    ''' </summary>
    Private Sub settei()
        TextBox1.Text = TITLEX
        If TITLEX <> "" Then
            CMDF2.Enabled = True
            CMDE1.Enabled = True
            CMDE2.Enabled = True
            CMDE3.Enabled = True
            CMDE4.Enabled = True
            CMDE5.Enabled = True
            CMDE6.Enabled = True
            CMDR1.Enabled = True
            CMDP0.Enabled = True
            CMDW1.Enabled = True
            CMDOPS.Enabled = True
            DXF02.Enabled = True
        End If
        If MARIAN = 1 Then
            CMDKY.Enabled = True
        End If
        If KYOKU = 1 Then
            CMDKYPR.Enabled = True
        End If

    End Sub

    Private Sub DrawZukei()
        Dim XXMAX, j, k, n, M, IX, JX, X1, Y1, X2, Y2
        ' Guards against a zero scale, which would collapse every point onto the origin.
        If FSCALE = 0 Then FSCALE = 1
        ' Draws straight onto the form surface, so the picture is not kept across repaints; this
        ' is why handlers call DrawZukei again after each dialog closes.
        Dim g As Graphics = CreateGraphics()
        g.Clear(BackColor)
        Dim p As New Pen(Color.Yellow, 1)
        Dim pb As New Pen(Color.Black, 1)

        ReDim XX(NPOIN)
        ReDim YY(NPOIN)
        ReDim XG(NPOIN)
        ReDim YG(NPOIN)

        XX0 = 180 * FSCALE
        YY0 = 580 * FSCALE

        For I = 1 To NPOIN
            X = COORD(I, 1)
            Y = COORD(I, 2)
            Z = COORD(I, 3)
            ' Oblique projection: the Y axis is drawn at 30 degrees, with 0.866 and 0.5 being cos
            ' 30° and sin 30°, and Z goes straight up. Example: node (2, 1, 3) maps to XX = 2.866,
            ' YY = 3.5.
            XX(I) = X + Y * 0.866
            YY(I) = Y * 0.5 + Z
            ' The first node seeds the running bounds k/j (min/max of XX) and n/M (min/max of YY).
            If I = 1 Then
                k = XX(I)
                j = XX(I)
                n = YY(I)
                M = YY(I)
            End If
            If XX(I) < k Then k = XX(I)
            If XX(I) > j Then j = XX(I)
            If YY(I) < n Then n = YY(I)
            If YY(I) > M Then M = YY(I)
        Next I

        For IPOIN = 1 To NPOIN
            XX(IPOIN) = XX(IPOIN) - k
            If XXMAX < XX(IPOIN) Then XXMAX = XX(IPOIN)
            YY(IPOIN) = YY(IPOIN) - n
        Next IPOIN


        ' The scale fits the shape into a 500 by 400 pixel box, using the tighter of the two
        ' ratios. Example: a width of 10 and a height of 4 give 50 and 100, so 50 is used. A zero
        ' span is skipped, and if both spans are zero (no nodes, or one point) the scale stays 0.
        ZSCALE = 0
        If (j - k) = 0 Then
        Else
            ZSCALE = 500 / (j - k)
        End If

        If (M - n) = 0 Then
        Else
            Dim tm As Object
            tm = 400 / (M - n)
            If tm < ZSCALE Or ZSCALE = 0 Then ZSCALE = tm
        End If
        ZSCALE = ZSCALE * FSCALE
        ' The frame is 10 pixels larger than the 500 by 400 box on each side.
        g.DrawRectangle(p, XX0 - 10 * FSCALE, YY0 - 410 * FSCALE, 520 * FSCALE, 420 * FSCALE)

        For IPOIN = 1 To NPOIN
            XG(IPOIN) = XX0 + XX(IPOIN) * ZSCALE
            ' Screen Y grows downward, so the height is subtracted from the origin.
            YG(IPOIN) = YY0 - YY(IPOIN) * ZSCALE
        Next IPOIN


        For IELEM = 1 To NELEM
            ' Each member joins its two node numbers, which must lie in 1 to NPOIN or indexing
            ' XG/YG fails.
            IX = LNODS(IELEM, 1)
            JX = LNODS(IELEM, 2)
            X1 = XG(CInt(IX))
            Y1 = YG(CInt(IX))
            X2 = XG(CInt(JX))
            Y2 = YG(CInt(JX))
            g.DrawLine(pb, X1, Y1, X2, Y2)
        Next IELEM

        g.Dispose()
        p.Dispose()
        pb.Dispose()

    End Sub

    Private Sub CMDF0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDF0.Click
        If TITLEX <> "" Then
            '' 今まで作成していたデータがある場合
            If FL0 = "" Then
                FL0 = TITLEX & ".MRX"
            End If
            ' Or-ing AbortRetryIgnore (2) with OkCancel (1) gives 3, the Yes/No/Cancel button set.
            ' RC is then 6 for Yes, 7 for No and 2 for Cancel.
            RC = MsgBox(FL0 & "･･･へ変更を保存しますか？", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "MARION200X")
            ' Cancel leaves the current data untouched; both Yes (after saving) and No fall
            ' through to clear it.
            If RC = 2 Then
                Exit Sub
            ElseIf RC = 6 Then
                '' 変更を保存するため, SAVE サブルーチンをコールする
                KEYWORD = 9
                frm_sv.ShowDialog()
            End If
            TITLEX = ""
            TextBox1.Text = ""
            NPOIN = 0       'NPOIN のクリア
            NELEM = 0       'NELEM のクリア
            NBOUN = 0       'NBOUN のクリア
            MARIAN = 0      'MARIAN のクリア
            NFORC = 0       'NFORC のクリア
            NLOAD = 0        'NLOAD のクリア
            NMATS = 0
        End If

        Dim t As New INSET
        t.ShowDialog(Me)        'タイトル文字入力
        t.Close()                '終了処理
        t.Dispose()             ' 解放

        ' INSET leaves KEYWORD at 9 when its dialog is cancelled; the handler then stops before
        ' any further entry step.
        If KEYWORD = 9 Then
            '*セットダイアログボックスをキャンセルしたら、ここに分岐
            'このときのＫEYWORDは９
            KEYWORD = 0         '終了時
            Exit Sub

        End If
        ' A save follows each entry step. The load steps run only if INSET or earlier steps set
        ' NFORC/NLOAD above zero, while nodes, members, boundaries and materials are always asked
        ' for.
        KEYWORD = 1
        frm_sv.ShowDialog()
        Dim t2 As New INPOI
        t2.ShowDialog(Me)
        t2.Close()               '入力終了処理(節点パラメータの入力)
        t2.Dispose()             '解放

        KEYWORD = 1
        frm_sv.ShowDialog()
        Dim t3 As New INELE
        t3.ShowDialog(Me)
        t3.Close()              '入力終了処理(部材とノードの対応の入力)
        t3.Dispose()            '解放

        KEYWORD = 1
        frm_sv.ShowDialog()
        Dim t4 As New INBOU
        t4.ShowDialog(Me)
        t4.Close()              '入力終了処理(境界条件の入力)
        t4.Dispose()            '解放

        KEYWORD = 1
        frm_sv.ShowDialog()
        If NFORC > 0 Then
            Dim t5 As New INFOR
            t5.ShowDialog(Me)
            t5.Close()          '入力終了処理(節点荷重の入力)
            t5.Dispose()        '解放
            KEYWORD = 1
            frm_sv.ShowDialog()
        End If
        If NLOAD > 0 Then
            Dim t6 As New INLOA
            t6.ShowDialog(Me)
            t6.Close()          '入力終了処理(分布荷重の入力)
            t6.Dispose()        '解放
            KEYWORD = 1
            frm_sv.ShowDialog()
        End If
        Dim t7 As New INMAT
        t7.ShowDialog(Me)
        t7.Close()          '入力終了処理(材料特性の入力)
        t7.Dispose()        '解放

        KEYWORD = 1
        frm_sv.ShowDialog()

        SINKI = 0
        Call settei()
        Call DrawZukei()

    End Sub

    Private Sub CMDE0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDE0.Click
        Dim n1 As New INSET
        n1.ShowDialog(Me)
        n1.Close()
        n1.Dispose()
        Call settei()
        Call DrawZukei()

    End Sub

    Private Sub CMDE1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDE1.Click
        ' Each edit button opens its dialog only when that item count is already nonzero;
        ' otherwise the click does nothing.
        If NPOIN > 0 Then
            Dim n2 As New INPOI
            n2.ShowDialog(Me)
            n2.Close()
            n2.Dispose()
            Call DrawZukei()
        End If
    End Sub

    Private Sub CMDE2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDE2.Click
        If NELEM > 0 Then
            Dim n3 As New INELE
            n3.ShowDialog(Me)
            n3.Close()
            n3.Dispose()
            Call DrawZukei()
        End If

    End Sub

    Private Sub CMDE3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDE3.Click
        If NBOUN > 0 Then
            Dim n4 As New INBOU
            n4.ShowDialog(Me)
            n4.Close()
            n4.Dispose()
            Call DrawZukei()
        End If

    End Sub

    Private Sub CMDE4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDE4.Click
        If NFORC > 0 Then
            Dim n5 As New INFOR
            n5.ShowDialog(Me)
            n5.Close()
            n5.Dispose()
            Call DrawZukei()
        End If

    End Sub

    Private Sub CMDE5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDE5.Click
        If NLOAD > 0 Then
            Dim n6 As New INLOA
            n6.ShowDialog(Me)
            n6.Close()
            n6.Dispose()
            Call DrawZukei()
        End If

    End Sub

    Private Sub CMDE6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDE6.Click
        If NMATS > 0 Then
            Dim n7 As New INMAT
            n7.ShowDialog(Me)
            n7.Close()
            n7.Dispose()
            Call DrawZukei()
        End If

    End Sub

    Private Sub CMDF1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDF1.Click
        Dim f1 As New IDLOAD  'オープンダイアログの定義
        f1.ShowDialog()                   '実行
        f1.Dispose()                      '解放
        Call settei()
        Call DrawZukei()
        CMDR1.Focus()
    End Sub

    Private Sub CMDF2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDF2.Click
        frm_sv.ShowDialog()                   '実行
        Call DrawZukei()
    End Sub

    Private Sub CMDF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDF4.Click
        ' Loads the input data first, then ODLOAD, before refreshing buttons and the drawing.
        Dim f1 As New IDLOAD
        Dim f2 As New ODLOAD
        f1.ShowDialog()
        f1.Dispose()
        f2.ShowDialog()
        f2.Dispose()
        Call settei()
        Call DrawZukei()
        CMDW1.Focus()
    End Sub
    Private Sub CMDP0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDP0.Click
        Dim p1 As New PRINTOUT
        p1.ShowDialog()
        p1.Dispose()
        Call DrawZukei()
    End Sub

    Private Sub CMDW1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDW1.Click
        Dim p2 As New ZUKEI
        p2.ShowDialog()
        p2.Dispose()
        Call DrawZukei()
    End Sub

    Private Sub CMDR1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDR1.Click
        Dim YC As New YCHECK
        YC.ShowDialog()
        YC.Dispose()
        ' After the check dialog, KEYWORD 3 aborts the run and 4 continues; both reset it to 0.
        If KEYWORD = 3 Then
            KEYWORD = 0
            Exit Sub
        End If
        If KEYWORD = 4 Then
            KEYWORD = 0
        End If
        ' The file name is rebuilt from DR1 and the title, replacing any earlier FL0.
        FL0 = DR1 & TITLEX & ".MRX"
        RC = MsgBox(FL0 & "へ上書き保存して計算します！", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "計算実行")
        If RC = 2 Then
            Exit Sub
        Else
            ' Yes saves (KEYWORD 8) before calculating; No skips the save but still runs KEISAN,
            ' and only Cancel stops.
            If RC = 6 Then
                KEYWORD = 8
                frm_sv.ShowDialog()
            End If
            Dim KS As New KEISAN
            KS.ShowDialog()
            KS.Dispose()
            CMDW1.Focus()
            ' Enables the button that opens KY_00 once a calculation has been run.
            CMDKY.Enabled = True
            KEYWORD = 0
        End If
    End Sub
    Private Sub CMDOPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDOPS.Click
        Dim OPS As New OPSION
        OPS.ShowDialog()
        OPS.Dispose()
        Call DrawZukei()

    End Sub
    Private Sub CMDF8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDF8.Click
        ' With no title or no nodes there is nothing to save, so the form closes without asking.
        If TITLEX = "" Or NPOIN = 0 Then
            Me.Close()
            Exit Sub
        End If
        If FL0 = "" Then
            FL0 = TITLEX & ".MRX"
        End If
        ' DefaultButton2 makes No the default answer here.
        RC = MsgBox(FL0 & "･･･へ変更を保存しますか？", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "MARION200Xの終了")
        If RC = 6 Then
            KEYWORD = 9
            frm_sv.ShowDialog()
            Me.Close()
            Exit Sub
        End If
        ' Reached on No and Cancel; Cancel keeps the form open with a fresh drawing.
        Call DrawZukei()
        If RC = 7 Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub DXF01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DXF01.Click
        Dim jj As New DXFIN
        jj.ShowDialog()
        jj.Dispose()
        ' The sort offer and refresh are made only if the DXF import left a title and nodes. The
        ' YesNo set returns 6 or 7.
        If TITLEX = "" Or NPOIN = 0 Then
        Else
            RC = MsgBox("データの並び替えをします", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "データソート")
            If RC = 6 Then
                Dim KKK As New ISSOR
                KKK.ShowDialog()
                KKK.Dispose()
            End If
            Call settei()
            Call DrawZukei()
        End If
        CMDF2.Focus()
    End Sub
    Private Sub DXF02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DXF02.Click
        Dim p3 As New DXFOUT_MENU
        p3.ShowDialog()
        p3.Dispose()
        Call DrawZukei()
        CMDE0.Focus()

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Toggles the drawing size; any value other than exactly 1.0 resets to 1.0.
        If FSCALE = 1.0 Then
            FSCALE = 1.33
        Else
            FSCALE = 1.0
        End If
        Call DrawZukei()
    End Sub
    Private Sub CMDKY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDKY.Click
        Dim NX As New KY_00
        NX.ShowDialog()
        NX.Dispose()
        ' Refreshes the buttons only; the drawing is not redrawn here.
        Call settei()

    End Sub
    Private Sub CMDKYPR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDKYPR.Click
        Dim p2 As New PRINTKY
        p2.ShowDialog()
        p2.Dispose()
        Call DrawZukei()

    End Sub

End Class
