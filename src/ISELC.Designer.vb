<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ISELC
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox209 = New System.Windows.Forms.TextBox()
        Me.TextBox109 = New System.Windows.Forms.TextBox()
        Me.TextBox509 = New System.Windows.Forms.TextBox()
        Me.TextBox409 = New System.Windows.Forms.TextBox()
        Me.TextBox309 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox208 = New System.Windows.Forms.TextBox()
        Me.TextBox108 = New System.Windows.Forms.TextBox()
        Me.TextBox508 = New System.Windows.Forms.TextBox()
        Me.TextBox408 = New System.Windows.Forms.TextBox()
        Me.TextBox308 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox207 = New System.Windows.Forms.TextBox()
        Me.TextBox107 = New System.Windows.Forms.TextBox()
        Me.TextBox507 = New System.Windows.Forms.TextBox()
        Me.TextBox407 = New System.Windows.Forms.TextBox()
        Me.TextBox307 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox205 = New System.Windows.Forms.TextBox()
        Me.TextBox105 = New System.Windows.Forms.TextBox()
        Me.TextBox505 = New System.Windows.Forms.TextBox()
        Me.TextBox405 = New System.Windows.Forms.TextBox()
        Me.TextBox305 = New System.Windows.Forms.TextBox()
        Me.TextBox204 = New System.Windows.Forms.TextBox()
        Me.TextBox104 = New System.Windows.Forms.TextBox()
        Me.TextBox504 = New System.Windows.Forms.TextBox()
        Me.TextBox404 = New System.Windows.Forms.TextBox()
        Me.TextBox304 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox203 = New System.Windows.Forms.TextBox()
        Me.TextBox103 = New System.Windows.Forms.TextBox()
        Me.TextBox503 = New System.Windows.Forms.TextBox()
        Me.TextBox403 = New System.Windows.Forms.TextBox()
        Me.TextBox303 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox202 = New System.Windows.Forms.TextBox()
        Me.TextBox102 = New System.Windows.Forms.TextBox()
        Me.TextBox502 = New System.Windows.Forms.TextBox()
        Me.TextBox402 = New System.Windows.Forms.TextBox()
        Me.TextBox302 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox210 = New System.Windows.Forms.TextBox()
        Me.TextBox110 = New System.Windows.Forms.TextBox()
        Me.TextBox510 = New System.Windows.Forms.TextBox()
        Me.TextBox410 = New System.Windows.Forms.TextBox()
        Me.TextBox310 = New System.Windows.Forms.TextBox()
        Me.TextBox206 = New System.Windows.Forms.TextBox()
        Me.TextBox106 = New System.Windows.Forms.TextBox()
        Me.TextBox506 = New System.Windows.Forms.TextBox()
        Me.TextBox406 = New System.Windows.Forms.TextBox()
        Me.TextBox306 = New System.Windows.Forms.TextBox()
        Me.TextBox201 = New System.Windows.Forms.TextBox()
        Me.textbox101 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox501 = New System.Windows.Forms.TextBox()
        Me.TextBox401 = New System.Windows.Forms.TextBox()
        Me.TextBox301 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.TextBox212 = New System.Windows.Forms.TextBox()
        Me.TextBox112 = New System.Windows.Forms.TextBox()
        Me.TextBox512 = New System.Windows.Forms.TextBox()
        Me.TextBox412 = New System.Windows.Forms.TextBox()
        Me.TextBox312 = New System.Windows.Forms.TextBox()
        Me.TextBox211 = New System.Windows.Forms.TextBox()
        Me.TextBox111 = New System.Windows.Forms.TextBox()
        Me.TextBox511 = New System.Windows.Forms.TextBox()
        Me.TextBox411 = New System.Windows.Forms.TextBox()
        Me.TextBox311 = New System.Windows.Forms.TextBox()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TextBox209)
        Me.GroupBox1.Controls.Add(Me.TextBox109)
        Me.GroupBox1.Controls.Add(Me.TextBox509)
        Me.GroupBox1.Controls.Add(Me.TextBox409)
        Me.GroupBox1.Controls.Add(Me.TextBox309)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TextBox208)
        Me.GroupBox1.Controls.Add(Me.TextBox108)
        Me.GroupBox1.Controls.Add(Me.TextBox508)
        Me.GroupBox1.Controls.Add(Me.TextBox408)
        Me.GroupBox1.Controls.Add(Me.TextBox308)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TextBox207)
        Me.GroupBox1.Controls.Add(Me.TextBox107)
        Me.GroupBox1.Controls.Add(Me.TextBox507)
        Me.GroupBox1.Controls.Add(Me.TextBox407)
        Me.GroupBox1.Controls.Add(Me.TextBox307)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TextBox205)
        Me.GroupBox1.Controls.Add(Me.TextBox105)
        Me.GroupBox1.Controls.Add(Me.TextBox505)
        Me.GroupBox1.Controls.Add(Me.TextBox405)
        Me.GroupBox1.Controls.Add(Me.TextBox305)
        Me.GroupBox1.Controls.Add(Me.TextBox204)
        Me.GroupBox1.Controls.Add(Me.TextBox104)
        Me.GroupBox1.Controls.Add(Me.TextBox504)
        Me.GroupBox1.Controls.Add(Me.TextBox404)
        Me.GroupBox1.Controls.Add(Me.TextBox304)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TextBox203)
        Me.GroupBox1.Controls.Add(Me.TextBox103)
        Me.GroupBox1.Controls.Add(Me.TextBox503)
        Me.GroupBox1.Controls.Add(Me.TextBox403)
        Me.GroupBox1.Controls.Add(Me.TextBox303)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TextBox202)
        Me.GroupBox1.Controls.Add(Me.TextBox102)
        Me.GroupBox1.Controls.Add(Me.TextBox502)
        Me.GroupBox1.Controls.Add(Me.TextBox402)
        Me.GroupBox1.Controls.Add(Me.TextBox302)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextBox210)
        Me.GroupBox1.Controls.Add(Me.TextBox110)
        Me.GroupBox1.Controls.Add(Me.TextBox510)
        Me.GroupBox1.Controls.Add(Me.TextBox410)
        Me.GroupBox1.Controls.Add(Me.TextBox310)
        Me.GroupBox1.Controls.Add(Me.TextBox206)
        Me.GroupBox1.Controls.Add(Me.TextBox106)
        Me.GroupBox1.Controls.Add(Me.TextBox506)
        Me.GroupBox1.Controls.Add(Me.TextBox406)
        Me.GroupBox1.Controls.Add(Me.TextBox306)
        Me.GroupBox1.Controls.Add(Me.TextBox201)
        Me.GroupBox1.Controls.Add(Me.textbox101)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.TextBox501)
        Me.GroupBox1.Controls.Add(Me.TextBox401)
        Me.GroupBox1.Controls.Add(Me.TextBox301)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.VScrollBar1)
        Me.GroupBox1.Controls.Add(Me.TextBox212)
        Me.GroupBox1.Controls.Add(Me.TextBox112)
        Me.GroupBox1.Controls.Add(Me.TextBox512)
        Me.GroupBox1.Controls.Add(Me.TextBox412)
        Me.GroupBox1.Controls.Add(Me.TextBox312)
        Me.GroupBox1.Controls.Add(Me.TextBox211)
        Me.GroupBox1.Controls.Add(Me.TextBox111)
        Me.GroupBox1.Controls.Add(Me.TextBox511)
        Me.GroupBox1.Controls.Add(Me.TextBox411)
        Me.GroupBox1.Controls.Add(Me.TextBox311)
        Me.GroupBox1.Location = New System.Drawing.Point(44, 59)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(396, 192)
        Me.GroupBox1.TabIndex = 75
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "部材端接続解放の入力"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(346, 40)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 16)
        Me.Label16.TabIndex = 177
        Me.Label16.Text = "Mz"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(322, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 16)
        Me.Label17.TabIndex = 176
        Me.Label17.Text = "My"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(298, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 16)
        Me.Label18.TabIndex = 175
        Me.Label18.Text = "Mx"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(192, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 16)
        Me.Label9.TabIndex = 174
        Me.Label9.Text = "Mz"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(168, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 16)
        Me.Label4.TabIndex = 173
        Me.Label4.Text = "My"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox209
        '
        Me.TextBox209.Enabled = False
        Me.TextBox209.Location = New System.Drawing.Point(274, 80)
        Me.TextBox209.Name = "TextBox209"
        Me.TextBox209.Size = New System.Drawing.Size(24, 19)
        Me.TextBox209.TabIndex = 209
        Me.TextBox209.Text = "*"
        Me.TextBox209.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox109
        '
        Me.TextBox109.Enabled = False
        Me.TextBox109.Location = New System.Drawing.Point(274, 56)
        Me.TextBox109.Name = "TextBox109"
        Me.TextBox109.Size = New System.Drawing.Size(24, 19)
        Me.TextBox109.TabIndex = 109
        Me.TextBox109.Text = "0"
        Me.TextBox109.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox509
        '
        Me.TextBox509.Enabled = False
        Me.TextBox509.Location = New System.Drawing.Point(274, 152)
        Me.TextBox509.Name = "TextBox509"
        Me.TextBox509.Size = New System.Drawing.Size(24, 19)
        Me.TextBox509.TabIndex = 509
        Me.TextBox509.Text = "*"
        Me.TextBox509.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox409
        '
        Me.TextBox409.Enabled = False
        Me.TextBox409.Location = New System.Drawing.Point(274, 128)
        Me.TextBox409.Name = "TextBox409"
        Me.TextBox409.Size = New System.Drawing.Size(24, 19)
        Me.TextBox409.TabIndex = 409
        Me.TextBox409.Text = "*"
        Me.TextBox409.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox309
        '
        Me.TextBox309.Enabled = False
        Me.TextBox309.Location = New System.Drawing.Point(274, 104)
        Me.TextBox309.Name = "TextBox309"
        Me.TextBox309.Size = New System.Drawing.Size(24, 19)
        Me.TextBox309.TabIndex = 309
        Me.TextBox309.Text = "*"
        Me.TextBox309.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(280, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 16)
        Me.Label5.TabIndex = 167
        Me.Label5.Text = "z"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox208
        '
        Me.TextBox208.Enabled = False
        Me.TextBox208.Location = New System.Drawing.Point(250, 80)
        Me.TextBox208.Name = "TextBox208"
        Me.TextBox208.Size = New System.Drawing.Size(24, 19)
        Me.TextBox208.TabIndex = 208
        Me.TextBox208.Text = "*"
        Me.TextBox208.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox108
        '
        Me.TextBox108.Enabled = False
        Me.TextBox108.Location = New System.Drawing.Point(250, 56)
        Me.TextBox108.Name = "TextBox108"
        Me.TextBox108.Size = New System.Drawing.Size(24, 19)
        Me.TextBox108.TabIndex = 108
        Me.TextBox108.Text = "0"
        Me.TextBox108.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox508
        '
        Me.TextBox508.Enabled = False
        Me.TextBox508.Location = New System.Drawing.Point(250, 152)
        Me.TextBox508.Name = "TextBox508"
        Me.TextBox508.Size = New System.Drawing.Size(24, 19)
        Me.TextBox508.TabIndex = 508
        Me.TextBox508.Text = "*"
        Me.TextBox508.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox408
        '
        Me.TextBox408.Enabled = False
        Me.TextBox408.Location = New System.Drawing.Point(250, 128)
        Me.TextBox408.Name = "TextBox408"
        Me.TextBox408.Size = New System.Drawing.Size(24, 19)
        Me.TextBox408.TabIndex = 408
        Me.TextBox408.Text = "*"
        Me.TextBox408.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox308
        '
        Me.TextBox308.Enabled = False
        Me.TextBox308.Location = New System.Drawing.Point(250, 104)
        Me.TextBox308.Name = "TextBox308"
        Me.TextBox308.Size = New System.Drawing.Size(24, 19)
        Me.TextBox308.TabIndex = 308
        Me.TextBox308.Text = "*"
        Me.TextBox308.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(256, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 16)
        Me.Label6.TabIndex = 161
        Me.Label6.Text = "y"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox207
        '
        Me.TextBox207.Enabled = False
        Me.TextBox207.Location = New System.Drawing.Point(226, 80)
        Me.TextBox207.Name = "TextBox207"
        Me.TextBox207.Size = New System.Drawing.Size(24, 19)
        Me.TextBox207.TabIndex = 207
        Me.TextBox207.Text = "*"
        Me.TextBox207.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox107
        '
        Me.TextBox107.Enabled = False
        Me.TextBox107.Location = New System.Drawing.Point(226, 56)
        Me.TextBox107.Name = "TextBox107"
        Me.TextBox107.Size = New System.Drawing.Size(24, 19)
        Me.TextBox107.TabIndex = 107
        Me.TextBox107.Text = "0"
        Me.TextBox107.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox507
        '
        Me.TextBox507.Enabled = False
        Me.TextBox507.Location = New System.Drawing.Point(226, 152)
        Me.TextBox507.Name = "TextBox507"
        Me.TextBox507.Size = New System.Drawing.Size(24, 19)
        Me.TextBox507.TabIndex = 507
        Me.TextBox507.Text = "*"
        Me.TextBox507.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox407
        '
        Me.TextBox407.Enabled = False
        Me.TextBox407.Location = New System.Drawing.Point(226, 128)
        Me.TextBox407.Name = "TextBox407"
        Me.TextBox407.Size = New System.Drawing.Size(24, 19)
        Me.TextBox407.TabIndex = 407
        Me.TextBox407.Text = "*"
        Me.TextBox407.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox307
        '
        Me.TextBox307.Enabled = False
        Me.TextBox307.Location = New System.Drawing.Point(226, 104)
        Me.TextBox307.Name = "TextBox307"
        Me.TextBox307.Size = New System.Drawing.Size(24, 19)
        Me.TextBox307.TabIndex = 307
        Me.TextBox307.Text = "*"
        Me.TextBox307.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(232, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 16)
        Me.Label7.TabIndex = 155
        Me.Label7.Text = "x"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox205
        '
        Me.TextBox205.Enabled = False
        Me.TextBox205.Location = New System.Drawing.Point(168, 80)
        Me.TextBox205.Name = "TextBox205"
        Me.TextBox205.Size = New System.Drawing.Size(24, 19)
        Me.TextBox205.TabIndex = 205
        Me.TextBox205.Text = "*"
        Me.TextBox205.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox105
        '
        Me.TextBox105.Enabled = False
        Me.TextBox105.Location = New System.Drawing.Point(168, 56)
        Me.TextBox105.Name = "TextBox105"
        Me.TextBox105.Size = New System.Drawing.Size(24, 19)
        Me.TextBox105.TabIndex = 105
        Me.TextBox105.Text = "0"
        Me.TextBox105.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox505
        '
        Me.TextBox505.Enabled = False
        Me.TextBox505.Location = New System.Drawing.Point(168, 152)
        Me.TextBox505.Name = "TextBox505"
        Me.TextBox505.Size = New System.Drawing.Size(24, 19)
        Me.TextBox505.TabIndex = 505
        Me.TextBox505.Text = "*"
        Me.TextBox505.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox405
        '
        Me.TextBox405.Enabled = False
        Me.TextBox405.Location = New System.Drawing.Point(168, 128)
        Me.TextBox405.Name = "TextBox405"
        Me.TextBox405.Size = New System.Drawing.Size(24, 19)
        Me.TextBox405.TabIndex = 405
        Me.TextBox405.Text = "*"
        Me.TextBox405.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox305
        '
        Me.TextBox305.Enabled = False
        Me.TextBox305.Location = New System.Drawing.Point(168, 104)
        Me.TextBox305.Name = "TextBox305"
        Me.TextBox305.Size = New System.Drawing.Size(24, 19)
        Me.TextBox305.TabIndex = 305
        Me.TextBox305.Text = "*"
        Me.TextBox305.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox204
        '
        Me.TextBox204.Enabled = False
        Me.TextBox204.Location = New System.Drawing.Point(144, 80)
        Me.TextBox204.Name = "TextBox204"
        Me.TextBox204.Size = New System.Drawing.Size(24, 19)
        Me.TextBox204.TabIndex = 204
        Me.TextBox204.Text = "*"
        Me.TextBox204.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox104
        '
        Me.TextBox104.Enabled = False
        Me.TextBox104.Location = New System.Drawing.Point(144, 56)
        Me.TextBox104.Name = "TextBox104"
        Me.TextBox104.Size = New System.Drawing.Size(24, 19)
        Me.TextBox104.TabIndex = 104
        Me.TextBox104.Text = "0"
        Me.TextBox104.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox504
        '
        Me.TextBox504.Enabled = False
        Me.TextBox504.Location = New System.Drawing.Point(144, 152)
        Me.TextBox504.Name = "TextBox504"
        Me.TextBox504.Size = New System.Drawing.Size(24, 19)
        Me.TextBox504.TabIndex = 504
        Me.TextBox504.Text = "*"
        Me.TextBox504.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox404
        '
        Me.TextBox404.Enabled = False
        Me.TextBox404.Location = New System.Drawing.Point(144, 128)
        Me.TextBox404.Name = "TextBox404"
        Me.TextBox404.Size = New System.Drawing.Size(24, 19)
        Me.TextBox404.TabIndex = 404
        Me.TextBox404.Text = "*"
        Me.TextBox404.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox304
        '
        Me.TextBox304.Enabled = False
        Me.TextBox304.Location = New System.Drawing.Point(144, 104)
        Me.TextBox304.Name = "TextBox304"
        Me.TextBox304.Size = New System.Drawing.Size(24, 19)
        Me.TextBox304.TabIndex = 304
        Me.TextBox304.Text = "*"
        Me.TextBox304.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(144, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 16)
        Me.Label3.TabIndex = 148
        Me.Label3.Text = "Mx"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox203
        '
        Me.TextBox203.Enabled = False
        Me.TextBox203.Location = New System.Drawing.Point(120, 80)
        Me.TextBox203.Name = "TextBox203"
        Me.TextBox203.Size = New System.Drawing.Size(24, 19)
        Me.TextBox203.TabIndex = 203
        Me.TextBox203.Text = "*"
        Me.TextBox203.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox103
        '
        Me.TextBox103.Enabled = False
        Me.TextBox103.Location = New System.Drawing.Point(120, 56)
        Me.TextBox103.Name = "TextBox103"
        Me.TextBox103.Size = New System.Drawing.Size(24, 19)
        Me.TextBox103.TabIndex = 103
        Me.TextBox103.Text = "0"
        Me.TextBox103.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox503
        '
        Me.TextBox503.Enabled = False
        Me.TextBox503.Location = New System.Drawing.Point(120, 152)
        Me.TextBox503.Name = "TextBox503"
        Me.TextBox503.Size = New System.Drawing.Size(24, 19)
        Me.TextBox503.TabIndex = 503
        Me.TextBox503.Text = "*"
        Me.TextBox503.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox403
        '
        Me.TextBox403.Enabled = False
        Me.TextBox403.Location = New System.Drawing.Point(120, 128)
        Me.TextBox403.Name = "TextBox403"
        Me.TextBox403.Size = New System.Drawing.Size(24, 19)
        Me.TextBox403.TabIndex = 403
        Me.TextBox403.Text = "*"
        Me.TextBox403.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox303
        '
        Me.TextBox303.Enabled = False
        Me.TextBox303.Location = New System.Drawing.Point(120, 104)
        Me.TextBox303.Name = "TextBox303"
        Me.TextBox303.Size = New System.Drawing.Size(24, 19)
        Me.TextBox303.TabIndex = 303
        Me.TextBox303.Text = "*"
        Me.TextBox303.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(126, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 16)
        Me.Label2.TabIndex = 137
        Me.Label2.Text = "z"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox202
        '
        Me.TextBox202.Enabled = False
        Me.TextBox202.Location = New System.Drawing.Point(96, 80)
        Me.TextBox202.Name = "TextBox202"
        Me.TextBox202.Size = New System.Drawing.Size(24, 19)
        Me.TextBox202.TabIndex = 202
        Me.TextBox202.Text = "*"
        Me.TextBox202.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox102
        '
        Me.TextBox102.Enabled = False
        Me.TextBox102.Location = New System.Drawing.Point(96, 56)
        Me.TextBox102.Name = "TextBox102"
        Me.TextBox102.Size = New System.Drawing.Size(24, 19)
        Me.TextBox102.TabIndex = 102
        Me.TextBox102.Text = "0"
        Me.TextBox102.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox502
        '
        Me.TextBox502.Enabled = False
        Me.TextBox502.Location = New System.Drawing.Point(96, 152)
        Me.TextBox502.Name = "TextBox502"
        Me.TextBox502.Size = New System.Drawing.Size(24, 19)
        Me.TextBox502.TabIndex = 502
        Me.TextBox502.Text = "*"
        Me.TextBox502.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox402
        '
        Me.TextBox402.Enabled = False
        Me.TextBox402.Location = New System.Drawing.Point(96, 128)
        Me.TextBox402.Name = "TextBox402"
        Me.TextBox402.Size = New System.Drawing.Size(24, 19)
        Me.TextBox402.TabIndex = 402
        Me.TextBox402.Text = "*"
        Me.TextBox402.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox302
        '
        Me.TextBox302.Enabled = False
        Me.TextBox302.Location = New System.Drawing.Point(96, 104)
        Me.TextBox302.Name = "TextBox302"
        Me.TextBox302.Size = New System.Drawing.Size(24, 19)
        Me.TextBox302.TabIndex = 302
        Me.TextBox302.Text = "*"
        Me.TextBox302.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(102, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 16)
        Me.Label1.TabIndex = 131
        Me.Label1.Text = "y"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox210
        '
        Me.TextBox210.Enabled = False
        Me.TextBox210.Location = New System.Drawing.Point(298, 80)
        Me.TextBox210.Name = "TextBox210"
        Me.TextBox210.Size = New System.Drawing.Size(24, 19)
        Me.TextBox210.TabIndex = 210
        Me.TextBox210.Text = "*"
        Me.TextBox210.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox110
        '
        Me.TextBox110.Enabled = False
        Me.TextBox110.Location = New System.Drawing.Point(298, 56)
        Me.TextBox110.Name = "TextBox110"
        Me.TextBox110.Size = New System.Drawing.Size(24, 19)
        Me.TextBox110.TabIndex = 110
        Me.TextBox110.Text = "0"
        Me.TextBox110.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox510
        '
        Me.TextBox510.Enabled = False
        Me.TextBox510.Location = New System.Drawing.Point(298, 152)
        Me.TextBox510.Name = "TextBox510"
        Me.TextBox510.Size = New System.Drawing.Size(24, 19)
        Me.TextBox510.TabIndex = 510
        Me.TextBox510.Text = "*"
        Me.TextBox510.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox410
        '
        Me.TextBox410.Enabled = False
        Me.TextBox410.Location = New System.Drawing.Point(298, 128)
        Me.TextBox410.Name = "TextBox410"
        Me.TextBox410.Size = New System.Drawing.Size(24, 19)
        Me.TextBox410.TabIndex = 410
        Me.TextBox410.Text = "*"
        Me.TextBox410.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox310
        '
        Me.TextBox310.Enabled = False
        Me.TextBox310.Location = New System.Drawing.Point(298, 104)
        Me.TextBox310.Name = "TextBox310"
        Me.TextBox310.Size = New System.Drawing.Size(24, 19)
        Me.TextBox310.TabIndex = 310
        Me.TextBox310.Text = "*"
        Me.TextBox310.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox206
        '
        Me.TextBox206.Enabled = False
        Me.TextBox206.Location = New System.Drawing.Point(192, 80)
        Me.TextBox206.Name = "TextBox206"
        Me.TextBox206.Size = New System.Drawing.Size(24, 19)
        Me.TextBox206.TabIndex = 206
        Me.TextBox206.Text = "*"
        Me.TextBox206.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox106
        '
        Me.TextBox106.Enabled = False
        Me.TextBox106.Location = New System.Drawing.Point(192, 56)
        Me.TextBox106.Name = "TextBox106"
        Me.TextBox106.Size = New System.Drawing.Size(24, 19)
        Me.TextBox106.TabIndex = 106
        Me.TextBox106.Text = "0"
        Me.TextBox106.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox506
        '
        Me.TextBox506.Enabled = False
        Me.TextBox506.Location = New System.Drawing.Point(192, 152)
        Me.TextBox506.Name = "TextBox506"
        Me.TextBox506.Size = New System.Drawing.Size(24, 19)
        Me.TextBox506.TabIndex = 506
        Me.TextBox506.Text = "*"
        Me.TextBox506.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox406
        '
        Me.TextBox406.Enabled = False
        Me.TextBox406.Location = New System.Drawing.Point(192, 128)
        Me.TextBox406.Name = "TextBox406"
        Me.TextBox406.Size = New System.Drawing.Size(24, 19)
        Me.TextBox406.TabIndex = 406
        Me.TextBox406.Text = "*"
        Me.TextBox406.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox306
        '
        Me.TextBox306.Enabled = False
        Me.TextBox306.Location = New System.Drawing.Point(192, 104)
        Me.TextBox306.Name = "TextBox306"
        Me.TextBox306.Size = New System.Drawing.Size(24, 19)
        Me.TextBox306.TabIndex = 306
        Me.TextBox306.Text = "*"
        Me.TextBox306.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox201
        '
        Me.TextBox201.Enabled = False
        Me.TextBox201.Location = New System.Drawing.Point(72, 80)
        Me.TextBox201.Name = "TextBox201"
        Me.TextBox201.Size = New System.Drawing.Size(24, 19)
        Me.TextBox201.TabIndex = 201
        Me.TextBox201.Text = "*"
        Me.TextBox201.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textbox101
        '
        Me.textbox101.Enabled = False
        Me.textbox101.Location = New System.Drawing.Point(72, 56)
        Me.textbox101.Name = "textbox101"
        Me.textbox101.Size = New System.Drawing.Size(24, 19)
        Me.textbox101.TabIndex = 101
        Me.textbox101.Text = "0"
        Me.textbox101.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(264, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 16)
        Me.Label10.TabIndex = 125
        Me.Label10.Text = "終 点 側"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(112, 24)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(64, 16)
        Me.Label28.TabIndex = 118
        Me.Label28.Text = "始 点 側"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(24, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 16)
        Me.Label11.TabIndex = 81
        Me.Label11.Text = "1"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox501
        '
        Me.TextBox501.Enabled = False
        Me.TextBox501.Location = New System.Drawing.Point(72, 152)
        Me.TextBox501.Name = "TextBox501"
        Me.TextBox501.Size = New System.Drawing.Size(24, 19)
        Me.TextBox501.TabIndex = 501
        Me.TextBox501.Text = "*"
        Me.TextBox501.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox401
        '
        Me.TextBox401.Enabled = False
        Me.TextBox401.Location = New System.Drawing.Point(72, 128)
        Me.TextBox401.Name = "TextBox401"
        Me.TextBox401.Size = New System.Drawing.Size(24, 19)
        Me.TextBox401.TabIndex = 401
        Me.TextBox401.Text = "*"
        Me.TextBox401.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox301
        '
        Me.TextBox301.Enabled = False
        Me.TextBox301.Location = New System.Drawing.Point(72, 104)
        Me.TextBox301.Name = "TextBox301"
        Me.TextBox301.Size = New System.Drawing.Size(24, 19)
        Me.TextBox301.TabIndex = 301
        Me.TextBox301.Text = "*"
        Me.TextBox301.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(78, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 16)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "x"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(24, 152)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 16)
        Me.Label15.TabIndex = 85
        Me.Label15.Text = "*"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(24, 128)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(24, 16)
        Me.Label14.TabIndex = 84
        Me.Label14.Text = "*"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(24, 104)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 16)
        Me.Label13.TabIndex = 83
        Me.Label13.Text = "*"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(24, 80)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 16)
        Me.Label12.TabIndex = 82
        Me.Label12.Text = "*"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 2
        Me.VScrollBar1.Location = New System.Drawing.Point(48, 40)
        Me.VScrollBar1.Maximum = 2
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(16, 144)
        Me.VScrollBar1.TabIndex = 0
        '
        'TextBox212
        '
        Me.TextBox212.Enabled = False
        Me.TextBox212.Location = New System.Drawing.Point(346, 80)
        Me.TextBox212.Name = "TextBox212"
        Me.TextBox212.Size = New System.Drawing.Size(24, 19)
        Me.TextBox212.TabIndex = 212
        Me.TextBox212.Text = "*"
        Me.TextBox212.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox112
        '
        Me.TextBox112.Enabled = False
        Me.TextBox112.Location = New System.Drawing.Point(346, 56)
        Me.TextBox112.Name = "TextBox112"
        Me.TextBox112.Size = New System.Drawing.Size(24, 19)
        Me.TextBox112.TabIndex = 112
        Me.TextBox112.Text = "0"
        Me.TextBox112.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox512
        '
        Me.TextBox512.Enabled = False
        Me.TextBox512.Location = New System.Drawing.Point(346, 152)
        Me.TextBox512.Name = "TextBox512"
        Me.TextBox512.Size = New System.Drawing.Size(24, 19)
        Me.TextBox512.TabIndex = 512
        Me.TextBox512.Text = "*"
        Me.TextBox512.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox412
        '
        Me.TextBox412.Enabled = False
        Me.TextBox412.Location = New System.Drawing.Point(346, 128)
        Me.TextBox412.Name = "TextBox412"
        Me.TextBox412.Size = New System.Drawing.Size(24, 19)
        Me.TextBox412.TabIndex = 412
        Me.TextBox412.Text = "*"
        Me.TextBox412.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox312
        '
        Me.TextBox312.Enabled = False
        Me.TextBox312.Location = New System.Drawing.Point(346, 104)
        Me.TextBox312.Name = "TextBox312"
        Me.TextBox312.Size = New System.Drawing.Size(24, 19)
        Me.TextBox312.TabIndex = 312
        Me.TextBox312.Text = "*"
        Me.TextBox312.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox211
        '
        Me.TextBox211.Enabled = False
        Me.TextBox211.Location = New System.Drawing.Point(322, 80)
        Me.TextBox211.Name = "TextBox211"
        Me.TextBox211.Size = New System.Drawing.Size(24, 19)
        Me.TextBox211.TabIndex = 211
        Me.TextBox211.Text = "*"
        Me.TextBox211.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox111
        '
        Me.TextBox111.Enabled = False
        Me.TextBox111.Location = New System.Drawing.Point(322, 56)
        Me.TextBox111.Name = "TextBox111"
        Me.TextBox111.Size = New System.Drawing.Size(24, 19)
        Me.TextBox111.TabIndex = 111
        Me.TextBox111.Text = "0"
        Me.TextBox111.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox511
        '
        Me.TextBox511.Enabled = False
        Me.TextBox511.Location = New System.Drawing.Point(322, 152)
        Me.TextBox511.Name = "TextBox511"
        Me.TextBox511.Size = New System.Drawing.Size(24, 19)
        Me.TextBox511.TabIndex = 511
        Me.TextBox511.Text = "*"
        Me.TextBox511.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox411
        '
        Me.TextBox411.Enabled = False
        Me.TextBox411.Location = New System.Drawing.Point(322, 128)
        Me.TextBox411.Name = "TextBox411"
        Me.TextBox411.Size = New System.Drawing.Size(24, 19)
        Me.TextBox411.TabIndex = 411
        Me.TextBox411.Text = "*"
        Me.TextBox411.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox311
        '
        Me.TextBox311.Enabled = False
        Me.TextBox311.Location = New System.Drawing.Point(322, 104)
        Me.TextBox311.Name = "TextBox311"
        Me.TextBox311.Size = New System.Drawing.Size(24, 19)
        Me.TextBox311.TabIndex = 311
        Me.TextBox311.Text = "*"
        Me.TextBox311.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label200
        '
        Me.Label200.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label200.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.Label200.Location = New System.Drawing.Point(108, 27)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(48, 16)
        Me.Label200.TabIndex = 74
        Me.Label200.Text = "0"
        '
        'Label100
        '
        Me.Label100.Font = New System.Drawing.Font("ＭＳ 明朝", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label100.Location = New System.Drawing.Point(36, 27)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(72, 16)
        Me.Label100.TabIndex = 73
        Me.Label100.Text = "部材数="
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(360, 280)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(56, 40)
        Me.Button2.TabIndex = 79
        Me.Button2.Text = "ｷｬﾝｾﾙ"
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(288, 280)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(56, 40)
        Me.OK.TabIndex = 77
        Me.OK.Text = "O K"
        '
        'Label27
        '
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Location = New System.Drawing.Point(128, 256)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(64, 16)
        Me.Label27.TabIndex = 153
        Me.Label27.Text = "〔0〕…固定"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.ForeColor = System.Drawing.Color.Magenta
        Me.Label30.Location = New System.Drawing.Point(128, 280)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 16)
        Me.Label30.TabIndex = 154
        Me.Label30.Text = "〔1〕…自由(固定解放)"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(169, 9)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(278, 12)
        Me.Label19.TabIndex = 155
        Me.Label19.Text = "【要注意】本件は十分な検証ができていません"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(174, 27)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(304, 12)
        Me.Label20.TabIndex = 156
        Me.Label20.Text = "計算結果につきましては十分な精査をしてください"
        '
        'ISELC
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(496, 350)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label200)
        Me.Controls.Add(Me.Label100)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label27)
        Me.Name = "ISELC"
        Me.Text = "部材端接続条件の解放"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents Label200 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox210 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox110 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox510 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox410 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox310 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox212 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox112 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox512 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox412 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox312 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox211 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox111 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox511 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox411 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox311 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox206 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox106 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox506 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox406 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox306 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox201 As System.Windows.Forms.TextBox
    Friend WithEvents textbox101 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox501 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox401 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox301 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox202 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox102 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox502 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox402 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox302 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox203 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox103 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox503 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox403 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox303 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox204 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox104 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox504 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox404 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox304 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox205 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox105 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox505 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox405 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox305 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox209 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox109 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox509 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox409 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox309 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox208 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox108 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox508 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox408 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox308 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox207 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox107 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox507 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox407 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox307 As System.Windows.Forms.TextBox
End Class
