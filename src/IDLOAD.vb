''' <summary>
''' Runs as soon as the form loads: it asks for a MARION input file, reads the whole file into
''' shared global arrays and counters, then closes itself. The handler takes the folder and bare
''' file name from the chosen path and forces the title to match the file name. It then reads a
''' header of counts, sizes every array from those counts, and fills nodes, elements, boundaries,
''' forces, loads and materials in that fixed order. Cancelling the dialog, or a read error, closes
''' the form before it finishes.
''' </summary>
Public Class IDLOAD

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後の初期化処理を追加します。

    End Sub

    Private Sub IDLOAD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim M
        Dim OFDialog1 As New OpenFileDialog() '読み込み用ダイアログボックス

        OFDialog1.Title = "MARION  ﾃﾞｰﾀﾌｧｲﾙ の読み込み"
        OFDialog1.Filter = _
            "MARION200X入力ﾌｧｲﾙ (*.MRX)|*.MRX|MARION2000入力ﾌｧｲﾙ (*.MRX)|*.MRX|MARION-V1･MARION-DOS版入力ﾌｧｲﾙ (*.MRN)|*.MRN|すべてのﾌｧｲﾙ (*.*)|*.*"

        ' The dialog opens at the folder held in DR0, which is later replaced by the chosen file's
        ' folder, so the next load starts there.
        OFDialog1.InitialDirectory = DR0  '起動時フォルダー
        If OFDialog1.ShowDialog() = _
            DialogResult.Cancel Then
            Me.Close()
        Else
            KEYWORD = 0
            FL0 = OFDialog1.FileName   'ファイル読み込み
            ' Drops the last four characters, which are the extension such as ".MRX", so DRX is
            ' the full path without its extension.
            LL = FL0.Length - 4
            DRX = FL0.Substring(0, LL)
            MJ = DRX

            ' Strips everything up to each "\" or "/", so MJ ends as the bare file name and M as
            ' its length. For C:\A\B.MRX, DRX is C:\A\B, MJ is B and DR0 is C:\A\.
            L = 1
            Do While L > 0
                M = Len(MJ)
                L = InStr(MJ.Replace("/", "\"), "\")
                MJ = MJ.Substring(MJ.Length - (M - L))
            Loop
            DR0 = DRX.Substring(0, (LL - M))
            DR1 = DR0
            ' A file that cannot be read to the end goes to ERX, which closes it.
            On Error GoTo ERX
            FileOpen(1, FL0, OpenMode.Input)
            MARIAN = 0
            TITLEX = LineInput(1)

            ' The first line of the file is the title; if it differs from the bare file name, the
            ' user is told and the file name is used instead.
            If TITLEX <> MJ Then
                MsgBox("TITLEをﾌｧｲﾙ名と同名に変更します。" + vbCrLf + "TITLE= " + TITLEX + "→" + MJ)
                TITLEX = MJ
            End If

            ' The ten header values must appear in exactly this order, because each count sizes
            ' the arrays below.
            Input(1, JIGEN)
            Input(1, NPOIN)
            Input(1, NELEM)
            Input(1, NBOUN)
            Input(1, NFORC)
            Input(1, NLOAD)
            Input(1, NMATS)
            Input(1, MCUTN)
            Input(1, GRAVI)
            Input(1, HGRAV)
            ' ReDim gives indices 0 to N and clears earlier contents; the loops fill from 1, so
            ' row 0 stays unused.
            ReDim COORD(NPOIN, 3)
            ReDim LNODS(NELEM, 2)
            ReDim LMATS(NELEM)
            ReDim YCODL(NELEM)
            ReDim YCODP(NELEM, 3)
            ReDim CUTLE(NELEM)
            ReDim NCUTP(NELEM)
            ReDim LCODE(NELEM, 12)
            ReDim BUZAIL(NELEM)
            ReDim WGRAV(NELEM)          ' 0917 重力荷重計算依頼
            ReDim ZAKTL(NELEM)          ' //////////FORTRAN108 ////////
            ReDim LBOUN(NBOUN)
            ReDim FIXED(NBOUN)
            ReDim VFIXD(NBOUN, NDOFS)
            ReDim LFORC(NFORC)
            ReDim FORCE(NFORC, NDOFS)
            ReDim LLOAD(NLOAD)
            ReDim VLOAD(NLOAD, 4)
            ' PROPS is sized with the NPROP value on entry, and VFIXD and FORCE use NDOFS, which
            ' this form never sets.
            ReDim PROPS(NMATS, NPROP)
            ReDim HLOAD(NLOAD, 2)
            ReDim MATER(NMATS)
            NTDOF = NPOIN * NDOFS    ' //////////FORTRAN108 ////////
            NEDOF = NNODP * NDOFS    ' //////////FORTRAN108 ////////
            For I = 1 To NPOIN
                ' Each node record starts with a number that is read and thrown away; rows are
                ' placed in file order.
                Input(1, K)
                For J = 1 To 3
                    Input(1, COORD(I, J))
                Next J
            Next I
            For I = 1 To NELEM
                Input(1, K)
                Input(1, LNODS(I, 1))
                Input(1, LNODS(I, 2))
                Input(1, LMATS(I))
                Input(1, YCODL(I))
                For J = 1 To 3
                    Input(1, YCODP(I, J))
                Next J
                Input(1, CUTLE(I))
                Input(1, NCUTP(I))
                For J = 1 To 12
                    Input(1, LCODE(I, J))
                Next J
                Input(1, WGRAV(I))
                Input(1, ZAKTL(I))
            Next I
            For I = 1 To NBOUN
                Input(1, LBOUN(I))
                Input(1, FIXED(I))
                For J = 1 To NDOFS
                    Input(1, VFIXD(I, J))
                Next J
            Next I
            For I = 1 To NFORC
                Input(1, LFORC(I))
                For J = 1 To NDOFS
                    Input(1, FORCE(I, J))
                Next J
            Next I
            For I = 1 To NLOAD
                Input(1, LLOAD(I))
                For J = 1 To 4
                    Input(1, VLOAD(I, J))
                Next J
                Input(1, HLOAD(I, 1))
                Input(1, HLOAD(I, 2))
            Next I
            For I = 1 To NMATS
                Input(1, N)
                ' An .MRX file, matched in any case, has a material field and 13 properties per
                ' material; any other extension has 12 properties and leaves MATER unset.
                If UCase(FL0.Substring(FL0.Length - 3)) = "MRX" Then
                    Input(1, MATER(I))
                    NPROP = 13
                Else
                    NPROP = 12
                End If
                For J = 1 To NPROP
                    Input(1, PROPS(I, J))
                Next J
            Next I
            ' NPROP goes back to 13, so the next load sizes PROPS for the wider .MRX layout.
            NPROP = 13
            FileClose(1)
            Me.Close()
        End If
        Exit Sub
ERX:
        ' Any read failure lands here, and file channel 1 is closed before the form closes.
        MsgBox("IDLOAD-キャンセルします！")
        FileClose(1)
        Me.Close()
    End Sub

End Class
