Public Class ISELC

    ''' <summary>
    ''' Indices start at 1, so row 0 and column 0 stay empty and the grid is 5 rows by 12 columns.
    ''' </summary>
    Dim datain(5, 12) As TextBox
    Dim labelin(5) As Label
    Dim LCODE0(,) As Integer

    Private Sub ISELC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        datain(1, 1) = textbox101
        datain(1, 2) = TextBox102
        datain(1, 3) = TextBox103
        datain(1, 4) = TextBox104
        datain(1, 5) = TextBox105
        datain(1, 6) = TextBox106
        datain(1, 7) = TextBox107
        datain(1, 8) = TextBox108
        datain(1, 9) = TextBox109
        datain(1, 10) = TextBox110
        datain(1, 11) = TextBox111
        datain(1, 12) = TextBox112
        datain(2, 1) = TextBox201
        datain(2, 2) = TextBox202
        datain(2, 3) = TextBox203
        datain(2, 4) = TextBox204
        datain(2, 5) = TextBox205
        datain(2, 6) = TextBox206
        datain(2, 7) = TextBox207
        datain(2, 8) = TextBox208
        datain(2, 9) = TextBox209
        datain(2, 10) = TextBox210
        datain(2, 11) = TextBox211
        datain(2, 12) = TextBox212
        datain(3, 1) = TextBox301
        datain(3, 2) = TextBox302
        datain(3, 3) = TextBox303
        datain(3, 4) = TextBox304
        datain(3, 5) = TextBox305
        datain(3, 6) = TextBox306
        datain(3, 7) = TextBox307
        datain(3, 8) = TextBox308
        datain(3, 9) = TextBox309
        datain(3, 10) = TextBox310
        datain(3, 11) = TextBox311
        datain(3, 12) = TextBox312
        datain(4, 1) = TextBox401
        datain(4, 2) = TextBox402
        datain(4, 3) = TextBox403
        datain(4, 4) = TextBox404
        datain(4, 5) = TextBox405
        datain(4, 6) = TextBox406
        datain(4, 7) = TextBox407
        datain(4, 8) = TextBox408
        datain(4, 9) = TextBox409
        datain(4, 10) = TextBox410
        datain(4, 11) = TextBox411
        datain(4, 12) = TextBox412
        datain(5, 1) = TextBox501
        datain(5, 2) = TextBox502
        datain(5, 3) = TextBox503
        datain(5, 4) = TextBox504
        datain(5, 5) = TextBox505
        datain(5, 6) = TextBox506
        datain(5, 7) = TextBox507
        datain(5, 8) = TextBox508
        datain(5, 9) = TextBox509
        datain(5, 10) = TextBox510
        datain(5, 11) = TextBox511
        datain(5, 12) = TextBox512

        labelin(1) = Label11
        labelin(2) = Label12
        labelin(3) = Label13
        labelin(4) = Label14
        labelin(5) = Label15

        For I = 1 To 5
            For J = 1 To 12
                AddHandler datain(I, J).KeyDown, AddressOf Me.TextBoxKD_KeyDown
                AddHandler datain(I, J).KeyPress, AddressOf Me.TextBoxKP_KeyPress
                AddHandler datain(I, J).Enter, AddressOf Me.TextBoxE_Enter
            Next J
        Next I

        For I = 1 To 5
            For J = 1 To 12
                datain(I, J).Enabled = True
                ' Rows past NELEM stay disabled. For example, NELEM = 3 disables rows 4 and 5, and
                ' with five or fewer members the window never scrolls.
                If I > NELEM Then datain(I, J).Enabled = False
            Next J
        Next I
        'ORIGINﾚｲｱｳﾄ設定
        Label200.Text = NELEM
        ' A copy kept for Cancel, since scrolling writes the rows back as it goes.
        LCODE0 = LCODE.Clone()
        ' K is the current offset and L the target offset; both start at the first member.
        K = 0
        L = 0
        N = 1
        II = 5
        If II > NELEM Then II = NELEM
        For I = 1 To II
            labelin(I).Text = CStr(I)
            For JJ = 1 To 12
                datain(I, JJ).Text = LCODE(I, JJ)
            Next JJ
        Next I
        datain(1, 1).Focus()
        VScrollBar1.Enabled = True
        If NELEM <= 5 Then VScrollBar1.Enabled = False
        If NELEM > 5 Then
            VScrollBar1.Maximum = NELEM - 4
            VScrollBar1.Value = 0
        End If
    End Sub

    Private Sub TextBoxKD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' The first digit of TabIndex gives the row and the next two digits give the column. For
        ' example, TabIndex 307 gives row 3, column 7, so each TabIndex must have exactly three
        ' digits.
        N = CStr(sender.TabIndex).Substring(0, 1)
        M = CStr(sender.TabIndex).Substring(1, 2)
        MM = 0
        e.Handled = True
        Select Case e.KeyCode
            Case Keys.Up
                If N > 1 Then datain(N - 1, M).Focus()
                ' In the top row with members above it, the window scrolls up one member instead
                ' of moving focus. The same box then shows the previous member.
                If N = 1 And K > 0 Then
                    L = K - 1
                    MM = 11
                End If
            Case Keys.Down
                ' N + K < NELEM means a member exists below the current row.
                If N < 5 And N + K < NELEM Then datain(N + 1, M).Focus()
                If N = 5 And N + K < NELEM Then
                    L = K + 1
                    MM = 11
                End If
            Case Keys.Right
                If M < 12 Then datain(N, M + 1).Focus()
                If M = 12 Then
                    If N < 5 And N + K < NELEM Then datain(N + 1, 1).Focus()
                    ' At the last cell of the bottom row, the window scrolls by one and focus goes
                    ' to column 1. KEYSUB2 is called directly here because MM stays 0.
                    If N = 5 And N + K < NELEM Then
                        L = K + 1
                        KEYSUB2()
                        datain(N, 1).Focus()
                    End If
                End If
            Case Keys.Left
                If M > 1 Then datain(N, M - 1).Focus()
            Case Keys.PageDown
                MM = 5
                If NELEM > 5 Then
                    L = K + 5
                    ' The offset is clamped so the window stays full. For example, NELEM = 12 and
                    ' K = 5 give L = 10, which is cut back to 7 to show members 8 to 12.
                    If L + 5 > NELEM Then L = NELEM - 5
                End If
            Case Keys.PageUp
                MM = 5
                If NELEM > 5 Then
                    L = K - 5
                    If L < 0 Then L = 0
                End If
            Case Keys.End
                ' End only moves focus to OK; the window is saved when OK is clicked.
                MM = 9
                OK.Focus()
        End Select
        ' KEYSUB2 replaces the box text, so the selection is set again on the focused box.
        If MM = 5 Or MM = 11 Then
            KEYSUB2()
            Dim TB As TextBox = CType(sender, TextBox)
            TB.SelectAll()
        End If
        If MM > 20 Then KEYSUB2X()
        If MM > 20 And NELEM >= 5 Then VScrollBar1.Maximum = NELEM - 4
    End Sub
    Private Sub KEYSUB2()
        On Error GoTo Err1
        ' Saves the visible rows under the old offset K before KEYSUB2X moves K to L.
        ' Reversing these steps would store values under the wrong members.
        For I = 1 To 5
            If I > NELEM Then Exit For
            J = I + K
            For JJ = 1 To 12
                ' An empty cell is stored as 0 and also shown as "0".
                If datain(I, JJ).Text = "" Then datain(I, JJ).Text = "0"
                LCODE(J, JJ) = CInt(datain(I, JJ).Text)
            Next JJ
        Next I
        KEYSUB2X()
        Exit Sub
' A non-numeric cell ends the save here. Earlier rows are already stored, K is unchanged and the
' window is not refilled.
Err1:
        MsgBox("キャンセルします", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub
    Private Sub KEYSUB2X()
        Dim III As Object = 5
        If NELEM < 5 Then III = NELEM
        For I = 1 To III
            ' K is set to L on each pass, which is the same value every time.
            K = L
            J = I + K
            labelin(I).Text = CStr(J)
            For JJ = 1 To 12
                datain(I, JJ).Text = LCODE(J, JJ)
            Next JJ
        Next I
        ' Setting Value in code does not raise Scroll, so this does not call KEYSUB2 again.
        VScrollBar1.Value = L
    End Sub
    Private Sub TextBoxKP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        N = CStr(sender.TabIndex).Substring(0, 1)
        M = CStr(sender.TabIndex).Substring(1, 2)
        ' Clearing the box before the key is accepted leaves each cell holding the single digit
        ' just typed.
        If e.KeyChar = "0" Or e.KeyChar = "1" Then
            datain(N, M).Text = ""
        Else
            ' Every other key is rejected, including Backspace.
            e.Handled = True
        End If
    End Sub
    Private Sub TextBoxE_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TB As TextBox = CType(sender, TextBox)
        TB.SelectAll()
    End Sub

    Private Sub DATACHECK()
        'ﾃﾞｰﾀのチェック
        On Error GoTo Err1
        KEYWORD = 0
        If CHK = "" Then CHK = "0"
        CHK = CInt(CHK)
        ' A CHK above NPOIN falls through into Err1, which sets KEYWORD to 1 and shows the
        ' message. Only a numeric CHK at or below NPOIN leaves with KEYWORD at 0.
        If CHK > NPOIN Then
            'OK
        Else
            Exit Sub
        End If
Err1:
        KEYWORD = 1
        MsgBox("データを修正して下さい！", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
        CHK = "0"
    End Sub
    
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        On Error GoTo Err1
        'ｵｰｹｰ!
        II = 5
        If II > NELEM Then II = NELEM
        For I = 1 To II
            J = I + K
            For JJ = 1 To 12
                ' Unlike KEYSUB2, this does not turn an empty cell into 0. An empty or non-numeric
                ' cell makes CInt fail, so the form stays open while the rows before it are
                ' already stored.
                LCODE(J, JJ) = CInt(datain(I, JJ).Text)
            Next JJ
        Next I
        Me.Close()
        Exit Sub
Err1:
        MsgBox("キャンセルします", MsgBoxStyle.Critical, "注意：ﾃﾞｰﾀｴﾗｰ")
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' This brings back the snapshot taken on load and drops every row saved while scrolling.
        LCODE = LCODE0
        Me.Close()
    End Sub

    ''' <summary>
    ''' Value changes made in code by KEYSUB2X land here and do nothing.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
    End Sub

    Private Sub VScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        ' Scroll sets the target offset; KEYSUB2 saves under the old offset first. Value still
        ' holds the old offset while Scroll runs, so the new one is taken from the event.
        L = e.NewValue
        KEYSUB2()
    End Sub

End Class
