Public Class INPOI
    Dim datain(5, 3) As TextBox
    Dim labelin(5) As Label

    Private Sub INPOI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '   COORDのデータ入力セット
        datain(1, 1) = TextBox11
        datain(1, 2) = TextBox12
        datain(1, 3) = TextBox13
        datain(2, 1) = TextBox21
        datain(2, 2) = TextBox22
        datain(2, 3) = TextBox23
        datain(3, 1) = TextBox31
        datain(3, 2) = TextBox32
        datain(3, 3) = TextBox33
        datain(4, 1) = TextBox41
        datain(4, 2) = TextBox42
        datain(4, 3) = TextBox43
        datain(5, 1) = TextBox51
        datain(5, 2) = TextBox52
        datain(5, 3) = TextBox53
        labelin(1) = Label11
        labelin(2) = Label12
        labelin(3) = Label13
        labelin(4) = Label14
        labelin(5) = Label15

        '   COORDの入力キー処理追加
        For I = 1 To 5
            For J = 1 To 3
                AddHandler datain(I, J).KeyDown, AddressOf TextBoxKD_KeyDown
                AddHandler datain(I, J).KeyPress, AddressOf TextBoxKP_KeyPress
                AddHandler datain(I, J).Enter, AddressOf TextBoxE_Enter
                AddHandler datain(I, J).Leave, AddressOf TextBoxL_Leave
            Next J
        Next I

        '   入力無効処理
        For I = 1 To 5
            For J = 1 To 3
                datain(I, J).Enabled = True
                If I > NPOIN Then datain(I, J).Enabled = False
            Next J
        Next I

        '   COORDの入力
        Label200.Text = NPOIN
        K = 0       'K=表示開始行-1
        L = 0
        N = 1
        II = 5
        If II > NPOIN Then II = NPOIN
        For I = 1 To II
            labelin(I).Text = I
            For J = 1 To 3
                datain(I, J).Text = COORD(I, J)
            Next J
        Next I

        datain(1, 1).Focus()
        VScrollBar1.Enabled = True
        If NPOIN <= 5 Then VScrollBar1.Enabled = False
        If NPOIN > 5 Then
            VScrollBar1.Maximum = NPOIN - 4
            VScrollBar1.Value = 0
        End If
    End Sub

    Private Sub TextBoxKD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        '   COORDの入力キー処理 (TabIndex = 行*10+列)
        N = CStr(sender.TabIndex).Substring(0, 1)
        M = CStr(sender.TabIndex).Substring(1, 1)
        MM = 0
        e.Handled = True
        Select Case e.KeyCode
            Case Keys.Up
                If N > 1 Then datain(N - 1, M).Focus()
                If N = 1 And K > 0 Then
                    L = K - 1
                    MM = 11
                End If
            Case Keys.Down
                If N < 5 And N + K < NPOIN Then datain(N + 1, M).Focus()
                If N = 5 And N + K < NPOIN Then
                    L = K + 1
                    MM = 11
                End If
            Case Keys.Right
                If M < 3 Then datain(N, M + 1).Focus()
                If M = 3 Then
                    If N < 5 And N + K < NPOIN Then datain(N + 1, 1).Focus()
                    If N = 5 And N + K < NPOIN Then
                        L = K + 1
                        Call KEYSUB2()
                        datain(N, 1).Focus()
                    End If
                End If
            Case Keys.Left
                If M > 1 Then datain(N, M - 1).Focus()
            Case Keys.PageDown
                MM = 5
                If NPOIN > 5 Then
                    L = K + 5
                    If L + 5 > NPOIN Then L = NPOIN - 5
                End If
            Case Keys.PageUp
                MM = 5
                If NPOIN > 5 Then
                    L = K - 5
                    If L < 0 Then L = 0
                End If
            Case Keys.Home
                MM = 9
                OK.Focus()
            Case Keys.F1
                Call KEYSUBF1()
                MM = 21
            Case Keys.F6
                ' INSET の最小節点数は2
                If NPOIN > 2 Then
                    Call KEYSUBF6()
                    MM = 26
                End If
        End Select
        If MM = 5 Or MM = 11 Then
            Call KEYSUB2()
            Dim TXTB As TextBox
            TXTB = sender
            TXTB.SelectAll()
        End If
        If MM > 20 Then
            Call KEYSUB2X()
            VScrollBar1.Enabled = NPOIN > 5
        End If
        If MM > 20 And NPOIN >= 5 Then
            VScrollBar1.Maximum = NPOIN - 4
        End If
    End Sub

    ''' <summary>
    ''' Writes the visible rows back to nodes K+1 to K+5 under the old K; a blank in row N counts as 0.
    ''' </summary>
    Private Sub KEYSUB1()
        For JJ = 1 To 3
            If datain(N, JJ).Text = "" Then datain(N, JJ).Text = "0"
        Next JJ
        II = 5
        If II > NPOIN Then II = NPOIN
        For I = 1 To II
            J = I + K
            For JJ = 1 To 3
                COORD(J, JJ) = CDbl(datain(I, JJ).Text)
            Next JJ
        Next I
    End Sub

    Private Sub KEYSUB2()
        On Error GoTo err1
        Call KEYSUB1()
        Call KEYSUB2X()
        Exit Sub
err1:
        MsgBox("キャンセルします", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub

    Private Sub KEYSUB2X()
        '   COORD入力キー処理部品 (Lから再表示)
        II = 5
        If NPOIN < 5 Then II = NPOIN
        K = L
        For I = 1 To II
            J = I + K
            labelin(I).Text = J
            For JJ = 1 To 3
                datain(I, JJ).Text = COORD(J, JJ)
            Next JJ
        Next I
        VScrollBar1.Value = L
    End Sub

    Private Sub KEYSUBF1()
        ' Node K+N is inserted as (0,0,0); references at or above it go up by one.
        Dim COORD1(,) As Double
        Dim J1 As Integer
        On Error GoTo err1
        Call KEYSUB1()
        ReDim COORD1(NPOIN, 3)
        For I = 1 To NPOIN
            For J = 1 To 3
                COORD1(I, J) = COORD(I, J)
            Next J
        Next I
        NPOIN = NPOIN + 1
        ReDim COORD(NPOIN, 3)
        J1 = K + N
        For I = 1 To J1 - 1
            For J = 1 To 3
                COORD(I, J) = COORD1(I, J)
            Next J
        Next I
        For I = J1 + 1 To NPOIN
            For J = 1 To 3
                COORD(I, J) = COORD1(I - 1, J)
            Next J
        Next I

        For I = 1 To NELEM
            For J = 1 To 2
                If LNODS(I, J) >= J1 Then LNODS(I, J) = LNODS(I, J) + 1
            Next J
        Next I
        For I = 1 To NBOUN
            If LBOUN(I) >= J1 Then LBOUN(I) = LBOUN(I) + 1
        Next I
        For I = 1 To NFORC
            If LFORC(I) >= J1 Then LFORC(I) = LFORC(I) + 1
        Next I

        Label200.Text = NPOIN
        If NPOIN <= 5 Then
            For J = 1 To 3
                datain(NPOIN, J).Enabled = True
            Next J
        End If
        Exit Sub
err1:
        MsgBox("キャンセルします", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub

    Private Sub KEYSUBF6()
        ' Node K+N is deleted; references to it become 0 and higher ones go down by one.
        Dim COORD1(,) As Double
        Dim J1 As Integer
        On Error GoTo err1
        Call KEYSUB1()
        ReDim COORD1(NPOIN, 3)
        For I = 1 To NPOIN
            For J = 1 To 3
                COORD1(I, J) = COORD(I, J)
            Next J
        Next I
        NPOIN = NPOIN - 1
        ReDim COORD(NPOIN, 3)
        J1 = K + N
        For I = 1 To J1 - 1
            For J = 1 To 3
                COORD(I, J) = COORD1(I, J)
            Next J
        Next I
        For I = J1 To NPOIN
            For J = 1 To 3
                COORD(I, J) = COORD1(I + 1, J)
            Next J
        Next I

        For I = 1 To NELEM
            For J = 1 To 2
                If LNODS(I, J) = J1 Then LNODS(I, J) = 0
                If LNODS(I, J) > J1 Then LNODS(I, J) = LNODS(I, J) - 1
            Next J
        Next I
        For I = 1 To NBOUN
            If LBOUN(I) = J1 Then LBOUN(I) = 0
            If LBOUN(I) > J1 Then LBOUN(I) = LBOUN(I) - 1
        Next I
        For I = 1 To NFORC
            If LFORC(I) = J1 Then LFORC(I) = 0
            If LFORC(I) > J1 Then LFORC(I) = LFORC(I) - 1
        Next I

        Label200.Text = NPOIN
        If K > 0 And K + 5 > NPOIN Then L = L - 1
        If NPOIN < 5 Then
            If N > 1 And N > NPOIN Then datain(N - 1, M).Focus()
            labelin(NPOIN + 1).Text = "*"
            For J = 1 To 3
                datain(NPOIN + 1, J).Text = "*"
                datain(NPOIN + 1, J).Enabled = False
            Next J
        End If
        Exit Sub
err1:
        MsgBox("キャンセルします", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub

#Region " テキスト ボックス"

    Private Sub TextBoxKP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> Chr(&H8) _
            And e.KeyChar <> "." And e.KeyChar <> "-" Then e.Handled = True
    End Sub

    Private Sub TextBoxE_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TXTB As TextBox
        TXTB = sender
        TXTB.SelectAll()
    End Sub

    Private Sub TextBoxL_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        N = CStr(sender.TabIndex).Substring(0, 1)
        M = CStr(sender.TabIndex).Substring(1, 1)
        Dim TXTB As TextBox
        TXTB = sender
        CHK = TXTB.Text
        Call DATACHECK()
        TXTB.Text = CHK
    End Sub

    Private Sub DATACHECK()
        '   データのチェック (空白は0)
        On Error GoTo Err1
        KEYWORD = 0
        If CHK = "" Then CHK = "0"
        CHK = CDbl(CHK)
        Exit Sub
Err1:
        KEYWORD = 1
        MsgBox("データを修正して下さい！", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
        CHK = "0"
    End Sub

#End Region

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        On Error GoTo Err1
        Call KEYSUB1()
        Me.Close()
        Exit Sub
Err1:
        MsgBox("キャンセルします", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub VScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        ' KEYSUB2 saves with the old K and then redraws at this new L.
        L = e.NewValue
        Call KEYSUB2()
    End Sub

End Class
