Public Class DXFOUT_MENU

    Private Sub DXFOUT_MENU_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The result drawing needs calculated results.
        If MARIAN = 1 Then Button2.Enabled = True Else Button2.Enabled = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DXFZU = 1           '入力図  -DI.DXF
        Call DXFSUB()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DXFZU = 2           '結果図  -DO.DXF
        Call DXFSUB()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets what DXFOUT reads and then runs it. DXFOUT sizes its arrays when it is created, so it
    ''' is created here. It leaves FL0 at the drawing and KEYWORD at 9, so both are put back after.
    ''' </summary>
    Private Sub DXFSUB()
        Dim FLM As String
        KEYWORD = 0
        ' One scale for all three axes, drawing units per model unit (10: cm to mm).
        For I = 1 To 3
            DXFSC(I) = Val(TextBox1.Text)
        Next I
        MTJIK = 1
        If RadioButton2.Checked Then MTJIK = 2
        '-----------------------------------------モデルの範囲
        For J = 1 To 3
            EXTMIN(J) = COORD(1, J)
            EXTMAX(J) = COORD(1, J)
            For I = 1 To NPOIN
                If EXTMIN(J) > COORD(I, J) Then EXTMIN(J) = COORD(I, J)
                If EXTMAX(J) < COORD(I, J) Then EXTMAX(J) = COORD(I, J)
            Next I
        Next J
        '-----------------------------------------用紙上の大きさ(mm)
        TEXTP = 3 : TEXTE = 3 : TEXTF = 3 : TEXTL = 3
        RPO = 1 : LBO = 5 : LFO = 15 : YAF = 3
        LLO = 10 : LLP = 5 : LYY = 5
        HENIMAX = 20 : MTMAX = 20
        '-----------------------------------------画層
        CLRP = "C3" : CLRE = "C3" : CLRPM = "C3" : CLRB = "C7"
        CLRF1 = "C1" : CLRF2 = "C1" : CLRL1 = "C2" : CLRL2 = "C2"
        CLRY = "C8" : CLRH = "C6" : CLRM1 = "C5"
        '-----------------------------------------ｵﾌﾟｼｮﾝ未設定は出力する
        If OUTPO = "" Then OUTPO = "True"
        If OUTEL = "" Then OUTEL = "True"
        If OUTPM = "" Then OUTPM = "True"
        If OUTBO = "" Then OUTBO = "True"
        If OUTFO = "" Then OUTFO = "True"
        If OUTFN = "" Then OUTFN = "True"
        If OUTLO = "" Then OUTLO = "True"
        If OUTLN = "" Then OUTLN = "True"
        If OUTYY = "" Then OUTYY = "True"
        If OUTHE = "" Then OUTHE = "True"
        If OUTMT = "" Then OUTMT = "True"
        '-----------------------------------------変位(節点の並進)
        If DXFZU = 2 Then
            ReDim DASDIS(NPOIN, 3)
            ASMAX = 0
            For I = 1 To NPOIN
                For J = 1 To 3
                    DASDIS(I, J) = ASDIS((I - 1) * NDOFS + J)
                    If ASMAX < Math.Abs(DASDIS(I, J)) Then ASMAX = Math.Abs(DASDIS(I, J))
                Next J
            Next I
        End If

        FLM = FL0
        Dim DX As New DXFOUT
        DX.ShowDialog()
        DX.Dispose()
        FL0 = FLM
        KEYWORD = 0
    End Sub

End Class
