Partial Class MAINMENU
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CMDF0 As System.Windows.Forms.Button
    Friend WithEvents CMDE0 As System.Windows.Forms.Button
    Friend WithEvents CMDE1 As System.Windows.Forms.Button
    Friend WithEvents CMDE2 As System.Windows.Forms.Button
    Friend WithEvents CMDE3 As System.Windows.Forms.Button
    Friend WithEvents CMDE4 As System.Windows.Forms.Button
    Friend WithEvents CMDE5 As System.Windows.Forms.Button
    Friend WithEvents CMDE6 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CMDF2 As System.Windows.Forms.Button
    Friend WithEvents CMDF1 As System.Windows.Forms.Button
    Friend WithEvents CMDP0 As System.Windows.Forms.Button
    Friend WithEvents CMDF4 As System.Windows.Forms.Button
    Friend WithEvents CMDW1 As System.Windows.Forms.Button
    Friend WithEvents CMDR1 As System.Windows.Forms.Button
    Friend WithEvents CMDF8 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CMDOPS As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DXF01 As System.Windows.Forms.Button
    Friend WithEvents DXF02 As System.Windows.Forms.Button
    Friend WithEvents CMDKY As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CMDKYPR As System.Windows.Forms.Button
    '注: 以下のプロシージャはWindows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MAINMENU))
        Me.CMDF0 = New System.Windows.Forms.Button
        Me.CMDF2 = New System.Windows.Forms.Button
        Me.CMDF1 = New System.Windows.Forms.Button
        Me.CMDP0 = New System.Windows.Forms.Button
        Me.CMDF4 = New System.Windows.Forms.Button
        Me.CMDW1 = New System.Windows.Forms.Button
        Me.CMDR1 = New System.Windows.Forms.Button
        Me.CMDE0 = New System.Windows.Forms.Button
        Me.CMDE1 = New System.Windows.Forms.Button
        Me.CMDE2 = New System.Windows.Forms.Button
        Me.CMDE3 = New System.Windows.Forms.Button
        Me.CMDE4 = New System.Windows.Forms.Button
        Me.CMDE5 = New System.Windows.Forms.Button
        Me.CMDE6 = New System.Windows.Forms.Button
        Me.CMDF8 = New System.Windows.Forms.Button
        Me.CMDOPS = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.DXF01 = New System.Windows.Forms.Button
        Me.DXF02 = New System.Windows.Forms.Button
        Me.CMDKY = New System.Windows.Forms.Button
        Me.CMDKYPR = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'CMDF0
        '
        Me.CMDF0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CMDF0.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMDF0.Image = CType(resources.GetObject("CMDF0.Image"), System.Drawing.Image)
        Me.CMDF0.Location = New System.Drawing.Point(0, 0)
        Me.CMDF0.Name = "CMDF0"
        Me.CMDF0.Size = New System.Drawing.Size(64, 64)
        Me.CMDF0.TabIndex = 0
        Me.CMDF0.Text = "新規作成"
        Me.CMDF0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CMDF0.UseVisualStyleBackColor = False
        '
        'CMDF2
        '
        Me.CMDF2.Enabled = False
        Me.CMDF2.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMDF2.Image = CType(resources.GetObject("CMDF2.Image"), System.Drawing.Image)
        Me.CMDF2.Location = New System.Drawing.Point(136, 0)
        Me.CMDF2.Name = "CMDF2"
        Me.CMDF2.Size = New System.Drawing.Size(64, 64)
        Me.CMDF2.TabIndex = 22
        Me.CMDF2.Text = "保　存"
        Me.CMDF2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CMDF1
        '
        Me.CMDF1.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMDF1.Image = CType(resources.GetObject("CMDF1.Image"), System.Drawing.Image)
        Me.CMDF1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CMDF1.Location = New System.Drawing.Point(72, 0)
        Me.CMDF1.Name = "CMDF1"
        Me.CMDF1.Size = New System.Drawing.Size(64, 64)
        Me.CMDF1.TabIndex = 21
        Me.CMDF1.Text = "入力ﾌｧｲﾙを開く"
        Me.CMDF1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CMDP0
        '
        Me.CMDP0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CMDP0.Enabled = False
        Me.CMDP0.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMDP0.Location = New System.Drawing.Point(408, 0)
        Me.CMDP0.Name = "CMDP0"
        Me.CMDP0.Size = New System.Drawing.Size(64, 64)
        Me.CMDP0.TabIndex = 24
        Me.CMDP0.Text = "ﾃﾞｰﾀの表示・印刷"
        Me.CMDP0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CMDP0.UseVisualStyleBackColor = False
        '
        'CMDF4
        '
        Me.CMDF4.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMDF4.Image = CType(resources.GetObject("CMDF4.Image"), System.Drawing.Image)
        Me.CMDF4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CMDF4.Location = New System.Drawing.Point(200, 0)
        Me.CMDF4.Name = "CMDF4"
        Me.CMDF4.Size = New System.Drawing.Size(64, 64)
        Me.CMDF4.TabIndex = 23
        Me.CMDF4.Text = "計算済ﾌｧｲﾙを開く"
        Me.CMDF4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CMDW1
        '
        Me.CMDW1.Enabled = False
        Me.CMDW1.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMDW1.Image = CType(resources.GetObject("CMDW1.Image"), System.Drawing.Image)
        Me.CMDW1.Location = New System.Drawing.Point(272, 0)
        Me.CMDW1.Name = "CMDW1"
        Me.CMDW1.Size = New System.Drawing.Size(64, 64)
        Me.CMDW1.TabIndex = 25
        Me.CMDW1.Text = "図　形"
        Me.CMDW1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CMDR1
        '
        Me.CMDR1.Enabled = False
        Me.CMDR1.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMDR1.Image = CType(resources.GetObject("CMDR1.Image"), System.Drawing.Image)
        Me.CMDR1.Location = New System.Drawing.Point(336, 0)
        Me.CMDR1.Name = "CMDR1"
        Me.CMDR1.Size = New System.Drawing.Size(64, 64)
        Me.CMDR1.TabIndex = 26
        Me.CMDR1.Text = "計算実行"
        Me.CMDR1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CMDE0
        '
        Me.CMDE0.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMDE0.Image = CType(resources.GetObject("CMDE0.Image"), System.Drawing.Image)
        Me.CMDE0.Location = New System.Drawing.Point(0, 72)
        Me.CMDE0.Name = "CMDE0"
        Me.CMDE0.Size = New System.Drawing.Size(64, 64)
        Me.CMDE0.TabIndex = 11
        Me.CMDE0.Text = "基本設定"
        Me.CMDE0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CMDE1
        '
        Me.CMDE1.Enabled = False
        Me.CMDE1.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMDE1.Image = CType(resources.GetObject("CMDE1.Image"), System.Drawing.Image)
        Me.CMDE1.Location = New System.Drawing.Point(0, 136)
        Me.CMDE1.Name = "CMDE1"
        Me.CMDE1.Size = New System.Drawing.Size(64, 64)
        Me.CMDE1.TabIndex = 12
        Me.CMDE1.Text = "節点座標"
        Me.CMDE1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CMDE2
        '
        Me.CMDE2.Enabled = False
        Me.CMDE2.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMDE2.Image = CType(resources.GetObject("CMDE2.Image"), System.Drawing.Image)
        Me.CMDE2.Location = New System.Drawing.Point(0, 200)
        Me.CMDE2.Name = "CMDE2"
        Me.CMDE2.Size = New System.Drawing.Size(64, 64)
        Me.CMDE2.TabIndex = 13
        Me.CMDE2.Text = "部材構成"
        Me.CMDE2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CMDE3
        '
        Me.CMDE3.Enabled = False
        Me.CMDE3.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMDE3.Image = CType(resources.GetObject("CMDE3.Image"), System.Drawing.Image)
        Me.CMDE3.Location = New System.Drawing.Point(0, 264)
        Me.CMDE3.Name = "CMDE3"
        Me.CMDE3.Size = New System.Drawing.Size(64, 64)
        Me.CMDE3.TabIndex = 14
        Me.CMDE3.Text = "境界節点"
        Me.CMDE3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CMDE4
        '
        Me.CMDE4.Enabled = False
        Me.CMDE4.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMDE4.Image = CType(resources.GetObject("CMDE4.Image"), System.Drawing.Image)
        Me.CMDE4.Location = New System.Drawing.Point(0, 328)
        Me.CMDE4.Name = "CMDE4"
        Me.CMDE4.Size = New System.Drawing.Size(64, 64)
        Me.CMDE4.TabIndex = 15
        Me.CMDE4.Text = "節点荷重"
        Me.CMDE4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CMDE5
        '
        Me.CMDE5.Enabled = False
        Me.CMDE5.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMDE5.Image = CType(resources.GetObject("CMDE5.Image"), System.Drawing.Image)
        Me.CMDE5.Location = New System.Drawing.Point(0, 392)
        Me.CMDE5.Name = "CMDE5"
        Me.CMDE5.Size = New System.Drawing.Size(64, 64)
        Me.CMDE5.TabIndex = 16
        Me.CMDE5.Text = "分布荷重"
        Me.CMDE5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CMDE6
        '
        Me.CMDE6.Enabled = False
        Me.CMDE6.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMDE6.Image = CType(resources.GetObject("CMDE6.Image"), System.Drawing.Image)
        Me.CMDE6.Location = New System.Drawing.Point(0, 456)
        Me.CMDE6.Name = "CMDE6"
        Me.CMDE6.Size = New System.Drawing.Size(64, 64)
        Me.CMDE6.TabIndex = 17
        Me.CMDE6.Text = "材料特性"
        Me.CMDE6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CMDF8
        '
        Me.CMDF8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CMDF8.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMDF8.Image = CType(resources.GetObject("CMDF8.Image"), System.Drawing.Image)
        Me.CMDF8.Location = New System.Drawing.Point(0, 528)
        Me.CMDF8.Name = "CMDF8"
        Me.CMDF8.Size = New System.Drawing.Size(64, 64)
        Me.CMDF8.TabIndex = 100
        Me.CMDF8.Text = "終　了"
        Me.CMDF8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CMDF8.UseVisualStyleBackColor = False
        '
        'CMDOPS
        '
        Me.CMDOPS.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CMDOPS.Enabled = False
        Me.CMDOPS.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMDOPS.Image = CType(resources.GetObject("CMDOPS.Image"), System.Drawing.Image)
        Me.CMDOPS.Location = New System.Drawing.Point(72, 528)
        Me.CMDOPS.Name = "CMDOPS"
        Me.CMDOPS.Size = New System.Drawing.Size(72, 64)
        Me.CMDOPS.TabIndex = 16
        Me.CMDOPS.Text = "ｵﾌﾟｼｮﾝ"
        Me.CMDOPS.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CMDOPS.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(138, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(232, 32)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "MARION200X"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(374, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "1986,1998,2005-"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("ＭＳ 明朝", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(384, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 16)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Ver2021.12"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(96, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 16)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "ファイル名"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(104, 136)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(240, 22)
        Me.TextBox1.TabIndex = 101
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 7.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(144, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 10)
        Me.Label4.TabIndex = 102
        Me.Label4.Text = "遥かなる"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(360, 136)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(144, 24)
        Me.Button1.TabIndex = 103
        Me.Button1.Text = "※図形サイズ切替(100/125)"
        '
        'DXF01
        '
        Me.DXF01.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DXF01.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DXF01.Image = CType(resources.GetObject("DXF01.Image"), System.Drawing.Image)
        Me.DXF01.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.DXF01.Location = New System.Drawing.Point(488, 0)
        Me.DXF01.Name = "DXF01"
        Me.DXF01.Size = New System.Drawing.Size(64, 64)
        Me.DXF01.TabIndex = 104
        Me.DXF01.Text = "DXFIN"
        Me.DXF01.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.DXF01.UseVisualStyleBackColor = False
        '
        'DXF02
        '
        Me.DXF02.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DXF02.Enabled = False
        Me.DXF02.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DXF02.Image = CType(resources.GetObject("DXF02.Image"), System.Drawing.Image)
        Me.DXF02.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.DXF02.Location = New System.Drawing.Point(552, 0)
        Me.DXF02.Name = "DXF02"
        Me.DXF02.Size = New System.Drawing.Size(64, 64)
        Me.DXF02.TabIndex = 105
        Me.DXF02.Text = "DXFOUT"
        Me.DXF02.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.DXF02.UseVisualStyleBackColor = False
        '
        'CMDKY
        '
        Me.CMDKY.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CMDKY.Enabled = False
        Me.CMDKY.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMDKY.Image = CType(resources.GetObject("CMDKY.Image"), System.Drawing.Image)
        Me.CMDKY.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CMDKY.Location = New System.Drawing.Point(629, 32)
        Me.CMDKY.Name = "CMDKY"
        Me.CMDKY.Size = New System.Drawing.Size(64, 64)
        Me.CMDKY.TabIndex = 106
        Me.CMDKY.Text = "応力極値選択実行"
        Me.CMDKY.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CMDKY.UseVisualStyleBackColor = False
        '
        'CMDKYPR
        '
        Me.CMDKYPR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CMDKYPR.Enabled = False
        Me.CMDKYPR.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMDKYPR.Image = CType(resources.GetObject("CMDKYPR.Image"), System.Drawing.Image)
        Me.CMDKYPR.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CMDKYPR.Location = New System.Drawing.Point(629, 96)
        Me.CMDKYPR.Name = "CMDKYPR"
        Me.CMDKYPR.Size = New System.Drawing.Size(64, 64)
        Me.CMDKYPR.TabIndex = 107
        Me.CMDKYPR.Text = "応力極値選択結果"
        Me.CMDKYPR.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CMDKYPR.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(622, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 16)
        Me.Label5.TabIndex = 108
        Me.Label5.Text = "【計算済後】"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(504, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 16)
        Me.Label6.TabIndex = 109
        Me.Label6.Text = "【AutoCAD互換】"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(81, 69)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 16)
        Me.Label7.TabIndex = 110
        Me.Label7.Text = "⇒ 実行"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(67, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(18, 49)
        Me.Label8.TabIndex = 111
        Me.Label8.Text = "↓入力"
        '
        'MAINMENU
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(711, 622)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CMDKYPR)
        Me.Controls.Add(Me.CMDKY)
        Me.Controls.Add(Me.DXF02)
        Me.Controls.Add(Me.DXF01)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CMDOPS)
        Me.Controls.Add(Me.CMDF8)
        Me.Controls.Add(Me.CMDE6)
        Me.Controls.Add(Me.CMDE5)
        Me.Controls.Add(Me.CMDE4)
        Me.Controls.Add(Me.CMDE3)
        Me.Controls.Add(Me.CMDE2)
        Me.Controls.Add(Me.CMDE1)
        Me.Controls.Add(Me.CMDE0)
        Me.Controls.Add(Me.CMDR1)
        Me.Controls.Add(Me.CMDW1)
        Me.Controls.Add(Me.CMDF4)
        Me.Controls.Add(Me.CMDP0)
        Me.Controls.Add(Me.CMDF1)
        Me.Controls.Add(Me.CMDF2)
        Me.Controls.Add(Me.CMDF0)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Name = "MAINMENU"
        Me.Text = "MARION200X-MAIN･MENU"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
