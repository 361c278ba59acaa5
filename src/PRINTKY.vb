Public Class PRINTKY
    Inherits PRINTOUT

    ' 応力極値選択結果：KY_XX の書き出した .KYT を表示する。行が長いので横向きに印刷する
    Protected Overrides Sub SENTAKU()
        If Dir(DRX & ".KYT") = "" Then
            MsgBox(DRX & ".KYT がありません")
            Me.Close()
            Exit Sub
        End If
        Me.Text = "応力極値選択結果"
        GroupBox1.Visible = False
        PrintDocument1.DefaultPageSettings.Landscape = True
        Call HYOUJI(DRX & ".KYT")
    End Sub
End Class
