<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RETFM
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.KEY_END = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LB_BSDEY = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LB_HO3 = New System.Windows.Forms.TextBox()
        Me.LB_HO2 = New System.Windows.Forms.TextBox()
        Me.LB_HO1 = New System.Windows.Forms.TextBox()
        Me.LB_HO0 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ARULB2 = New System.Windows.Forms.Label()
        Me.LB_FURI = New System.Windows.Forms.TextBox()
        Me.LB_NAME = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.KEY_QUIT = New System.Windows.Forms.Button()
        Me.PANELB = New System.Windows.Forms.GroupBox()
        Me.MASK1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.KN_BTDEY = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.KN_EN = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.KN_ST = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.KN_SYUMOJ = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.KN_KUNMEI = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.PANELC = New System.Windows.Forms.GroupBox()
        Me.PEGBT02 = New System.Windows.Forms.RadioButton()
        Me.PEGBT01 = New System.Windows.Forms.RadioButton()
        Me.PEGBT00 = New System.Windows.Forms.RadioButton()
        Me.MASK2 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TK_EN1 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TK_ST1 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TK_KIN1 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TK_KUBUN1 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LB_OMCB = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ARUTYLB = New System.Windows.Forms.Label()
        Me.PT_ERRSTR = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.KD_HOKBN = New System.Windows.Forms.TextBox()
        Me.PANELB.SuspendLayout()
        Me.MASK1.SuspendLayout()
        Me.PANELC.SuspendLayout()
        Me.MASK2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KEY_END
        '
        Me.KEY_END.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.KEY_END.Location = New System.Drawing.Point(448, 536)
        Me.KEY_END.Margin = New System.Windows.Forms.Padding(4)
        Me.KEY_END.Name = "KEY_END"
        Me.KEY_END.Size = New System.Drawing.Size(94, 36)
        Me.KEY_END.TabIndex = 241
        Me.KEY_END.Text = "閉じる"
        Me.KEY_END.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(24, 532)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(253, 32)
        Me.Label2.TabIndex = 246
        Me.Label2.Text = "MED-Serve" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "「新規患者」ボタンを押してください"
        '
        'LB_BSDEY
        '
        Me.LB_BSDEY.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_BSDEY.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_BSDEY.Location = New System.Drawing.Point(120, 204)
        Me.LB_BSDEY.Margin = New System.Windows.Forms.Padding(4)
        Me.LB_BSDEY.Name = "LB_BSDEY"
        Me.LB_BSDEY.ReadOnly = True
        Me.LB_BSDEY.Size = New System.Drawing.Size(272, 16)
        Me.LB_BSDEY.TabIndex = 275
        Me.LB_BSDEY.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(35, 203)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 274
        Me.Label5.Text = "生年月日："
        '
        'LB_HO3
        '
        Me.LB_HO3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_HO3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_HO3.Location = New System.Drawing.Point(119, 175)
        Me.LB_HO3.Margin = New System.Windows.Forms.Padding(4)
        Me.LB_HO3.Name = "LB_HO3"
        Me.LB_HO3.ReadOnly = True
        Me.LB_HO3.Size = New System.Drawing.Size(41, 16)
        Me.LB_HO3.TabIndex = 273
        Me.LB_HO3.TabStop = False
        '
        'LB_HO2
        '
        Me.LB_HO2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_HO2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_HO2.Location = New System.Drawing.Point(119, 151)
        Me.LB_HO2.Margin = New System.Windows.Forms.Padding(4)
        Me.LB_HO2.Name = "LB_HO2"
        Me.LB_HO2.ReadOnly = True
        Me.LB_HO2.Size = New System.Drawing.Size(167, 16)
        Me.LB_HO2.TabIndex = 272
        Me.LB_HO2.TabStop = False
        '
        'LB_HO1
        '
        Me.LB_HO1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_HO1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_HO1.Location = New System.Drawing.Point(119, 127)
        Me.LB_HO1.Margin = New System.Windows.Forms.Padding(4)
        Me.LB_HO1.Name = "LB_HO1"
        Me.LB_HO1.ReadOnly = True
        Me.LB_HO1.Size = New System.Drawing.Size(167, 16)
        Me.LB_HO1.TabIndex = 271
        Me.LB_HO1.TabStop = False
        '
        'LB_HO0
        '
        Me.LB_HO0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_HO0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_HO0.Location = New System.Drawing.Point(120, 100)
        Me.LB_HO0.Margin = New System.Windows.Forms.Padding(4)
        Me.LB_HO0.Name = "LB_HO0"
        Me.LB_HO0.ReadOnly = True
        Me.LB_HO0.Size = New System.Drawing.Size(165, 19)
        Me.LB_HO0.TabIndex = 270
        Me.LB_HO0.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(66, 175)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 16)
        Me.Label14.TabIndex = 269
        Me.Label14.Text = "枝番："
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(66, 150)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 16)
        Me.Label12.TabIndex = 268
        Me.Label12.Text = "番号："
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(66, 127)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 16)
        Me.Label10.TabIndex = 267
        Me.Label10.Text = "記号："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 100)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 266
        Me.Label6.Text = "保険者番号："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(64, 16)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 265
        Me.Label4.Text = "保険："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(68, 66)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 264
        Me.Label3.Text = "氏名："
        '
        'ARULB2
        '
        Me.ARULB2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ARULB2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ARULB2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ARULB2.Location = New System.Drawing.Point(117, 12)
        Me.ARULB2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ARULB2.Name = "ARULB2"
        Me.ARULB2.Size = New System.Drawing.Size(439, 26)
        Me.ARULB2.TabIndex = 261
        Me.ARULB2.Text = "Label3"
        Me.ARULB2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_FURI
        '
        Me.LB_FURI.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_FURI.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_FURI.Location = New System.Drawing.Point(120, 48)
        Me.LB_FURI.Margin = New System.Windows.Forms.Padding(4)
        Me.LB_FURI.Name = "LB_FURI"
        Me.LB_FURI.ReadOnly = True
        Me.LB_FURI.Size = New System.Drawing.Size(188, 19)
        Me.LB_FURI.TabIndex = 263
        Me.LB_FURI.TabStop = False
        '
        'LB_NAME
        '
        Me.LB_NAME.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_NAME.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_NAME.Location = New System.Drawing.Point(120, 68)
        Me.LB_NAME.Margin = New System.Windows.Forms.Padding(4)
        Me.LB_NAME.Name = "LB_NAME"
        Me.LB_NAME.ReadOnly = True
        Me.LB_NAME.Size = New System.Drawing.Size(188, 21)
        Me.LB_NAME.TabIndex = 262
        Me.LB_NAME.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 228)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 16)
        Me.Label1.TabIndex = 276
        Me.Label1.Text = "メッセージ："
        '
        'KEY_QUIT
        '
        Me.KEY_QUIT.Location = New System.Drawing.Point(336, 532)
        Me.KEY_QUIT.Margin = New System.Windows.Forms.Padding(4)
        Me.KEY_QUIT.Name = "KEY_QUIT"
        Me.KEY_QUIT.Size = New System.Drawing.Size(72, 36)
        Me.KEY_QUIT.TabIndex = 278
        Me.KEY_QUIT.Text = "END"
        Me.KEY_QUIT.UseVisualStyleBackColor = True
        Me.KEY_QUIT.Visible = False
        '
        'PANELB
        '
        Me.PANELB.Controls.Add(Me.MASK1)
        Me.PANELB.Controls.Add(Me.KN_BTDEY)
        Me.PANELB.Controls.Add(Me.Label28)
        Me.PANELB.Controls.Add(Me.KN_EN)
        Me.PANELB.Controls.Add(Me.Label26)
        Me.PANELB.Controls.Add(Me.KN_ST)
        Me.PANELB.Controls.Add(Me.Label27)
        Me.PANELB.Controls.Add(Me.KN_SYUMOJ)
        Me.PANELB.Controls.Add(Me.Label24)
        Me.PANELB.Controls.Add(Me.KN_KUNMEI)
        Me.PANELB.Controls.Add(Me.Label25)
        Me.PANELB.Location = New System.Drawing.Point(16, 276)
        Me.PANELB.Name = "PANELB"
        Me.PANELB.Size = New System.Drawing.Size(540, 112)
        Me.PANELB.TabIndex = 318
        Me.PANELB.TabStop = False
        Me.PANELB.Text = "限度額適用認定証"
        '
        'MASK1
        '
        Me.MASK1.Controls.Add(Me.Label7)
        Me.MASK1.Location = New System.Drawing.Point(12, 24)
        Me.MASK1.Name = "MASK1"
        Me.MASK1.Size = New System.Drawing.Size(12, 80)
        Me.MASK1.TabIndex = 309
        Me.MASK1.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(216, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "同意なし"
        '
        'KN_BTDEY
        '
        Me.KN_BTDEY.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KN_BTDEY.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KN_BTDEY.Location = New System.Drawing.Point(356, 80)
        Me.KN_BTDEY.Name = "KN_BTDEY"
        Me.KN_BTDEY.ReadOnly = True
        Me.KN_BTDEY.Size = New System.Drawing.Size(164, 16)
        Me.KN_BTDEY.TabIndex = 308
        Me.KN_BTDEY.TabStop = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(272, 80)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(80, 16)
        Me.Label28.TabIndex = 307
        Me.Label28.Text = "長期入院："
        '
        'KN_EN
        '
        Me.KN_EN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KN_EN.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KN_EN.Location = New System.Drawing.Point(100, 80)
        Me.KN_EN.Name = "KN_EN"
        Me.KN_EN.ReadOnly = True
        Me.KN_EN.Size = New System.Drawing.Size(164, 16)
        Me.KN_EN.TabIndex = 306
        Me.KN_EN.TabStop = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(32, 80)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(64, 16)
        Me.Label26.TabIndex = 305
        Me.Label26.Text = "終了日："
        '
        'KN_ST
        '
        Me.KN_ST.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KN_ST.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KN_ST.Location = New System.Drawing.Point(100, 56)
        Me.KN_ST.Name = "KN_ST"
        Me.KN_ST.ReadOnly = True
        Me.KN_ST.Size = New System.Drawing.Size(164, 16)
        Me.KN_ST.TabIndex = 304
        Me.KN_ST.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(32, 56)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(64, 16)
        Me.Label27.TabIndex = 303
        Me.Label27.Text = "開始日："
        '
        'KN_SYUMOJ
        '
        Me.KN_SYUMOJ.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KN_SYUMOJ.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KN_SYUMOJ.Location = New System.Drawing.Point(356, 28)
        Me.KN_SYUMOJ.Multiline = True
        Me.KN_SYUMOJ.Name = "KN_SYUMOJ"
        Me.KN_SYUMOJ.ReadOnly = True
        Me.KN_SYUMOJ.Size = New System.Drawing.Size(176, 36)
        Me.KN_SYUMOJ.TabIndex = 302
        Me.KN_SYUMOJ.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(288, 28)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 16)
        Me.Label24.TabIndex = 301
        Me.Label24.Text = "証区分："
        '
        'KN_KUNMEI
        '
        Me.KN_KUNMEI.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KN_KUNMEI.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KN_KUNMEI.Location = New System.Drawing.Point(100, 28)
        Me.KN_KUNMEI.Name = "KN_KUNMEI"
        Me.KN_KUNMEI.ReadOnly = True
        Me.KN_KUNMEI.Size = New System.Drawing.Size(144, 16)
        Me.KN_KUNMEI.TabIndex = 300
        Me.KN_KUNMEI.TabStop = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(16, 28)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 16)
        Me.Label25.TabIndex = 299
        Me.Label25.Text = "適用区分："
        '
        'PANELC
        '
        Me.PANELC.Controls.Add(Me.PEGBT02)
        Me.PANELC.Controls.Add(Me.PEGBT01)
        Me.PANELC.Controls.Add(Me.PEGBT00)
        Me.PANELC.Controls.Add(Me.MASK2)
        Me.PANELC.Controls.Add(Me.TK_EN1)
        Me.PANELC.Controls.Add(Me.Label30)
        Me.PANELC.Controls.Add(Me.TK_ST1)
        Me.PANELC.Controls.Add(Me.Label31)
        Me.PANELC.Controls.Add(Me.TK_KIN1)
        Me.PANELC.Controls.Add(Me.Label32)
        Me.PANELC.Controls.Add(Me.TK_KUBUN1)
        Me.PANELC.Controls.Add(Me.Label29)
        Me.PANELC.Location = New System.Drawing.Point(16, 400)
        Me.PANELC.Name = "PANELC"
        Me.PANELC.Size = New System.Drawing.Size(540, 120)
        Me.PANELC.TabIndex = 319
        Me.PANELC.TabStop = False
        Me.PANELC.Text = "特定疾病療養受療証"
        '
        'PEGBT02
        '
        Me.PEGBT02.Appearance = System.Windows.Forms.Appearance.Button
        Me.PEGBT02.BackColor = System.Drawing.SystemColors.Control
        Me.PEGBT02.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PEGBT02.Location = New System.Drawing.Point(492, 84)
        Me.PEGBT02.Name = "PEGBT02"
        Me.PEGBT02.Size = New System.Drawing.Size(40, 28)
        Me.PEGBT02.TabIndex = 342
        Me.PEGBT02.TabStop = True
        Me.PEGBT02.Text = "3"
        Me.PEGBT02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PEGBT02.UseVisualStyleBackColor = False
        '
        'PEGBT01
        '
        Me.PEGBT01.Appearance = System.Windows.Forms.Appearance.Button
        Me.PEGBT01.BackColor = System.Drawing.SystemColors.Control
        Me.PEGBT01.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PEGBT01.Location = New System.Drawing.Point(448, 84)
        Me.PEGBT01.Name = "PEGBT01"
        Me.PEGBT01.Size = New System.Drawing.Size(40, 28)
        Me.PEGBT01.TabIndex = 341
        Me.PEGBT01.TabStop = True
        Me.PEGBT01.Text = "2"
        Me.PEGBT01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PEGBT01.UseVisualStyleBackColor = False
        '
        'PEGBT00
        '
        Me.PEGBT00.Appearance = System.Windows.Forms.Appearance.Button
        Me.PEGBT00.BackColor = System.Drawing.SystemColors.Control
        Me.PEGBT00.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PEGBT00.Location = New System.Drawing.Point(404, 84)
        Me.PEGBT00.Name = "PEGBT00"
        Me.PEGBT00.Size = New System.Drawing.Size(40, 28)
        Me.PEGBT00.TabIndex = 340
        Me.PEGBT00.TabStop = True
        Me.PEGBT00.Text = "1"
        Me.PEGBT00.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PEGBT00.UseVisualStyleBackColor = False
        '
        'MASK2
        '
        Me.MASK2.Controls.Add(Me.Label8)
        Me.MASK2.Location = New System.Drawing.Point(12, 28)
        Me.MASK2.Name = "MASK2"
        Me.MASK2.Size = New System.Drawing.Size(12, 68)
        Me.MASK2.TabIndex = 313
        Me.MASK2.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(216, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 16)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "同意なし"
        '
        'TK_EN1
        '
        Me.TK_EN1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TK_EN1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TK_EN1.Location = New System.Drawing.Point(100, 80)
        Me.TK_EN1.Name = "TK_EN1"
        Me.TK_EN1.ReadOnly = True
        Me.TK_EN1.Size = New System.Drawing.Size(164, 16)
        Me.TK_EN1.TabIndex = 312
        Me.TK_EN1.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(31, 80)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(64, 16)
        Me.Label30.TabIndex = 311
        Me.Label30.Text = "終了日："
        '
        'TK_ST1
        '
        Me.TK_ST1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TK_ST1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TK_ST1.Location = New System.Drawing.Point(100, 56)
        Me.TK_ST1.Name = "TK_ST1"
        Me.TK_ST1.ReadOnly = True
        Me.TK_ST1.Size = New System.Drawing.Size(164, 16)
        Me.TK_ST1.TabIndex = 310
        Me.TK_ST1.TabStop = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(32, 56)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(64, 16)
        Me.Label31.TabIndex = 309
        Me.Label31.Text = "開始日："
        '
        'TK_KIN1
        '
        Me.TK_KIN1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TK_KIN1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TK_KIN1.Location = New System.Drawing.Point(368, 56)
        Me.TK_KIN1.Name = "TK_KIN1"
        Me.TK_KIN1.ReadOnly = True
        Me.TK_KIN1.Size = New System.Drawing.Size(100, 16)
        Me.TK_KIN1.TabIndex = 308
        Me.TK_KIN1.TabStop = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(284, 56)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(80, 16)
        Me.Label32.TabIndex = 307
        Me.Label32.Text = "自己負担："
        '
        'TK_KUBUN1
        '
        Me.TK_KUBUN1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TK_KUBUN1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TK_KUBUN1.Location = New System.Drawing.Point(100, 28)
        Me.TK_KUBUN1.Name = "TK_KUBUN1"
        Me.TK_KUBUN1.ReadOnly = True
        Me.TK_KUBUN1.Size = New System.Drawing.Size(420, 16)
        Me.TK_KUBUN1.TabIndex = 304
        Me.TK_KUBUN1.TabStop = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(16, 28)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(80, 16)
        Me.Label29.TabIndex = 303
        Me.Label29.Text = "認定疾病："
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.LB_OMCB)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.ARUTYLB)
        Me.Panel1.Controls.Add(Me.PT_ERRSTR)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.KD_HOKBN)
        Me.Panel1.Controls.Add(Me.LB_FURI)
        Me.Panel1.Controls.Add(Me.PANELC)
        Me.Panel1.Controls.Add(Me.KEY_END)
        Me.Panel1.Controls.Add(Me.PANELB)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.KEY_QUIT)
        Me.Panel1.Controls.Add(Me.LB_NAME)
        Me.Panel1.Controls.Add(Me.ARULB2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.LB_BSDEY)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.LB_HO3)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.LB_HO2)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.LB_HO1)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.LB_HO0)
        Me.Panel1.Location = New System.Drawing.Point(4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(568, 584)
        Me.Panel1.TabIndex = 320
        '
        'LB_OMCB
        '
        Me.LB_OMCB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_OMCB.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_OMCB.Location = New System.Drawing.Point(449, 204)
        Me.LB_OMCB.Margin = New System.Windows.Forms.Padding(4)
        Me.LB_OMCB.Name = "LB_OMCB"
        Me.LB_OMCB.ReadOnly = True
        Me.LB_OMCB.Size = New System.Drawing.Size(103, 16)
        Me.LB_OMCB.TabIndex = 343
        Me.LB_OMCB.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(396, 204)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 16)
        Me.Label9.TabIndex = 342
        Me.Label9.Text = "性別："
        '
        'ARUTYLB
        '
        Me.ARUTYLB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ARUTYLB.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ARUTYLB.Location = New System.Drawing.Point(388, 14)
        Me.ARUTYLB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ARUTYLB.Name = "ARUTYLB"
        Me.ARUTYLB.Size = New System.Drawing.Size(167, 22)
        Me.ARUTYLB.TabIndex = 341
        Me.ARUTYLB.Text = "-"
        Me.ARUTYLB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PT_ERRSTR
        '
        Me.PT_ERRSTR.BackColor = System.Drawing.SystemColors.Control
        Me.PT_ERRSTR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PT_ERRSTR.ForeColor = System.Drawing.Color.Red
        Me.PT_ERRSTR.Location = New System.Drawing.Point(120, 228)
        Me.PT_ERRSTR.Multiline = True
        Me.PT_ERRSTR.Name = "PT_ERRSTR"
        Me.PT_ERRSTR.ReadOnly = True
        Me.PT_ERRSTR.Size = New System.Drawing.Size(436, 36)
        Me.PT_ERRSTR.TabIndex = 340
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(291, 103)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 16)
        Me.Label13.TabIndex = 338
        Me.Label13.Text = "保険区分："
        '
        'KD_HOKBN
        '
        Me.KD_HOKBN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KD_HOKBN.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KD_HOKBN.Location = New System.Drawing.Point(375, 103)
        Me.KD_HOKBN.Margin = New System.Windows.Forms.Padding(4)
        Me.KD_HOKBN.Name = "KD_HOKBN"
        Me.KD_HOKBN.ReadOnly = True
        Me.KD_HOKBN.Size = New System.Drawing.Size(180, 16)
        Me.KD_HOKBN.TabIndex = 337
        Me.KD_HOKBN.TabStop = False
        '
        'RETFM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DodgerBlue
        Me.ClientSize = New System.Drawing.Size(576, 595)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RETFM"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "資格確認"
        Me.PANELB.ResumeLayout(False)
        Me.PANELB.PerformLayout()
        Me.MASK1.ResumeLayout(False)
        Me.MASK1.PerformLayout()
        Me.PANELC.ResumeLayout(False)
        Me.PANELC.PerformLayout()
        Me.MASK2.ResumeLayout(False)
        Me.MASK2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KEY_END As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LB_BSDEY As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LB_HO3 As System.Windows.Forms.TextBox
    Friend WithEvents LB_HO2 As System.Windows.Forms.TextBox
    Friend WithEvents LB_HO1 As System.Windows.Forms.TextBox
    Friend WithEvents LB_HO0 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ARULB2 As System.Windows.Forms.Label
    Friend WithEvents LB_FURI As System.Windows.Forms.TextBox
    Friend WithEvents LB_NAME As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents KEY_QUIT As System.Windows.Forms.Button
    Friend WithEvents PANELB As System.Windows.Forms.GroupBox
    Friend WithEvents KN_BTDEY As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents KN_EN As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents KN_ST As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents KN_SYUMOJ As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents KN_KUNMEI As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents PANELC As System.Windows.Forms.GroupBox
    Friend WithEvents TK_EN1 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TK_ST1 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TK_KIN1 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TK_KUBUN1 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents MASK1 As System.Windows.Forms.Panel
    Friend WithEvents MASK2 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents KD_HOKBN As System.Windows.Forms.TextBox
    Friend WithEvents PEGBT02 As System.Windows.Forms.RadioButton
    Friend WithEvents PEGBT01 As System.Windows.Forms.RadioButton
    Friend WithEvents PEGBT00 As System.Windows.Forms.RadioButton
    Friend WithEvents PT_ERRSTR As System.Windows.Forms.TextBox
    Friend WithEvents ARUTYLB As System.Windows.Forms.Label
    Friend WithEvents LB_OMCB As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
