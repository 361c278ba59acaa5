' Parses a section code typed into a row's combo box and fills that row's input boxes with the
' section properties computed from it. The text is a two-letter shape prefix followed by
' '*'-separated dimensions, and each dimension is divided by 10. The prefix selects one formula
' block. Each result is then passed in turn through FIVEDIGITS using the shared SJ, and the seven
' values are written into datain for the row. Any runtime error ends in ErrHandler, which shows a
' message and puts focus back on the same row's combo.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class INMAT
    Inherits System.Windows.Forms.Form
    Private Sub Combo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Combo As System.Windows.Forms.ComboBox = sender
        Dim HB, HB10, H1, L1, B1, T1, B10, B2, KSA, CY1, CY2, KSIX1, KSIY1, KSJ, ZX1, ZY1, GG, KD, UC, LN As Object
        ' Replacing empty text with "-" lets the Substring(0, 1) below succeed and then leave
        ' through the prefix check, instead of raising an error.
        If Combo.Text = "" Then Combo.Text = "-"
        MJ = Combo.Text
        ' The row is the first character of TabIndex, so TabIndex 34 gives row "3"; a two-digit
        ' row number would be cut to its first digit.
        NN = CStr(sender.TabIndex).Substring(0, 1)
        On Error GoTo ErrHandler
        If MJ.Substring(0, 1) <> "B" And MJ.Substring(0, 1) <> "P" Then Exit Sub '規格選定 
        Dim SS As Object
        SS = MJ.Substring(0, 2)
        LN = Len(MJ)
        ' For example "BH2000*1000*55*80" leaves SS = "BH" and MJ = "2000*1000*55*80", which gives
        ' L1 = 200, B1 = 100, T1 = 5.5 and H1 = 8.
        MJ = MJ.Substring(2, LN - 2)
        LN = Len(MJ)
        L = InStr(MJ, "*")
        ' If no "*" is found, L is 0, Substring gets a length of -1 and throws, so control jumps
        ' to ErrHandler.
        L1 = (MJ.Substring(0, L - 1)) / 10
        MJ = MJ.Substring(L, LN - L)
        ' A "PP" code reads only its first field here, and the rest of MJ is left for UC further
        ' down.
        If SS <> "PP" Then
            LN = Len(MJ)
            L = InStr(MJ, "*")
            B1 = (MJ.Substring(0, L - 1)) / 10
            MJ = MJ.Substring(L, LN - L)
            LN = Len(MJ)
            L = InStr(MJ, "*")
            T1 = (MJ.Substring(0, L - 1)) / 10
            MJ = MJ.Substring(L, LN - L)
            LN = Len(MJ)
            L = InStr(MJ, "*")
            If L = 0 Then
                H1 = (MJ) / 10
            Else
                H1 = (MJ.Substring(0, L - 1)) / 10
            End If
            ' MJ1 keeps the "*" and the character after the fourth field; a value of "*0" zeroes
            ' the stiffness results after rounding.
            If L > 0 Then MJ1 = MJ.Substring(L - 1, 2)
        End If
        If SS = "BT" Then
            HB = L1 - H1
            B10 = B1 - T1
            ' The area is the outer L1 by B1 rectangle minus an HB by B10 rectangle; the other
            ' blocks vary only HB and B10.
            KSA = L1 * B1 - HB * B10
            CY1 = ((T1 * L1 ^ 2 + 2 * B10 * H1 * L1 - B10 * H1 ^ 2) / (2 * (B10 * H1 + T1 * L1)))
            CY2 = (B10 * H1 ^ 2 + T1 * L1 ^ 2) / (2 * (B10 * H1 + T1 * L1))
            KSIX1 = (B1 * CY2 ^ 3 - B10 * (CY2 - H1) ^ 3 + T1 * CY1 ^ 3) / 3
            ' ZX1 must be taken before CY1 is overwritten with the Y-direction distance on the
            ' next line.
            ZX1 = KSIX1 / CY1
            CY1 = B1 / 2
            KSIY1 = (H1 * B1 ^ 3 + HB * T1 ^ 3) / 12
            KSJ = (B1 * H1 ^ 3 + HB * T1 ^ 3) / 3
            ZY1 = KSIY1 / CY1
            ' GG is the square root of the smaller second moment divided by the area.
            If KSIY1 < KSIX1 Then GG = Math.Sqrt(KSIY1 / KSA) Else GG = Math.Sqrt(KSIX1 / KSA)
        End If

        If SS = "BL" Then
            HB = L1 - H1
            B10 = B1 - T1
            KSA = L1 * B1 - HB * B10
            CY1 = ((T1 * L1 ^ 2 + 2 * B10 * H1 * L1 - B10 * H1 ^ 2) / (2 * (B10 * H1 + T1 * L1)))
            CY2 = (B10 * H1 ^ 2 + T1 * L1 ^ 2) / (2 * (B10 * H1 + T1 * L1))
            KSIX1 = (B1 * CY2 ^ 3 - B10 * (CY2 - H1) ^ 3 + T1 * CY1 ^ 3) / 3
            ZX1 = KSIX1 / CY1
            CY1 = (H1 * B1 ^ 2 + 2 * HB * T1 * B1 - HB * T1 ^ 2) / (2 * (HB * T1 + H1 * B1))
            CY2 = (HB * T1 ^ 2 + H1 * B1 ^ 2) / (2 * (HB * T1 + H1 * B1))
            KSIY1 = (L1 * CY2 ^ 3 - HB * (CY2 - T1) ^ 3 + H1 * CY1 ^ 3) / 3
            KSJ = (B1 * H1 ^ 3 + HB * T1 ^ 3) / 3
            ZY1 = KSIY1 / CY1
            If KSIY1 < KSIX1 Then GG = Math.Sqrt(KSIY1 / KSA) Else GG = Math.Sqrt(KSIX1 / KSA)
            ' This extra divisor is applied in the "BL" block only.
            GG = GG / 1.56
        End If
        If SS = "BC" Then '軽溝形鋼-2
            HB = L1 - 2 * H1
            B10 = B1 - T1
            KSA = L1 * B1 - HB * B10
            KSIX1 = (B1 * L1 ^ 3 - B10 * HB ^ 3) / 12
            CY1 = ((2 * H1 * B1 ^ 2 + 2 * HB * T1 * B1 - HB * T1 ^ 2) / (2 * (HB * T1 + 2 * H1 * B1)))
            CY2 = (HB * T1 ^ 2 + 2 * H1 * B1 ^ 2) / (2 * (HB * T1 + 2 * H1 * B1))
            KSIY1 = (L1 * CY2 ^ 3 - HB * (CY2 - T1) ^ 3 + 2 * H1 * CY1 ^ 3) / 3
            KSJ = (2 * B1 * H1 ^ 3 + HB * T1 ^ 3) / 3
            ZX1 = KSIX1 / (L1 / 2)
            ZY1 = KSIY1 / CY1
            If KSIY1 < KSIX1 Then GG = Math.Sqrt(KSIY1 / KSA) Else GG = Math.Sqrt(KSIX1 / KSA)
        End If
        If SS = "BH" Then
            HB = L1 - 2 * H1
            B10 = B1 - T1
            ' With the example above, HB = 184, B10 = 94.5 and KSA = 20000 - 17388 = 2612.
            KSA = L1 * B1 - HB * B10
            KSIX1 = (B1 * L1 ^ 3 - B10 * HB ^ 3) / 12
            KSIY1 = (2 * H1 * B1 ^ 3 + HB * T1 ^ 3) / 12
            KSJ = (2 * B1 * H1 ^ 3 + HB * T1 ^ 3) / 3
            ' The section is symmetric about both axes, so the extreme-fibre distances are simply
            ' half of L1 and half of B1.
            ZX1 = KSIX1 / (L1 / 2)
            ZY1 = KSIY1 / (B1 / 2)
            If KSIY1 < KSIX1 Then GG = Math.Sqrt(KSIY1 / KSA) Else GG = Math.Sqrt(KSIX1 / KSA)
        End If
        If SS = "BX" Then
            HB = L1 - 2 * H1
            B10 = B1 - 2 * T1
            KSA = L1 * B1 - HB * B10
            KSIX1 = (B1 * L1 ^ 3 - B10 * HB ^ 3) / 12
            KSIY1 = (L1 * B1 ^ 3 - HB * B10 ^ 3) / 12
            KSJ = 2 * T1 * H1 * (B1 - T1) ^ 2 * (L1 - H1) ^ 2 /
                      (B1 * T1 + L1 * H1 - T1 ^ 2 - H1 ^ 2)
            ZX1 = KSIX1 / (L1 / 2)
            ZY1 = KSIY1 / (B1 / 2)
            If KSIY1 < KSIX1 Then GG = Math.Sqrt(KSIY1 / KSA) Else GG = Math.Sqrt(KSIX1 / KSA)
        End If
        If SS = "BS" Then
            ' Steps past the fourth field, so UC is read from the fifth.
            If L > 0 Then MJ = MJ.Substring(L, LN - L)
            LN = Len(MJ)
            L = InStr(MJ, "*")
            If L = 0 Then UC = MJ / 10 Else UC = (MJ.Substring(0, L - 1)) / 10
            If L > 0 Then MJ1 = MJ.Substring(L - 1, 2)
            HB = L1 - 2 * H1
            B10 = B1 - 2 * T1
            KSA = L1 * B1 - HB * B10
            KSIX1 = (B1 * L1 ^ 3 - B10 * HB ^ 3) / 12
            ' CY1 is the offset of each T1-thick part from the centre, and it feeds the
            ' parallel-axis term on the next line.
            CY1 = B1 / 2 - UC - T1 / 2
            KSIY1 = (2 * H1 * B1 ^ 3 + 2 * HB * T1 ^ 3) / 12 + 2 * HB * T1 * CY1 ^ 2
            ' B2 is the width inset by UC on both sides, and it replaces B1 in the torsion
            ' formula.
            B2 = B1 - 2 * UC
            KSJ = 2 * T1 * H1 * (B2 - T1) ^ 2 * (L1 - H1) ^ 2 /
                       (B2 * T1 + L1 * H1 - T1 ^ 2 - H1 ^ 2)
            ZX1 = KSIX1 / (L1 / 2)
            ZY1 = KSIY1 / (B1 / 2)
            If KSIY1 < KSIX1 Then GG = Math.Sqrt(KSIY1 / KSA) Else GG = Math.Sqrt(KSIX1 / KSA)
        End If
        If SS = "PP" Then
            LN = Len(MJ)
            L = InStr(MJ, "*")
            If L = 0 Then UC = MJ / 10 Else UC = (MJ.Substring(0, L - 1)) / 10
            If L > 0 Then MJ1 = MJ.Substring(L - 1, 2)
            ' KD is the outer size and HB10 the inner size, less twice UC; KSJ is set to twice
            ' KSIX1, which is the polar value for a circular ring.
            KD = L1
            HB10 = KD - 2 * UC
            KSA = (KD ^ 2 - HB10 ^ 2) * PAI / 4
            KSIX1 = (KD ^ 4 - HB10 ^ 4) * PAI / 64
            KSIY1 = KSIX1
            KSJ = KSIX1 * 2
            ZX1 = KSIX1 / (KD / 2)
            ZY1 = ZX1
            GG = Math.Sqrt(KSIY1 / KSA)
        End If
        ' Each result goes through FIVEDIGITS by way of the shared SJ and must be copied back before
        ' the next one is loaded.
        SJ = KSA
        Call FIVEDIGITS()
        KSA = SJ
        SJ = KSIX1
        Call FIVEDIGITS()
        KSIX1 = SJ
        SJ = KSIY1
        Call FIVEDIGITS()
        KSIY1 = SJ
        SJ = KSJ
        Call FIVEDIGITS()
        KSJ = SJ
        SJ = ZX1
        Call FIVEDIGITS()
        ZX1 = SJ
        SJ = ZY1
        Call FIVEDIGITS()
        ZY1 = SJ
        SJ = GG
        Call FIVEDIGITS()
        GG = SJ
        ' The zeroing happens after rounding, and KSA and GG are left unchanged.
        If MJ1 = "*0" Then
            KSIX1 = 0
            KSIY1 = 0
            KSJ = 0
            ZX1 = 0
            ZY1 = 0
        End If
        ' MJ1 is assigned only when a further "*" exists, so clearing it stops a stale "*0" from
        ' carrying over to the next combo.
        MJ1 = ""

        ' Columns 1 to 7 hold area, inertia X, inertia Y, torsion, modulus X, modulus Y and GG, in
        ' that order.
        datain(NN, 1).Text = KSA
        datain(NN, 7).Text = GG
        datain(NN, 2).Text = KSIX1
        datain(NN, 3).Text = KSIY1
        datain(NN, 4).Text = KSJ
        datain(NN, 5).Text = ZX1
        datain(NN, 6).Text = ZY1

        Exit Sub
ErrHandler:
        ' Error 6 is the Visual Basic overflow error, and every other error number is shown in a
        ' generic message.
        If Err.Number = 6 Then
            MsgBox("ｵｰﾊﾞｰﾌﾛｰしました", MsgBoxStyle.Critical, "注意：エラーです")
        Else
            MsgBox("キャンセルします ｴﾗｰNo:" & Err.Number, MsgBoxStyle.Critical, "注意：エラーです")
        End If
        comboin(NN).Focus()
    End Sub
End Class
