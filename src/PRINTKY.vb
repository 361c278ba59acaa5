Public Class PRINTKY
    Inherits PRINTOUT

    ' 応力極値選択結果：KY_XX の書き出した .KYT を表示する。行が長いので小さい文字で印刷する
    Protected Overrides Sub SENTAKU()
        If Dir(DRX & ".KYT") = "" Then
            MsgBox(DRX & ".KYT がありません")
            Me.Close()
            Exit Sub
        End If
        Me.Text = "応力極値選択結果"
        GroupBox1.Visible = False
        MOJI = 4.5
        Call HYOUJI(DRX & ".KYT")
    End Sub
End Class
