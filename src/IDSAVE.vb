''' <summary>
''' Writes the current model, held in shared counts and arrays, to a text data file when the form
''' loads, then shows the TXTOUT dialog and closes the form. KEYWORD picks the target: 1 writes
''' BACKUP.MRX, 8 and 9 with FL0 set reuse FL0, and any other value asks through a save dialog that
''' also updates FL0, DR0 and DR1. Records follow a fixed order: title line, a header of counts and
''' settings, then node, element, boundary, force, load and material records. The element and
''' material layout changes with whether FL0 ends in MRX.
''' </summary>
Public Class IDSAVE

    Private Sub IDSAVE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ML, OutFileName
        Dim f1 As New SaveFileDialog()
        Dim txt200X As TXTOUT
        OutFileName = "BACKUP.MRX"
        '新規ファイル
        If KEYWORD = 1 Then '新規、TITLEは保存
            FileOpen(1, OutFileName, OpenMode.Output)
        Else
            If KEYWORD = 8 Then 'ID変換
            Else '既存データファイルの修正
                ' With mode 9 and a file name already in FL0, the dialog is skipped and that file
                ' is overwritten.
                If KEYWORD = 9 And FL0 <> "" Then GoTo name0 'mainで取得済み、そのまま書き込む
                f1.Title = "MARION  ﾃﾞｰﾀﾌｧｲﾙ の保存"
                f1.Filter = "MARION200X保存ﾌｧｲﾙ (*.MRX)|*.MRX|MARION2000保存ﾌｧｲ" & _
                 "ﾙ (*.MRX)|*.MRX|MARION-V1･MARION-DOS版保存ﾌｧｲﾙ (*.MR" & _
                 "N)|*.MRN"
                ' The dialog opens in the last-used folder DR0 and proposes TITLEX as the name.
                f1.InitialDirectory = DR0
                f1.FileName = TITLEX & ".MRX"
                If f1.ShowDialog() = DialogResult.Cancel Then
                    Me.Close()
                    Return
                End If
                ' From here on, any runtime error, including one during the writes below, jumps to
                ' name1, which closes file 1 and the form. The BACKUP.MRX path never sets this
                ' handler.
                On Error GoTo name1
                FL0 = f1.FileName()
                ' Dropping four characters removes the ".MRX" or ".MRN" extension, so DRX is the
                ' full path without it.
                LL = Len(FL0) - 4
                DRX = FL0.Substring(0, LL)
                MJ = DRX
                L = 1
                ' Strips one folder per pass up to each "\" or "/"; afterwards MJ is the bare name and
                ' ML its length. Example: "C:\A\B.MRX" gives DRX "C:\A\B", MJ "B", ML 1 and DR0
                ' "C:\A\" with its trailing backslash.
                While L > 0
                    ML = Len(MJ)
                    L = InStr(MJ.Replace("/", "\"), "\")
                    MJ = MJ.Substring(MJ.Length - (ML - L))
                End While
                DR0 = DRX.Substring(0, LL - ML)
                DR1 = DR0
            End If
name0:
            ' OpenMode.Output truncates an existing file, so the previous contents are lost even
            ' if writing later fails.
            FileOpen(1, FL0, OpenMode.Output)
        End If
        ' Reset so that a later load of this form does not repeat the same mode.
        KEYWORD = 0
        '
        If MCUTN = 0 Then MCUTN = 2
        If HGRAV = 0 Then HGRAV = -3
        '
        PrintLine(1, TITLEX)
        Print(1, JIGEN)
        Print(1, NPOIN)
        Print(1, NELEM)
        Print(1, NBOUN)
        Print(1, NFORC)
        Print(1, NLOAD)
        Print(1, NMATS)
        Print(1, MCUTN)
        Print(1, GRAVI)
        PrintLine(1, HGRAV)
        For I = 1 To NPOIN
            Print(1, I)
            For J = 1 To 3
                Print(1, COORD(I, J))
            Next J
            PrintLine(1, SPC(0))
        Next I
        For I = 1 To NELEM
            Print(1, I)
            Print(1, LNODS(I, 1))
            Print(1, LNODS(I, 2))
            Print(1, LMATS(I))
            ' A blank direction defaults to "Y", so the code below computes axis 2.
            If YCODL(I) = "" Then YCODL(I) = "Y"
            Print(1, YCODL(I)) : Print(1, ",")
            If YCODL(I) <> "W" Then
                ' "X", "Y" and "Z" become 1, 2 and 3, so a 1 is written in that axis column and 0
                ' in the other two. "W" writes its own three YCODP values instead. IDLOAD reads
                ' these three values in every file, BACKUP.MRX included.
                J = Asc(YCODL(I)) - 87
                For K = 1 To 3
                    Dim M As Object = 0
                    If K = J Then M = 1
                    Print(1, M)
                Next K
            Else
                For K = 1 To 3
                    Print(1, YCODP(I, K))
                Next K
            End If
            ' Zero cut counts are stored as 2, matching the MCUTN default.
            If NCUTP(I) = 0 Then NCUTP(I) = 2
            Print(1, CUTLE(I))
            Print(1, NCUTP(I))
            For J = 1 To 12
                Print(1, LCODE(I, J))
            Next J
            If FL0 = "" Then
                Print(1, WGRAV(I))
                PrintLine(1, ZAKTL(I))
            Else
                Print(1, WGRAV(I))
                PrintLine(1, ZAKTL(I))
            End If
        Next I
        For I = 1 To NBOUN
            Print(1, LBOUN(I))
            Print(1, FIXED(I))
            For J = 1 To NDOFS
                Print(1, VFIXD(I, J))
            Next J
            PrintLine(1, SPC(0))
        Next I
        If NFORC > 0 Then
            For I = 1 To NFORC
                Print(1, LFORC(I))
                For J = 1 To NDOFS
                    Print(1, FORCE(I, J))
                Next J
                PrintLine(1, SPC(0))
            Next I
        End If
        If NLOAD > 0 Then
            For I = 1 To NLOAD
                Print(1, LLOAD(I))
                For J = 1 To 4
                    Print(1, VLOAD(I, J))
                Next J
                Print(1, HLOAD(I, 1))
                PrintLine(1, HLOAD(I, 2))
            Next I
        End If
        For I = 1 To NMATS
            ' A blank material name is written as "-".
            If MATER(I) = "" Then MATER(I) = "-"
            Print(1, I) '新規保存では、PROPSをMATERに置き換えては困る
            ' The material name line is written only for a new file or an MRX target. An MRN file
            ' gets the number and properties alone.
            If FL0 = "" Then '新規作成の場合は直前のモデルにならう
                PrintLine(1, MATER(I))
            ElseIf UCase(FL0.Substring(FL0.Length - 3)) = "MRX" Then
                PrintLine(1, MATER(I))
            End If
            For J = 1 To NPROP
                ' An MRN file holds 12 properties (as IDLOAD reads it), so the 13th is left out.
                If J = 13 And FL0 <> "" And UCase(Strings.Right(FL0, 3)) <> "MRX" Then Exit For
                Print(1, PROPS(I, J))
            Next J
            PrintLine(1, SPC(0))
        Next I
        FileClose(1)
        '******************* 格納終了 **********************des********************
        KEYWORDT = 3
        txt200X = New TXTOUT
        txt200X.ShowDialog()
        txt200X.Dispose()
        KEYWORDT = 0
        Me.Close()
        ' Leaves before name1 so a successful save shows no cancel message.
        Exit Sub
name1:
        MsgBox("IDSAVE-キャンセルします！")
        FileClose(1)
        Me.Close()
    End Sub

End Class
