Public Class OPSION

    Private Sub OPSION_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' DXFOUT reads these Strings as Booleans. Only "False" clears a box, so unset items show ticked.
        CheckBox1.Checked = (OUTPO <> "False")
        CheckBox2.Checked = (OUTEL <> "False")
        CheckBox3.Checked = (OUTPM <> "False")
        CheckBox4.Checked = (OUTBO <> "False")
        CheckBox5.Checked = (OUTFO <> "False")
        CheckBox6.Checked = (OUTFN <> "False")
        CheckBox7.Checked = (OUTLO <> "False")
        CheckBox8.Checked = (OUTLN <> "False")
        CheckBox9.Checked = (OUTYY <> "False")
        CheckBox10.Checked = (OUTHE <> "False")
        CheckBox11.Checked = (OUTMT <> "False")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Each editor opens only when its item count is above zero.
        If NELEM > 0 Then
            Dim s1 As New ISELE
            s1.ShowDialog(Me)
            s1.Close()
            s1.Dispose()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If NELEM > 0 Then
            Dim s2 As New ISELC
            s2.ShowDialog(Me)
            s2.Close()
            s2.Dispose()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If NBOUN > 0 Then
            Dim s3 As New ISBOU
            s3.ShowDialog(Me)
            s3.Close()
            s3.Dispose()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If NMATS > 0 Then
            Dim s4 As New ISMAT
            s4.ShowDialog(Me)
            s4.Close()
            s4.Dispose()
        End If
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' Stored as "True" or "False".
        OUTPO = CheckBox1.Checked
        OUTEL = CheckBox2.Checked
        OUTPM = CheckBox3.Checked
        OUTBO = CheckBox4.Checked
        OUTFO = CheckBox5.Checked
        OUTFN = CheckBox6.Checked
        OUTLO = CheckBox7.Checked
        OUTLN = CheckBox8.Checked
        OUTYY = CheckBox9.Checked
        OUTHE = CheckBox10.Checked
        OUTMT = CheckBox11.Checked
        Me.Close()
    End Sub
End Class
