Partial Public Class INMAT
    Inherits System.Windows.Forms.Form

    Dim comboin(5) As System.Windows.Forms.ComboBox
    Dim datain(5, 7) As System.Windows.Forms.TextBox
    Dim buttonin(5) As System.Windows.Forms.Button
    Dim labelin(5) As System.Windows.Forms.Label
    Dim LK, LN, LK0 As Integer
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar

#Region "TextBoxKP_KeyPress"
    ''' <summary>
    ''' Wired to each property box. It allows only digits, ".", "-" and backspace, and "=" copies
    ''' the value from the box above.
    ''' </summary>
    Private Sub TextBoxKP_KeyPress(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' The two-digit TabIndex encodes the box's place: the first digit is the visible row, the
        ' second the column. For example, TabIndex 23 is row 2, column 3. A one-digit TabIndex
        ' makes the second Substring throw.
        LN = CInt(CStr(sender.TabIndex).Substring(0, 1))
        M = CInt(CStr(sender.TabIndex).Substring(1, 1))

        ' Copies from the same column one row up on screen. Row 1 has no row above, so "=" does
        ' nothing there.
        If (LN) > 1 And e.KeyChar = "=" Then
            datain(LN, M).Text = datain(LN - 1, M).Text
        End If

        '数字,"-",".",<->を入力した時のみ入れる
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And _
            e.KeyChar <> vbBack _
            And e.KeyChar <> "."c And e.KeyChar <> "-"c Then
            ' This also drops the "=" character itself, so it never lands in the box. Several "-"
            ' or "." can still get through; the Leave check catches those.
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxE_Enter(ByVal sender As Object, _
                               ByVal e As System.EventArgs)

        Dim TB As System.Windows.Forms.TextBox

        'テキストクリックでテキストを全てＳなｌｅｃｔ
        TB = CType(sender, System.Windows.Forms.TextBox)
        ' Selecting everything on entry lets a new number replace the old one instead of being
        ' added to it.
        TB.SelectAll()
    End Sub

    Private Sub TextBoxL_Leave(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs)

        '全てのテキストボックスのチェック
        Dim TB As System.Windows.Forms.TextBox

        ' CHK is shared with DATACHECK, so the text must be copied into it before the call and
        ' read back after.
        TB = CType(sender, System.Windows.Forms.TextBox)
        CHK = TB.Text
        Call DATACHECK()                          'データチェック
        ' The box ends up showing the checked number. For example, "" becomes "0", "1.50" becomes
        ' "1.5", and "1-2" gives the error message and becomes "0".
        TB.Text = CStr(CHK)                       'チェック後戻し
    End Sub
    ''' <summary>
    ''' Converts CHK to a number in place. It sets KEYWORD to 0 on success and to 1 on failure, and
    ''' on failure it leaves 0 in CHK.
    ''' </summary>
    Private Sub DATACHECK()

        'データがＨｉｔしたかチェック
        On Error GoTo 200

        KEYWORD = 0
        ' An empty box counts as zero, not as an error.
        If CHK = "" Then CHK = "0"
        ' CDbl follows the current culture, so the decimal separator it accepts depends on the
        ' system settings.
        CHK = CDbl(CHK)
        Exit Sub
200:
        KEYWORD = 1
        'Ｈｉｔしたキーワードをメモ
        CHK = 0
        MsgBox("キャンセル・データを修正して下さい！", _
                            MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub

#End Region

#Region "OK_Click"
    Private Sub OK_Click(ByVal sender As System.Object, _
                         ByVal e As System.EventArgs) Handles OK.Click

        'OKボタンクリック（なんかへんなところあり）

        On Error GoTo OK_Err

        II = 5
        ' No more than five rows are shown, and no more than NMATS exist. If NMATS is 0 the loop
        ' is skipped and the form just closes.
        If II > NMATS Then II = NMATS         'MATS数より大なら強制的に代入

        For I = 1 To II                      'MATERS数文取り込み
            ' The scroll offset maps a screen row to a table row. For example, with LK = 3, screen
            ' row 2 is stored in row 5.
            J = I + LK
            MATER(J) = comboin(I).Text
            For JJ = 1 To 7
                ' Columns 1 to 7 go to PROPS columns 3 to 9, so PROPS columns 1 and 2 are not
                ' touched here. CSng narrows each value to Single.
                PROPS(J, JJ + 2) = CSng(datain(I, JJ).Text)
            Next JJ
        Next I
        ' The form closes only after every row has converted.
        Me.Close()
        Exit Sub

' Rows stored before the failing box stay stored, and the form stays open.
OK_Err:
        MsgBox("キャンセルします", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub

#End Region
    Private Sub Cancel_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles Button99.Click
        ' Closes without writing the boxes to MATER or PROPS, so edits in the boxes are lost; rows
        ' already stored by scrolling, F1 and F6 stay, as in the other input editors.
        Me.Close()
    End Sub

#Region "VScrollBar1_ValueChanged"
    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged

        ' The order matters: while KEYSUB2 runs, LK0 holds the offset before this change and LK
        ' holds the new one.
        LK0 = LK
        LK = VScrollBar1.Value
        Call KEYSUB2()
    End Sub
#End Region

    Private Sub VScrollBar1_Scroll(ByVal sender As System.Object, _
                            ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll

    End Sub

#Region "Combo_Selection"
    Private Sub Combo_Selection(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs)


        On Error GoTo Err

        Dim Cbox As System.Windows.Forms.ComboBox

        Cbox = CType(sender, System.Windows.Forms.ComboBox)
        ' An empty text is replaced so that the Substring below always has a character to read.
        If Cbox.Text = "" Then Cbox.Text = "-"
        MJ = Cbox.Text
        ' Names starting with "B" or "P" return here, so the user's values in that row are not
        ' overwritten.
        If MJ.Substring(0, 1) = "B" Or MJ.Substring(0, 1) = "P" Then Exit Sub

        ' As in the key handler, the first digit of TabIndex gives the visible row.
        NN = CInt(CStr(sender.TabIndex).Substring(0, 1))

        Dim AAA, KAREA, KYYY, KZZZ, NUYY, NUZZ, SUB1 As Object

        ' Only the list position decides the values, not the text. Positions 0, 7, 15 and 51 give
        ' all zeros. A position with no Case, such as -1 for typed text that matches no item,
        ' leaves all seven values Nothing.
        Select Case comboin(NN).SelectedIndex
            Case 0
                AAA = 0
                KAREA = 0
                KYYY = 0
                KZZZ = 0
                NUYY = 0
                NUZZ = 0
                SUB1 = 0
            Case 1
                AAA = 5.644
                KAREA = 12.6
                KYYY = 12.6
                KZZZ = 0.676
                NUYY = 3.55
                NUZZ = 3.55
                SUB1 = 0.96
            Case 2
                AAA = 7.527
                KAREA = 29.4
                KYYY = 29.4
                KZZZ = 0.892
                NUYY = 6.27
                NUZZ = 6.27
                SUB1 = 1.27
            Case 3
                AAA = 8.727
                KAREA = 46.1
                KYYY = 46.1
                KZZZ = 1.03
                NUYY = 8.47
                NUZZ = 8.47
                SUB1 = 1.47
            Case 4
                AAA = 12.69
                KAREA = 64.4
                KYYY = 64.4
                KZZZ = 3.42
                NUYY = 12.1
                NUZZ = 12.1
                SUB1 = 1.45
            Case 5
                AAA = 17
                KAREA = 125
                KYYY = 125
                KZZZ = 5.66
                NUYY = 19.5
                NUZZ = 19.5
                SUB1 = 1.74
            Case 6
                AAA = 19
                KAREA = 175
                KYYY = 175
                KZZZ = 6.33
                NUYY = 24.4
                NUZZ = 24.4
                SUB1 = 1.95
            Case 7
                AAA = 0
                KAREA = 0
                KYYY = 0
                KZZZ = 0
                NUYY = 0
                NUZZ = 0
                SUB1 = 0
            Case 8
                AAA = 11.92
                KAREA = 189
                KYYY = 26.9
                KZZZ = 1.76
                NUYY = 37.8
                NUZZ = 7.82
                SUB1 = 1.5
            Case 9
                AAA = 17.11
                KAREA = 425
                KYYY = 65.5
                KZZZ = 3
                NUYY = 68
                NUZZ = 14.4
                SUB1 = 1.96
            Case 10
                AAA = 23.71
                KAREA = 864
                KYYY = 122
                KZZZ = 6.19
                NUYY = 115
                NUZZ = 23.6
                SUB1 = 2.27
            Case 11
                AAA = 27.2
                KAREA = 1380
                KYYY = 137
                KZZZ = 7.6
                NUYY = 154
                NUZZ = 25.5
                SUB1 = 2.24
            Case 12
                AAA = 38.65
                KAREA = 2490
                KYYY = 286
                KZZZ = 17.7
                NUYY = 249
                NUZZ = 45.9
                SUB1 = 2.72
            Case 13
                AAA = 44.07
                KAREA = 4180
                KYYY = 306
                KZZZ = 18.6
                NUYY = 335
                NUZZ = 46.5
                SUB1 = 2.64
            Case 14
                AAA = 48.57
                KAREA = 6440
                KYYY = 325
                KZZZ = 19.8
                NUYY = 429
                NUZZ = 48
                SUB1 = 2.59
            Case 15
                AAA = 0
                KAREA = 0
                KYYY = 0
                KZZZ = 0
                NUYY = 0
                NUZZ = 0
                SUB1 = 0
            Case 16
                AAA = 21.59
                KAREA = 378
                KYYY = 134
                KZZZ = 4.01
                NUYY = 75.6
                NUZZ = 26.7
                SUB1 = 2.49
            Case 17
                AAA = 30
                KAREA = 839
                KYYY = 293
                KZZZ = 7.05
                NUYY = 134
                NUZZ = 46.9
                SUB1 = 3.13
            Case 18
                AAA = 26.35
                KAREA = 1000
                KYYY = 150
                KZZZ = 5.79
                NUYY = 135
                NUZZ = 30.1
                SUB1 = 2.39
            Case 19
                AAA = 17.85
                KAREA = 666
                KYYY = 49.5
                KZZZ = 2.28
                NUYY = 88.8
                NUZZ = 13.2
                SUB1 = 1.66
            Case 20
                AAA = 39.65
                KAREA = 1620
                KYYY = 563
                KZZZ = 11.5
                NUYY = 216
                NUZZ = 75.1
                SUB1 = 3.77
            Case 21
                AAA = 22.9
                KAREA = 1210
                KYYY = 97.5
                KZZZ = 3.73
                NUYY = 138
                NUZZ = 21.7
                SUB1 = 2.06
            Case 22
                AAA = 51.42
                KAREA = 2900
                KYYY = 984
                KZZZ = 17.7
                NUYY = 331
                NUZZ = 112
                SUB1 = 4.37
            Case 23
                AAA = 38.11
                KAREA = 2630
                KYYY = 507
                KZZZ = 8.56
                NUYY = 271
                NUZZ = 67.6
                SUB1 = 3.65
            Case 24
                AAA = 26.67
                KAREA = 1810
                KYYY = 134
                KZZZ = 4.43
                NUYY = 181
                NUZZ = 26.7
                SUB1 = 2.24
            Case 25
                AAA = 63.53
                KAREA = 4720
                KYYY = 1600
                KZZZ = 26
                NUYY = 472
                NUZZ = 160
                SUB1 = 5.02
            Case 26
                AAA = 55.49
                KAREA = 6040
                KYYY = 984
                KZZZ = 18.1
                NUYY = 495
                NUZZ = 112
                SUB1 = 4.21
            Case 27
                AAA = 36.97
                KAREA = 3960
                KYYY = 294
                KZZZ = 7.75
                NUYY = 317
                NUZZ = 47
                SUB1 = 2.82
            Case 28
                AAA = 91.43
                KAREA = 10700
                KYYY = 3650
                KZZZ = 51.1
                NUYY = 860
                NUZZ = 292
                SUB1 = 6.32
            Case 29
                AAA = 71.05
                KAREA = 11100
                KYYY = 1600
                KZZZ = 27.6
                NUYY = 756
                NUZZ = 160
                SUB1 = 4.75
            Case 30
                AAA = 46.78
                KAREA = 7210
                KYYY = 508
                KZZZ = 9.87
                NUYY = 481
                NUZZ = 67.7
                SUB1 = 3.29
            Case 31
                AAA = 118.4
                KAREA = 20200
                KYYY = 6750
                KZZZ = 76.5
                NUYY = 1350
                NUZZ = 450
                SUB1 = 7.55
            Case 32
                AAA = 99.53
                KAREA = 21200
                KYYY = 3650
                KZZZ = 53.3
                NUYY = 1250
                NUZZ = 292
                SUB1 = 6.05
            Case 33
                AAA = 62.91
                KAREA = 13500
                KYYY = 984
                KZZZ = 19.3
                NUYY = 771
                NUZZ = 112
                SUB1 = 3.96
            Case 34
                AAA = 171.9
                KAREA = 39800
                KYYY = 13600
                KZZZ = 178
                NUYY = 2280
                NUZZ = 776
                SUB1 = 8.89
            Case 35
                AAA = 133.2
                KAREA = 37900
                KYYY = 7200
                KZZZ = 93.9
                NUYY = 1940
                NUZZ = 480
                SUB1 = 7.35
            Case 36
                AAA = 83.37
                KAREA = 23500
                KYYY = 1740
                KZZZ = 35.7
                NUYY = 1170
                NUZZ = 174
                SUB1 = 4.56
            Case 37
                AAA = 218.7
                KAREA = 66600
                KYYY = 22400
                KZZZ = 273
                NUYY = 3330
                NUZZ = 1120
                SUB1 = 10.1
            Case 38
                AAA = 295.4
                KAREA = 92800
                KYYY = 31000
                KZZZ = 662
                NUYY = 4480
                NUZZ = 1530
                SUB1 = 10.2
            Case 39
                AAA = 360.7
                KAREA = 119000
                KYYY = 39400
                KZZZ = 1258
                NUYY = 5570
                NUZZ = 1930
                SUB1 = 10.4
            Case 40
                AAA = 153.9
                KAREA = 54700
                KYYY = 8110
                KZZZ = 135
                NUYY = 2490
                NUZZ = 540
                SUB1 = 7.26
            Case 41
                AAA = 95.43
                KAREA = 32900
                KYYY = 1870
                KZZZ = 46.8
                NUYY = 1460
                NUZZ = 187
                SUB1 = 4.43
            Case 42
                AAA = 528.6
                KAREA = 187000
                KYYY = 60500
                KZZZ = 3797
                NUYY = 8170
                NUZZ = 2900
                SUB1 = 10.7
            Case 43
                AAA = 159.2
                KAREA = 68900
                KYYY = 8110
                KZZZ = 137
                NUYY = 2820
                NUZZ = 540
                SUB1 = 7.14
            Case 44
                AAA = 770.1
                KAREA = 298000
                KYYY = 94400
                KZZZ = 10966
                NUYY = 12000
                NUZZ = 4370
                SUB1 = 11.1
            Case 45
                AAA = 112.2
                KAREA = 46800
                KYYY = 2140
                KZZZ = 70.2
                NUYY = 1870
                NUZZ = 214
                SUB1 = 4.36
            Case 46
                AAA = 187.2
                KAREA = 114000
                KYYY = 9010
                KZZZ = 192
                NUYY = 3890
                NUZZ = 601
                SUB1 = 6.94
            Case 47
                AAA = 131.7
                KAREA = 75600
                KYYY = 2270
                KZZZ = 90.6
                NUYY = 2520
                NUZZ = 227
                SUB1 = 4.16
            Case 48
                AAA = 231.5
                KAREA = 197000
                KYYY = 10800
                KZZZ = 324
                NUYY = 5640
                NUZZ = 721
                SUB1 = 6.83
            Case 49
                AAA = 263.5
                KAREA = 286000
                KYYY = 11700
                KZZZ = 420
                NUYY = 7160
                NUZZ = 781
                SUB1 = 6.67
            Case 50
                AAA = 305.8
                KAREA = 404000
                KYYY = 12600
                KZZZ = 554
                NUYY = 8990
                NUZZ = 842
                SUB1 = 6.43
            Case 51
                AAA = 0
                KAREA = 0
                KYYY = 0
                KZZZ = 0
                NUYY = 0
                NUZZ = 0
                SUB1 = 0
            Case 59
                AAA = 1000
                KAREA = 10000000
                KYYY = 10000000
                KZZZ = 100000
                NUYY = 100000
                NUZZ = 100000
                SUB1 = 100
        End Select

        ' SJ carries each value into FIVEDIGITS and back, so the seven values must pass through one
        ' at a time.
        SJ = AAA : Call FIVEDIGITS() : AAA = SJ
        SJ = KAREA : Call FIVEDIGITS() : KAREA = SJ
        SJ = KYYY : Call FIVEDIGITS() : KYYY = SJ
        SJ = KZZZ : Call FIVEDIGITS() : KZZZ = SJ
        SJ = NUYY : Call FIVEDIGITS() : NUYY = SJ
        SJ = NUZZ : Call FIVEDIGITS() : NUZZ = SJ
        SJ = SUB1 : Call FIVEDIGITS() : SUB1 = SJ

        ' The column order must match OK_Click: column 1 is AAA (stored in PROPS column 3) and
        ' column 7 is SUB1 (PROPS column 9).
        datain(NN, 1).Text = CStr(AAA)
        datain(NN, 7).Text = CStr(SUB1)
        datain(NN, 2).Text = CStr(KAREA)
        datain(NN, 3).Text = CStr(KYYY)
        datain(NN, 4).Text = CStr(KZZZ)
        datain(NN, 5).Text = CStr(NUYY)
        datain(NN, 6).Text = CStr(NUZZ)
        Exit Sub

' Any failure, for example a row digit outside datain, shows the message and stops before the
' remaining boxes are filled.
Err:
        MsgBox("キャンセルします", MsgBoxStyle.Critical, "注意：エラーです")
    End Sub
#End Region
End Class
