''' <summary>
''' Checks the shared model data when the form loads, then closes the form. Each check gathers the
''' numbers that fail it into a comma-separated local string and shows one message box if that
''' string is not empty. The checks cover nodes that no element uses, element node and material
''' entries, duplicate elements, an element's y-axis lying along the element, load entries that are
''' zero or repeated, and materials with no positive section values. Errors set KEYWORD to 3, or to
''' 4 for the end-release check, while warnings leave it as it is. Because later checks overwrite
''' earlier ones, the last error found decides the final KEYWORD.
''' </summary>
Public Class YCHECK

    Private Sub YCHECK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '+++++++++++++++++++++++++++++++++
        '      ｙ軸方向チェックチェック
        '+++++++++++++++++++++++++++++++++
        Dim MJK01 As String
        Dim MJK10 As String
        Dim MJK02 As String
        Dim MJK03 As String
        Dim MJK06 As String
        Dim MJK05 As String
        Dim MJK07 As String
        Dim MJK09 As String
        Dim MJK08 As String
        Dim MJK11 As String
        Dim DX
        Dim DY
        Dim DZ
        Dim X, Y, Z
        Dim DJ, DK, DM
        ' K counts nodes that are not the start or end of any element. GoTo 80 moves to the next
        ' node at the first match. For example, with NPOIN = 3 and a single element 1–2, node 3 is
        ' counted and MJK11 becomes "3,".
        K = 0
        For I = 1 To NPOIN
            For J = 1 To NELEM
                If LNODS(J, 1) = I Or LNODS(J, 2) = I Then GoTo 80
            Next J
            K = K + 1
            MJK11 = MJK11 & I & ","
80:     Next I
        If K > 0 Then MsgBox("接続部材のナイ架空節点があります…修正を推奨します" & vbCrLf & _
                             "↓節点番号↓" & vbCrLf & MJK11, MsgBoxStyle.Exclamation, "接続ﾅｼ架空節点=?NG?")
        '部材データのチェック
        For I = 1 To NELEM
            ' An element that fails more than one of these three tests appears in the list more
            ' than once.
            If LNODS(I, 1) = 0 Or LNODS(I, 2) = 0 Then MJK01 = MJK01 & I & ","
            '始点・終点が同じ節点であること
            If LNODS(I, 1) = LNODS(I, 2) Then MJK01 = MJK01 & I & ","
            '材料番号が設定されていること
            If LMATS(I) = 0 Then MJK01 = MJK01 & I & ","
        Next I
        If MJK01 <> "" Then
            MsgBox("部材データを修正して下さい" & vbCrLf & MJK01, MsgBoxStyle.Critical, "0ｴﾗｰ")
            KEYWORD = 3
            ' Clearing MJK01 here lets the duplicate check below reuse it as its own list.
            MJK01 = ""
        End If

        '++++++++++++++++++++++++++++++++++++++++++++++++++
        ' 同じ部材が二重入力されているかチェック
        '++++++++++++++++++++++++++++++++++++++++++++++++++
        For I = 1 To NELEM
            For J = 1 To NELEM
                If I = J Then GoTo 100
                If LNODS(I, 1) = LNODS(J, 1) And LNODS(I, 2) = LNODS(J, 2) Then MJK01 = MJK01 & I & ","
                If LNODS(I, 1) = LNODS(J, 2) And LNODS(I, 2) = LNODS(J, 1) Then MJK01 = MJK01 & I & ","
100:        Next J
        Next I
        If MJK01 <> "" Then MsgBox("部材データ…修正を推奨します" & vbCrLf & "↓部材番号↓" & vbCrLf & MJK01, _
                              MsgBoxStyle.Exclamation, "部材…=?NG?")

        ' The element is flagged when the only nonzero coordinate difference lies along the axis
        ' named in YCODL. For example, nodes (0,0,0) to (0,0,5) with "Z" give DJ = DK = 0, so SJ =
        ' 1. The local DJ hides the module-level DJ.
        For IELEM = 1 To NELEM
            SJ = 0
            II = LNODS(IELEM, 1)
            JJ = LNODS(IELEM, 2)
            DX = COORD(II, 1)
            DY = COORD(II, 2)
            DZ = COORD(II, 3)
            X = COORD(JJ, 1)
            Y = COORD(JJ, 2)
            Z = COORD(JJ, 3)
            DJ = X - DX
            DK = Y - DY
            DM = Z - DZ
            If (YCODL(IELEM) = "X" And (DK = 0 And DM = 0)) Then SJ = 1
            If (YCODL(IELEM) = "Y" And (DJ = 0 And DM = 0)) Then SJ = 1
            If (YCODL(IELEM) = "Z" And (DJ = 0 And DK = 0)) Then SJ = 1
            ' A zero-length element is never flagged here.
            If (DJ = 0 And DK = 0 And DM = 0) Then SJ = 0
            If SJ = 1 Then MJK05 = MJK05 & IELEM & ","
        Next
        If MJK05 <> "" Then MsgBox("以下の部材のＹ軸向を修正して下さい" & vbCrLf & MJK05, MsgBoxStyle.Critical, "Y軸ｴﾗｰ") : KEYWORD = 3

        '節点荷重データのチェック
        If NFORC > 0 Then
            For I = 1 To NFORC
                If LFORC(I) = 0 Then MJK02 = MJK02 & I & ","
            Next I
            If MJK02 <> "" Then MsgBox("節点荷重データ…修正を推奨します" & vbCrLf & "↓節点番号↓" & vbCrLf & MJK02, MsgBoxStyle.Critical, "荷重節点番号=0…!NG!")

            '                ’++++++++++++++++++++++++++++++++++++++++++++++++++
            '                ' 集中荷重二重入力されているかチェック
            '                ’++++++++++++++++++++++++++++++++++++++++++++++++++
            For I = 1 To NFORC - 1
                For J = I + 1 To NFORC
                    If LFORC(I) = LFORC(J) Then MJK03 = MJK03 + "No." & I & "=No." & J & ","
                Next J
            Next I
            If MJK03 <> "" Then MsgBox("集中荷重二重入力を修正して下さい" & vbCrLf & MJK03, MsgBoxStyle.Critical, "二重入力=NG") : KEYWORD = 3
        End If
        '分布荷重データのチェック
        If NLOAD > 0 Then
            For I = 1 To NLOAD
                If LLOAD(I) = 0 Then MJK06 = MJK06 & I & ","
            Next I
            If MJK06 <> "" Then MsgBox("分布荷重データ…修正を推奨します" & vbCrLf & "↓部材番号↓" & vbCrLf & MJK06, MsgBoxStyle.Critical, "荷重部材番号=0…!NG!")

            For I = 1 To NLOAD - 1
                For J = I + 1 To NLOAD
                    If LLOAD(I) = LLOAD(J) Then MJK07 = MJK07 + "No." & I & "=No." & J & ","
                Next J
            Next I
            If MJK07 <> "" Then MsgBox("分布荷重二重入力を修正して下さい" & vbCrLf & MJK07, MsgBoxStyle.Critical, "二重入力=NG") : KEYWORD = 3
        End If
        ' A loaded member is only advised on, with KEYWORD unchanged, when its CUTLE is 0 and its
        ' NCUTP is at most 2.
        If NLOAD > 0 Then
            For I = 1 To NLOAD
                L = LLOAD(I)
                If CUTLE(L) = 0 And NCUTP(L) <= 2 Then MJK08 = MJK08 & L & ","
            Next I
            If MJK08 <> "" Then MsgBox("分布荷重の部材は、始点・終点以外に、" & vbCrLf & "中間任意点の部材力・応力を抽出することを推奨します" & vbCrLf & "※オプション①から『分割長さ』『点数』を入力してください" & vbCrLf & "↓部材番号↓" & vbCrLf & MJK08, MsgBoxStyle.Exclamation, "分布荷重応力抽出点")
        End If
        'ア軸方向解放の部材が分布荷重部材に対応したものがないか
        If NLOAD > 0 Then
            For I = 1 To NLOAD
                L = LLOAD(I)
                II = LNODS(L, 1)
                JJ = LNODS(L, 2)
                ' KK becomes the member number if any of its 12 LCODE flags is 1. A match sets
                ' KEYWORD to 4, which replaces any 3 set earlier.
                KK = 0
                For J = 1 To 12
                    If LCODE(L, J) = 1 Then KK = L
                Next J
                If KK > 0 Then MJK09 = MJK09 & "No." & L & " "
            Next I
            If MJK09 <> "" Then
                MsgBox("【分布荷重の部材に端接続解放節点があります】" & vbCrLf & "分布荷重のナイ微小部材を入れて端開放して下さい" & vbCrLf & "※分布荷重が開放軸に関係ナイのであればＯＫです" & vbCrLf & "部材 " & MJK09, MsgBoxStyle.Critical, "分布荷重+部材端解放=NG") : KEYWORD = 4
            End If
        End If
        '材料データのチェック
        For I = 1 To NMATS
            K = 0
            For J = 3 To 9
                If PROPS(I, J) > 0 Then K = 1
            Next J
            If K = 0 Then MJK10 = MJK10 & I & ","
        Next I
        If MJK10 <> "" Then MsgBox("材料データ…修正を推奨します" & vbCrLf & "↓材料番号↓" & vbCrLf & MJK10, MsgBoxStyle.Exclamation, "材料断面=0…?NG?")
        ' Calling Close inside Load means the form closes as soon as the messages have been shown.
        Close()
    End Sub
End Class
