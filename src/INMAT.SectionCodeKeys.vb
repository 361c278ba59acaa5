' Turns a coded section string held in MJ into section properties for row NN of the datain grid.
' COMBOLEAVEX reads a two-letter type code and star-separated dimensions, each divided by 10. It
' picks one formula block by that code, then rounds every result through FIVEDIGITS using the
' shared SJ slot before writing seven cells. MJ is consumed as it is parsed, and MJ1, L, SJ and
' KEYWORD are shared with the rest of the form, so MJ and NN must be set before the call.
Partial Public Class INMAT
    Inherits System.Windows.Forms.Form

    Private Sub COMBOLEAVEX()
        On Error GoTo ERROR1
        ' Only codes starting with B or P are handled, and any other text returns with MJ and the
        ' grid untouched. An empty MJ makes Substring throw, which jumps to ERROR1.
        If MJ.Substring(0, 1) <> "B" And MJ.Substring(0, 1) <> "P" Then Exit Sub

        ' These are declared without types, so they are Object, and each string field is converted
        ' to a number at run time when it is divided.
        Dim AA, KT, YT2, DY, YD, XX, MX, AA1, XT2, DD2, CX, DD, BD, NC, LL, DY2, BB, BT, AJ3

        Dim S, MJ2
        S = MJ.Substring(0, 2)
        LL = Len(MJ)
        MJ = MJ.Substring(2, LL - 2)
        LL = Len(MJ)
        ' Fields are cut off the front of MJ one at a time. For BX100*50*5*5, AA1 becomes 10 and
        ' MJ becomes 50*5*5. A field that is not numeric fails the division and jumps to ERROR1.
        L = InStr(MJ, "*")
        AA1 = MJ.Substring(0, L - 1) / 10
        MJ = MJ.Substring(L, LL - L)
        ' PP carries only two fields, so these three further fields are read just for B codes. In
        ' the example they give KT=5, BB=0.5 and MX=0.5.
        If S <> "PP" Then
            LL = Len(MJ)
            L = InStr(MJ, "*")
            KT = MJ.Substring(0, L - 1) / 10
            MJ = MJ.Substring(L, LL - L)
            LL = Len(MJ)
            L = InStr(MJ, "*")
            BB = MJ.Substring(0, L - 1) / 10
            MJ = MJ.Substring(L, LL - L)
            LL = Len(MJ)
            L = InStr(MJ, "*")
            If L = 0 Then
                MX = MJ / 10
            Else
                MX = MJ.Substring(0, L - 1) / 10
            End If
            ' When a star follows MX, MJ1 keeps that star and the next character, so a trailing *0
            ' later zeroes the stiffness values.
            If L > 0 Then MJ1 = MJ.Substring(L - 1, 2)
        End If
        If S = "BT" Then
            XT2 = (AA1 - MX)
            YT2 = (KT - BB)
            AA = (AA1 * KT) - (XT2 * YT2)
            YD = ((BB * AA1 ^ 2) + (2 * YT2 * MX * AA1) - (YT2 * MX ^ 2)) / (2 * (YT2 * MX + BB * AA1))
            XX = ((YT2 * MX ^ 2) + (BB * AA1 ^ 2)) / (2 * (YT2 * MX + BB * AA1))
            BD = ((KT * XX ^ 3) - (YT2 * (XX - MX) ^ 3) + (BB * YD ^ 3)) / 3
            BT = BD / YD
            YD = KT / 2
            NC = ((MX * KT ^ 3) + (XT2 * BB ^ 3)) / 12
            CX = ((KT * MX ^ 3) + (XT2 * BB ^ 3)) / 3
            AJ3 = NC / YD
            ' DD is the square root of the smaller of NC and BD divided by the area, so it follows
            ' the weaker axis. Each block below uses the same choice.
            If NC < BD Then
                DD = Math.Sqrt(NC / AA)
            Else
                DD = Math.Sqrt(BD / AA)
            End If


        End If

        If S = "BL" Then
            XT2 = (AA1 - MX)
            YT2 = (KT - BB)
            AA = (AA1 * KT) - (XT2 * YT2)
            YD = ((BB * AA1 ^ 2) + (2 * YT2 * MX * AA1) - (YT2 * MX ^ 2)) / (2 * (YT2 * MX + BB * AA1))
            XX = ((YT2 * MX ^ 2) + (BB * AA1 ^ 2)) / (2 * (YT2 * MX + BB * AA1))
            BD = ((KT * XX ^ 3) - (YT2 * (XX - MX) ^ 3) + (BB * YD ^ 3)) / 3
            BT = BD / YD

            YD = ((MX * KT ^ 2) + (2 * XT2 * BB * KT) - (XT2 * BB ^ 2)) / (2 * (XT2 * BB + MX * KT))
            XX = ((XT2 * BB ^ 2) + (MX * KT ^ 2)) / (2 * (XT2 * BB + MX * KT))
            NC = ((AA1 * XX ^ 3) - (XT2 * (XX - BB) ^ 3) + (MX * YD ^ 3)) / 3
            CX = ((KT * MX ^ 3) + (XT2 * BB ^ 3)) / 3
            AJ3 = NC / YD
            If NC < BD Then
                DD = Math.Sqrt(NC / AA)
            Else
                DD = Math.Sqrt(BD / AA)
            End If


            DD = DD / 1.56

        End If
        If S = "BC" Then
            XT2 = (AA1 - 2 * MX)
            YT2 = (KT - BB)
            AA = (AA1 * KT) - (XT2 * YT2)
            BD = ((KT * AA1 ^ 3) - (YT2 * XT2 ^ 3)) / 12

            YD = ((2 * MX * KT ^ 2) + (2 * XT2 * BB * KT) - (XT2 * BB ^ 2)) / (2 * (XT2 * BB + 2 * MX * KT))

            XX = ((XT2 * BB ^ 2) + (2 * MX * KT ^ 2)) / (2 * (XT2 * BB + 2 * MX * KT))
            NC = ((AA1 * XX ^ 3) - (XT2 * (XX - BB) ^ 3) + (2 * MX * YD ^ 3)) / 3
            CX = ((2 * KT * MX ^ 3) + (XT2 * BB ^ 3)) / 3
            BT = BD / (AA1 / 2)
            AJ3 = NC / YD
            If NC < BD Then
                DD = Math.Sqrt(NC / AA)
            Else
                DD = Math.Sqrt(BD / AA)
            End If

        End If
        If S = "BH" Then
            XT2 = (AA1 - 2 * MX)
            YT2 = (KT - BB)

            AA = (AA1 * KT) - (XT2 * YT2)

            BD = ((KT * AA1 ^ 3) - (YT2 * XT2 ^ 3)) / 12
            NC = ((2 * MX * KT ^ 3) + (XT2 * BB ^ 3)) / 12
            CX = ((2 * KT * MX ^ 3) + (XT2 * BB ^ 3)) / 3
            BT = BD / (AA1 / 2)
            AJ3 = NC / (KT / 2)
            If NC < BD Then
                DD = Math.Sqrt(NC / AA)
            Else
                DD = Math.Sqrt(BD / AA)
            End If


        End If

        ' In the example, XT2=9, YT2=4 and AA=10*5-9*4=14, the outer rectangle less the inner one.
        ' BD comes to (5*1000-4*729)/12, about 173.67.
        If S = "BX" Then
            XT2 = (AA1 - 2 * MX)
            YT2 = (KT - 2 * BB)
            AA = (AA1 * KT) - (XT2 * YT2)
            BD = ((KT * AA1 ^ 3) - (YT2 * XT2 ^ 3)) / 12
            NC = ((AA1 * KT ^ 3) - (XT2 * YT2 ^ 3)) / 12
            CX = (2 * BB * MX * (KT - BB) ^ 2 * (AA1 - MX) ^ 2) / ((KT * BB) + (AA1 * MX) - BB ^ 2 - MX ^ 2)

            BT = BD / (AA1 / 2)
            AJ3 = NC / (KT / 2)
            If NC < BD Then
                DD = Math.Sqrt(NC / AA)
            Else
                DD = Math.Sqrt(BD / AA)
            End If


        End If

        If S = "BS" Then
            ' Steps past the MX field, so MJ2 is read from the fifth.
            If L > 0 Then MJ = MJ.Substring(L, LL - L)
            LL = Len(MJ)
            L = InStr(MJ, "*")
            If L = 0 Then
                MJ2 = MJ / 10
            Else
                MJ2 = MJ.Substring(0, L - 1) / 10
            End If
            If L > 0 Then MJ1 = MJ.Substring(L - 1, 2)
            XT2 = (AA1 - 2 * MX)
            YT2 = (KT - 2 * BB)
            AA = (AA1 * KT) - (XT2 * YT2)
            BD = ((KT * AA1 ^ 3) - (YT2 * XT2 ^ 3)) / 12
            ' YD offsets each BB-thick part from mid-depth, and NC adds the 2*XT2*BB*YD^2 term for
            ' those parts.
            YD = KT / 2 - MJ2 - BB / 2
            NC = ((2 * MX * KT ^ 3 + 2 * XT2 * BB ^ 3) / 12) + (2 * XT2 * BB * (YD ^ 2))
            DY = KT - 2 * MJ2
            CX = (2 * BB * MX * (DY - BB) ^ 2 * (AA1 - MX) ^ 2) / ((DY * BB) + (AA1 * MX) - BB ^ 2 - MX ^ 2)

            BT = BD / (AA1 / 2)
            AJ3 = NC / (KT / 2)
            If NC < BD Then
                DD = Math.Sqrt(NC / AA)
            Else
                DD = Math.Sqrt(BD / AA)
            End If


        End If
        ' PP reads its second field as a wall thickness. PP1000*50 gives DY2=100 and
        ' DD2=100-2*5=90. NC and BD are equal because the ring is the same about both axes.
        If S = "PP" Then
            LL = Len(MJ)
            L = InStr(MJ, "*")
            If L = 0 Then
                MJ2 = MJ / 10
            Else
                MJ2 = MJ.Substring(0, L - 1) / 10
            End If
            If L > 0 Then MJ1 = MJ.Substring(L - 1, 2)
            DY2 = AA1
            DD2 = DY2 - 2 * MJ2
            AA = ((DY2 ^ 2 - DD2 ^ 2) * PAI) / 4
            BD = (DY2 ^ 4 - DD2 ^ 4) * PAI / 64
            NC = BD
            CX = BD * 2
            BT = BD / (DY2 / 2)
            AJ3 = BT
            DD = Math.Sqrt(NC / AA)
        End If
        ' SJ is the single in/out slot for FIVEDIGITS, so each value is loaded and read back before
        ' the next one.
        SJ = AA
        FIVEDIGITS()
        AA = SJ
        SJ = BD
        FIVEDIGITS()
        BD = SJ
        SJ = NC
        FIVEDIGITS()
        NC = SJ
        SJ = CX
        FIVEDIGITS()
        CX = SJ
        SJ = BT
        FIVEDIGITS()
        BT = SJ
        SJ = AJ3
        FIVEDIGITS()
        AJ3 = SJ
        SJ = DD
        FIVEDIGITS()
        DD = SJ
        ' The zeroing happens after rounding. AA and DD are always kept.
        If MJ1 = "*0" Then
            BD = 0
            NC = 0
            CX = 0
            BT = 0
            AJ3 = 0
        End If
        ' MJ1 is cleared so that a *0 flag from this call cannot carry into the next one.
        MJ1 = ""

        datain(NN, 1).Text = AA
        datain(NN, 7).Text = DD
        datain(NN, 2).Text = BD
        datain(NN, 3).Text = NC
        datain(NN, 4).Text = CX
        datain(NN, 5).Text = BT
        datain(NN, 6).Text = AJ3


        Exit Sub



ERROR1:

        ' A runtime error, including bad input, shows a cancel message and sets KEYWORD to 1.
        ' Because the grid writes come last, an error during parsing or calculation leaves the row
        ' unwritten.
        MsgBox("キャンセルします", MsgBoxStyle.Critical, "注意：エラーです")
        KEYWORD = 1
        Exit Sub
    End Sub

    End Class
