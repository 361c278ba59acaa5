''' <summary>
''' Lets the user edit the nodal load table held in the shared arrays LFORC (node number per record)
''' and FORCE (six values per record), NFORC records long, through a window of five text-box rows. K
''' is the offset of the first shown record and L the requested offset. Each scroll first writes the
''' visible rows back through KEYSUB2 at the old K, then KEYSUB2X sets K to L and reloads the boxes.
''' F1 inserts and F6 deletes a record at the cursor, and Leave checks each cell through DATACHECK.
''' OK writes the rows back, sorts by node number and closes.
''' </summary>
Public Class INFOR
    ''' <summary>
    ''' Rows 1 to 5 are the visible records and row 0 is unused; column 0 holds the node number and
    ''' columns 1 to 6 the load values.
    ''' </summary>
    Dim datain(5, 6) As TextBox '荷重()
    ''' <summary>
    ''' Index 1 to 5 shows the overall record number of each visible row.
    ''' </summary>
    Dim labelin(5) As Label
    Public Sub New()
        MyBase.New()
        'ﾌｫｰﾑ ﾃﾞｻﾞｲﾅ ｻｰﾋﾞｽ によって必要です。 
        InitializeComponent()
        '	ここで InitializeComponent() の呼び出しの後で任意の初期化処理を追加します。
    End Sub  '新しいフォームが開かれる

#Region "節点荷重の入力"
    Private Sub INFOR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The handlers below find a box's place from the two digits of its TabIndex, so each box's
        ' TabIndex must be row times ten plus column, e.g. 34 for datain(3,4).
        datain(1, 0) = TextBox10
        datain(1, 1) = TextBox11
        datain(1, 2) = TextBox12
        datain(1, 3) = TextBox13
        datain(1, 4) = TextBox14
        datain(1, 5) = TextBox15
        datain(1, 6) = TextBox16
        datain(2, 0) = TextBox20
        datain(2, 1) = TextBox21
        datain(2, 2) = TextBox22
        datain(2, 3) = TextBox23
        datain(2, 4) = TextBox24
        datain(2, 5) = TextBox25
        datain(2, 6) = TextBox26
        datain(3, 0) = TextBox30
        datain(3, 1) = TextBox31
        datain(3, 2) = TextBox32
        datain(3, 3) = TextBox33
        datain(3, 4) = TextBox34
        datain(3, 5) = TextBox35
        datain(3, 6) = TextBox36
        datain(4, 0) = TextBox40
        datain(4, 1) = TextBox41
        datain(4, 2) = TextBox42
        datain(4, 3) = TextBox43
        datain(4, 4) = TextBox44
        datain(4, 5) = TextBox45
        datain(4, 6) = TextBox46
        datain(5, 0) = TextBox50
        datain(5, 1) = TextBox51
        datain(5, 2) = TextBox52
        datain(5, 3) = TextBox53
        datain(5, 4) = TextBox54
        datain(5, 5) = TextBox55
        datain(5, 6) = TextBox56
        labelin(1) = Label11
        labelin(2) = Label12
        labelin(3) = Label13
        labelin(4) = Label14
        labelin(5) = Label15
        I = 1
        Do
            J = 0
            Do
                ' KeyDown and focus handlers go on every cell; the decimal KeyPress filter goes
                ' only on load columns, while column 0 gets the digits-only filter after the inner
                ' loop.
                AddHandler datain(I, J).KeyDown, AddressOf TextBoxKD_KeyDown '←→↑↓PgUp等
                If J > 0 Then
                    AddHandler datain(I, J).KeyPress, AddressOf TextBoxKP_KeyPress
                End If
                AddHandler datain(I, J).Enter, AddressOf TextBoxE_Enter
                AddHandler datain(I, J).Leave, AddressOf TextBoxL_Leave
                J = J + 1       '列(項目数)
            Loop Until J > 6
            AddHandler datain(I, 0).KeyPress, AddressOf TextBoxKP0_KeyPress
            I = I + 1       '行(入力データ数)
        Loop Until I > 5

        I = 1
        Do
            J = 0
            Do
                datain(I, J).Enabled = True
                ' Rows past NFORC are disabled, so with NFORC 3 rows 4 and 5 take no input.
                If I > NFORC Then datain(I, J).Enabled = False
                J = J + 1       '列(項目数)
            Loop Until J > 6
            I = I + 1       '行(入力データ数)
        Loop Until I > 5

        Label200.Text = NFORC   '添字

        K = 0       'K=表示開始行-1
        L = 0       'L=スクロールバーの値(K未使用)
        N = 1   'N=カーソル行(0初期値）
        II = 5
        ' II caps the filled rows at the record count.
        If II > NFORC Then II = NFORC
        For I = 1 To II
            labelin(I).Text = I     '表示列
            datain(I, 0).Text = LFORC(I)    '表示開始行から(1～5は表示終了行まで)
            For J = 1 To 6            '項目
                datain(I, J).Text = FORCE(I, J)
            Next J
        Next I
        datain(1, 0).Focus()        '移動

        VScrollBar1.Enabled = True       'スクロールバー
        ' With NFORC 12 the Maximum is 8; the scroll handler uses the value as L.
        If NFORC <= 5 Then VScrollBar1.Enabled = False '節点荷重の数は標準で5
        If NFORC > 5 Then
            VScrollBar1.Maximum = NFORC - 4
            VScrollBar1.Value = 0
        End If

    End Sub 'フォームのロード

    Private Sub TextBoxKD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' TabIndex 34 gives N=3, M=4.
        N = CInt(CStr(sender.TabIndex).Substring(0, 1))     '内部表示行
        M = CInt(CStr(sender.TabIndex).Substring(1, 1))     '内部表示項目
        MM = 0      '再表示なし
        ' Default handling is suppressed for every key, not only the ones below.
        e.Handled = True

        Select Case e.KeyCode      '※カーソルなどのキーは下に入力

            Case Keys.Up    '★移動
                If N > 1 Then datain(N - 1, M).Focus() : Exit Select    '表示行がK以上なら
                ' On the top row with K>0, L=K-1 and MM=11 request a one-record scroll, carried
                ' out after the Select.
                If N = 1 And K > 0 Then L = K - 1 : MM = 11 : Exit Select   'K>0の時、

            Case Keys.Down
                ' N+K<NFORC stops the cursor at the last record even when fewer than five rows are
                ' filled.
                If N < 5 And N + K < NFORC Then datain(N + 1, M).Focus() : Exit Select
                If N = 5 And N + K < NFORC Then L = K + 1 : MM = 11

            Case Keys.Right
                If M < 6 Then datain(N, M + 1).Focus() : Exit Select
                If M = 6 Then
                    If N < 5 And N + K < NFORC Then datain(N + 1, 0).Focus() : Exit Select
                    ' At the last cell of the bottom row the window scrolls by one at once and the
                    ' cursor goes to column 0 of the same screen row, now showing the next record.
                    If N = 5 And N + K < NFORC Then
                        L = K + 1
                        Call KEYSUB2()
                        datain(N, 0).Focus()
                    End If

                End If

            Case Keys.Left
                If M > 0 Then datain(N, M - 1).Focus() : Exit Select


            Case Keys.PageDown
                MM = 5  '表示
                If NFORC <= 5 Then Exit Select
                ' With NFORC 12 and K 5, L becomes 10, then is clamped to 7 so records 8 to 12
                ' fill the window.
                L = K + 5
                If L + 5 > NFORC Then
                    L = NFORC - 5
                End If
            Case Keys.PageUp
                MM = 5  '表示
                If NFORC <= 5 Then Exit Select
                L = K - 5       'K=表示開始行
                If L < 0 Then L = 0

            Case Keys.Home
                MM = 9
                OK.Focus()
            Case Keys.F1
                ' L=K saves the visible rows without scrolling before KEYSUBF1 rebuilds the
                ' arrays; MM 21 then forces the redraw and scrollbar update below.
                L = K : Call KEYSUB2()
                Call KEYSUBF1()
                MM = 21  '表示
            Case Keys.F6    '常にエラー回避
                ' Deletion needs more than one record, so F6 never empties the table.
                If NFORC > 1 Then L = K : Call KEYSUB2() : Call KEYSUBF6() : MM = 26  '表示

        End Select

        ' The text of the box that had the key is selected again after the redraw.
        If MM = 5 Or MM = 11 Then
            Call KEYSUB2()  '表示
            Dim TextBox As TextBox
            TextBox = CType(sender, TextBox)
            TextBox.SelectAll()
        End If


        If MM > 20 Then Call KEYSUB2X()
        ' Maximum is reset only for 5 or more records; Enabled follows whether the table exceeds
        ' five rows.
        If MM > 20 And NFORC >= 5 Then
            VScrollBar1.Maximum = NFORC - 4
        End If
        If MM > 20 Then VScrollBar1.Enabled = NFORC > 5
    End Sub
    Private Sub KEYSUB2()
        On Error GoTo KEYSUB2_Error
        For I = 0 To 6
            If datain(N, I).Text = "" Then datain(N, I).Text = "0"
        Next I
        For I = 1 To 5
            If I > NFORC Then Exit For
            J = I + K       'K=表示開始行-1
            ' This must run while K still holds the old offset, since KEYSUB2X overwrites K with
            ' L.
            LFORC(J) = datain(I, 0).Text
            For JJ = 1 To 6
                FORCE(J, JJ) = datain(I, JJ).Text
            Next JJ
        Next I
        Call KEYSUB2X()
        Exit Sub

KEYSUB2_Error:
        MsgBox("キャンセルします", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub

    ''' <summary>
    ''' Shows records L+1 to L+I1, where I1 is at most five and at most NFORC, and makes L the new
    ''' K.
    ''' </summary>
    Private Sub KEYSUB2X()
        Dim I1, I2, I3
        I1 = 5
        If NFORC < 5 Then I1 = NFORC
        For I = 1 To 5      'クリア
            labelin(I).Text = "   "
        Next I
        For I = 1 To I1     '書き直し
            ' K is set only inside this loop, so with NFORC 0 it keeps its old value.
            K = L               'K=表示開始行-1
            J = I + K           'K=表示開始行-1
            labelin(I).Text = J '行数
            datain(I, 0).Text = LFORC(J)    '節点ﾅﾝﾊﾞｰ
            For JJ = 1 To 6
                datain(I, JJ).Text = FORCE(J, JJ)   '荷重項目
            Next JJ
        Next I
        VScrollBar1.Value = L        'スクロールバー(K)
        Exit Sub

        '蛇足（K-スクロールバーのルール)
        'かな入力の文字列のキーコードが110？
        'スクロールバーの値→
        '入力画面のデータの先頭行－１（スクロールの補正）
        '入力画面の添字＝N（1～5,N-画面の入力カーソルの位置）
        '全体添字J＝N+L
        '条件（全体数－入力開始添字K≧5の時のみ）
        '　：入力開始添字K＝L
        'スクロールバーの移動数分、K＝Kの値をスクロールバーの値にセットする
    End Sub
    ''' <summary>
    ''' Inserts an empty record at K+N by copying to temporary arrays, growing by one and shifting
    ''' later records down.
    ''' </summary>
    Private Sub KEYSUBF1()
        Dim LFORC1 As Object ' 節点荷重
        Dim FORCE1 As Object ' 節点荷重
        Dim J1
        ReDim LFORC1(NFORC) : ReDim FORCE1(NFORC, 6)
        For I = 1 To NFORC      '移動
            LFORC1(I) = LFORC(I)
            For J = 1 To 6
                FORCE1(I, J) = FORCE(I, J)
            Next J
        Next I
        NFORC = NFORC + 1
        ReDim LFORC(NFORC) : ReDim FORCE(NFORC, 6)
        J1 = K + N      '行番号
        For I = 1 To J1 - 1      '移動
            LFORC(I) = LFORC1(I)
            For J = 1 To 6
                FORCE(I, J) = FORCE1(I, J)
            Next J
        Next I
        ' With NFORC 3 and the cursor on record 2, NFORC becomes 4, record 1 stays, slot 2 is left
        ' empty and old records 2 and 3 move to 3 and 4.
        For I = J1 + 1 To NFORC     '移動
            LFORC(I) = LFORC1(I - 1)
            For J = 1 To 6
                FORCE(I, J) = FORCE1(I - 1, J)
            Next J
        Next I

        Label200.Text = NFORC   '添字
        ' While the table fits in five rows, the newly used screen row is enabled.
        If NFORC > 5 Then Exit Sub
        For I = 0 To 6
            datain(NFORC, I).Enabled = True     '補正して表示
        Next I
    End Sub
    ''' <summary>
    ''' Removes the record at K+N, the reverse of KEYSUBF1.
    ''' </summary>
    Private Sub KEYSUBF6()     '常にエラー回避
        Dim LFORC1 As Object ' 節点荷重
        Dim FORCE1 As Object ' 節点荷重
        Dim J1
        ReDim LFORC1(NFORC) : ReDim FORCE1(NFORC, 6)
        For I = 1 To NFORC      '移動
            LFORC1(I) = LFORC(I)
            For J = 1 To 6
                FORCE1(I, J) = FORCE(I, J)
            Next J
        Next I
        NFORC = NFORC - 1
        ReDim LFORC(NFORC) : ReDim FORCE(NFORC, 6)
        J1 = K + N      '行番号
        For I = 1 To J1 - 1      '移動
            LFORC(I) = LFORC1(I)
            For J = 1 To 6
                FORCE(I, J) = FORCE1(I, J)
            Next J
        Next I
        ' With NFORC 4 and record 2 removed, NFORC becomes 3 and old records 3 and 4 move to 2 and
        ' 3.
        For I = J1 To NFORC     '移動
            LFORC(I) = LFORC1(I + 1)
            For J = 1 To 6
                FORCE(I, J) = FORCE1(I + 1, J)
            Next J
        Next I

        Label200.Text = NFORC   '添字
        ' When scrolled near the end, L (set to K by the caller) drops by one so the window stays
        ' full after the shrink.
        If K > 0 And K + 5 > NFORC Then L = L - 1
        ' The freed screen row is marked "*" and disabled, and the cursor moves up if its row no
        ' longer exists.
        If NFORC < 5 Then   '表示行数
            If N > 1 And N > NFORC Then datain(N - 1, 0).Focus()
            For I = 0 To 6      '消す
                datain(NFORC + 1, I).Text = "*"
                datain(NFORC + 1, I).Enabled = False
            Next I
        End If
    End Sub

    Private Sub TextBoxKP0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Node-number cells accept only digits and backspace (&H8).
        If (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> Chr(&H8) Then e.Handled = True
    End Sub

    Private Sub TextBoxKP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        N = CInt(CStr(sender.TabIndex).Substring(0, 1))    '内部表示行
        M = CInt(CStr(sender.TabIndex).Substring(1, 1))    '内部表示項目
        ' "=" copies the value from the same column of the row above; the "=" itself is then
        ' discarded by the filter below.
        If N > 1 And e.KeyChar = "=" Then
            datain(N, M).Text = datain(N - 1, M).Text
        End If
        If (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> Chr(&H8) _
            And e.KeyChar <> "." And e.KeyChar <> "-" Then e.Handled = True
    End Sub
    Private Sub TextBoxE_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TextBox As TextBox
        TextBox = CType(sender, TextBox)
        TextBox.SelectAll()
    End Sub

    ''' <summary>
    ''' The text goes through DATACHECK in CHK and the result is written back, so an invalid entry
    ''' becomes 0.
    ''' </summary>
    Private Sub TextBoxL_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        N = CInt(CStr(sender.TabIndex).Substring(0, 1))     '内部表示行
        M = CInt(CStr(sender.TabIndex).Substring(1, 1))     '内部表示項目
        Dim NN, MM      '再表示なし
        Dim TXTB As TextBox
        TXTB = CType(sender, TextBox)
        CHK = TXTB.Text
        Call DATACHECK()    'ﾘﾀｰﾝの入力はここでチェック
        TXTB.Text = CHK
    End Sub
    Private Sub DATACHECK()
        On Error GoTo DATACHECK_Error
        KEYWORD = 0         'データエラー解消
        ' Blank becomes 0; a node number must convert to an integer no larger than NPOIN, a load
        ' value to a Double.
        If M = 0 Then       '1列目(項目0)
            If CHK = "" Then CHK = "0"
            CHK = CInt(CHK)
            If CHK > NPOIN Then GoTo DATACHECK_Error
        End If
        If M > 0 Then
            If CHK = "" Then CHK = "0"
            CHK = CDbl(CHK)
        End If
        Exit Sub

' A conversion failure or a node number above NPOIN (12 with NPOIN 10) sets KEYWORD to 1 and
' resets the cell to 0.
DATACHECK_Error:        'データエラーの処理
        KEYWORD = 1
        CHK = 0     'ｴﾗｰなので初期化は必須
        MsgBox("データを修正して下さい！", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub
#End Region

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim B
        On Error GoTo OK_Click_Error

        ' The visible rows are written back first, because the sort below reuses K as its column
        ' counter.
        II = 5
        If II > NFORC Then II = NFORC
        For I = 1 To II
            J = I + K       'K=表示開始行-1
            LFORC(J) = datain(I, 0).Text
            For JJ = 1 To 6
                FORCE(J, JJ) = datain(I, JJ).Text
            Next JJ
        Next I
        ' Exchange sort of all records by node number, ascending; each swap also moves the pair's
        ' six load values.
        For I = 1 To NFORC - 1
            For J = I + 1 To NFORC
                If LFORC(I) > LFORC(J) Then
                    B = LFORC(I)
                    LFORC(I) = LFORC(J) : LFORC(J) = B
                    For K = 1 To 6
                        B = FORCE(I, K)
                        FORCE(I, K) = FORCE(J, K)
                        FORCE(J, K) = B
                    Next K
                End If

            Next J
        Next I
        Me.Close()
        Exit Sub

' On error the form stays open.
OK_Click_Error:
        MsgBox("キャンセルします", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub

    ''' <summary>
    ''' Closes without saving the visible rows; changes already saved by scrolling, F1 or F6 remain
    ''' in the arrays.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
    End Sub

    ''' <summary>
    ''' The scroll position becomes L; KEYSUB2 saves rows at the old K and redraws from L.
    ''' </summary>
    Private Sub VScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        L = e.NewValue
        Call KEYSUB2()
    End Sub 'スクロールバーの変化

End Class
