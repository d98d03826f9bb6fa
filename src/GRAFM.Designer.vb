<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GRAFM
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
        Me.PGRD = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.HGRD = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.KEY_END00 = New System.Windows.Forms.Button()
        Me.ARULB = New System.Windows.Forms.Label()
        Me.PANELA = New System.Windows.Forms.Panel()
        Me.ARUTYLB = New System.Windows.Forms.Label()
        Me.KEY_HEN = New System.Windows.Forms.Button()
        Me.KEY_QUIT00 = New System.Windows.Forms.Button()
        Me.PANELB = New System.Windows.Forms.Panel()
        Me.ARUTYLB2 = New System.Windows.Forms.Label()
        Me.PT_ERRSTR = New System.Windows.Forms.TextBox()
        Me.PANEL_X = New System.Windows.Forms.Panel()
        Me.LB_OMCB = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.KD_HOKBN = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LB_NAME = New System.Windows.Forms.TextBox()
        Me.LB_FURI = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LB_BSDEY = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LB_HO3 = New System.Windows.Forms.TextBox()
        Me.LB_HO0 = New System.Windows.Forms.TextBox()
        Me.LB_HO2 = New System.Windows.Forms.TextBox()
        Me.LB_HO1 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.KEY_QUIT01 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ARULB2 = New System.Windows.Forms.Label()
        Me.KEY_END01 = New System.Windows.Forms.Button()
        Me.PANEL2 = New System.Windows.Forms.GroupBox()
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
        Me.PANEL1 = New System.Windows.Forms.GroupBox()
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
        Me.PANELC = New System.Windows.Forms.Panel()
        Me.LB_HONA = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.KD_BOTCB = New System.Windows.Forms.TextBox()
        Me.SEN_L = New System.Windows.Forms.Panel()
        Me.SEN_R = New System.Windows.Forms.Panel()
        Me.SEN_U = New System.Windows.Forms.Panel()
        Me.SEN_D = New System.Windows.Forms.Panel()
        CType(Me.PGRD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HGRD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PANELA.SuspendLayout()
        Me.PANELB.SuspendLayout()
        Me.PANEL_X.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PANEL2.SuspendLayout()
        Me.MASK2.SuspendLayout()
        Me.PANEL1.SuspendLayout()
        Me.MASK1.SuspendLayout()
        Me.PANELC.SuspendLayout()
        Me.SuspendLayout()
        '
        'PGRD
        '
        Me.PGRD.AllowUserToAddRows = False
        Me.PGRD.AllowUserToDeleteRows = False
        Me.PGRD.BackgroundColor = System.Drawing.SystemColors.Control
        Me.PGRD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PGRD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PGRD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column4, Me.Column2, Me.Column3})
        Me.PGRD.Location = New System.Drawing.Point(4, 40)
        Me.PGRD.Name = "PGRD"
        Me.PGRD.RowTemplate.Height = 21
        Me.PGRD.Size = New System.Drawing.Size(540, 172)
        Me.PGRD.TabIndex = 232
        Me.PGRD.TabStop = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Column4"
        Me.Column4.Name = "Column4"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'HGRD
        '
        Me.HGRD.AllowUserToAddRows = False
        Me.HGRD.AllowUserToDeleteRows = False
        Me.HGRD.BackgroundColor = System.Drawing.SystemColors.Control
        Me.HGRD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HGRD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.HGRD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewCheckBoxColumn1})
        Me.HGRD.Location = New System.Drawing.Point(4, 220)
        Me.HGRD.Name = "HGRD"
        Me.HGRD.RowTemplate.Height = 21
        Me.HGRD.Size = New System.Drawing.Size(540, 298)
        Me.HGRD.TabIndex = 234
        Me.HGRD.TabStop = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Column4"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Column2"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Column3"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 236
        Me.Label2.Text = "保険："
        '
        'KEY_END00
        '
        Me.KEY_END00.Location = New System.Drawing.Point(460, 0)
        Me.KEY_END00.Name = "KEY_END00"
        Me.KEY_END00.Size = New System.Drawing.Size(84, 32)
        Me.KEY_END00.TabIndex = 240
        Me.KEY_END00.Text = "閉じる"
        Me.KEY_END00.UseVisualStyleBackColor = True
        '
        'ARULB
        '
        Me.ARULB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ARULB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ARULB.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ARULB.Location = New System.Drawing.Point(64, 4)
        Me.ARULB.Name = "ARULB"
        Me.ARULB.Size = New System.Drawing.Size(308, 26)
        Me.ARULB.TabIndex = 241
        Me.ARULB.Text = "Label3"
        Me.ARULB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PANELA
        '
        Me.PANELA.BackColor = System.Drawing.SystemColors.Control
        Me.PANELA.Controls.Add(Me.ARUTYLB)
        Me.PANELA.Controls.Add(Me.KEY_HEN)
        Me.PANELA.Controls.Add(Me.KEY_QUIT00)
        Me.PANELA.Controls.Add(Me.PGRD)
        Me.PANELA.Controls.Add(Me.KEY_END00)
        Me.PANELA.Controls.Add(Me.ARULB)
        Me.PANELA.Controls.Add(Me.HGRD)
        Me.PANELA.Controls.Add(Me.Label2)
        Me.PANELA.Location = New System.Drawing.Point(8, 8)
        Me.PANELA.Name = "PANELA"
        Me.PANELA.Size = New System.Drawing.Size(552, 524)
        Me.PANELA.TabIndex = 243
        '
        'ARUTYLB
        '
        Me.ARUTYLB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ARUTYLB.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ARUTYLB.Location = New System.Drawing.Point(204, 6)
        Me.ARUTYLB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ARUTYLB.Name = "ARUTYLB"
        Me.ARUTYLB.Size = New System.Drawing.Size(166, 22)
        Me.ARUTYLB.TabIndex = 343
        Me.ARUTYLB.Text = "-"
        Me.ARUTYLB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'KEY_HEN
        '
        Me.KEY_HEN.Location = New System.Drawing.Point(380, 0)
        Me.KEY_HEN.Name = "KEY_HEN"
        Me.KEY_HEN.Size = New System.Drawing.Size(72, 32)
        Me.KEY_HEN.TabIndex = 280
        Me.KEY_HEN.Text = "変更"
        Me.KEY_HEN.UseVisualStyleBackColor = True
        '
        'KEY_QUIT00
        '
        Me.KEY_QUIT00.Location = New System.Drawing.Point(168, 16)
        Me.KEY_QUIT00.Name = "KEY_QUIT00"
        Me.KEY_QUIT00.Size = New System.Drawing.Size(72, 28)
        Me.KEY_QUIT00.TabIndex = 279
        Me.KEY_QUIT00.Text = "END"
        Me.KEY_QUIT00.UseVisualStyleBackColor = True
        Me.KEY_QUIT00.Visible = False
        '
        'PANELB
        '
        Me.PANELB.BackColor = System.Drawing.SystemColors.Control
        Me.PANELB.Controls.Add(Me.ARUTYLB2)
        Me.PANELB.Controls.Add(Me.PT_ERRSTR)
        Me.PANELB.Controls.Add(Me.PANEL_X)
        Me.PANELB.Controls.Add(Me.PictureBox1)
        Me.PANELB.Controls.Add(Me.Label3)
        Me.PANELB.Controls.Add(Me.KEY_QUIT01)
        Me.PANELB.Controls.Add(Me.Label4)
        Me.PANELB.Controls.Add(Me.ARULB2)
        Me.PANELB.Location = New System.Drawing.Point(568, 4)
        Me.PANELB.Name = "PANELB"
        Me.PANELB.Size = New System.Drawing.Size(552, 304)
        Me.PANELB.TabIndex = 244
        Me.PANELB.Visible = False
        '
        'ARUTYLB2
        '
        Me.ARUTYLB2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ARUTYLB2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ARUTYLB2.Location = New System.Drawing.Point(388, 12)
        Me.ARUTYLB2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ARUTYLB2.Name = "ARUTYLB2"
        Me.ARUTYLB2.Size = New System.Drawing.Size(150, 22)
        Me.ARUTYLB2.TabIndex = 342
        Me.ARUTYLB2.Text = "-"
        Me.ARUTYLB2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PT_ERRSTR
        '
        Me.PT_ERRSTR.BackColor = System.Drawing.SystemColors.Control
        Me.PT_ERRSTR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PT_ERRSTR.ForeColor = System.Drawing.Color.Red
        Me.PT_ERRSTR.Location = New System.Drawing.Point(116, 248)
        Me.PT_ERRSTR.Multiline = True
        Me.PT_ERRSTR.Name = "PT_ERRSTR"
        Me.PT_ERRSTR.ReadOnly = True
        Me.PT_ERRSTR.Size = New System.Drawing.Size(428, 36)
        Me.PT_ERRSTR.TabIndex = 341
        '
        'PANEL_X
        '
        Me.PANEL_X.Controls.Add(Me.LB_OMCB)
        Me.PANEL_X.Controls.Add(Me.Label15)
        Me.PANEL_X.Controls.Add(Me.Label13)
        Me.PANEL_X.Controls.Add(Me.KD_HOKBN)
        Me.PANEL_X.Controls.Add(Me.Label9)
        Me.PANEL_X.Controls.Add(Me.LB_NAME)
        Me.PANEL_X.Controls.Add(Me.LB_FURI)
        Me.PANEL_X.Controls.Add(Me.Label6)
        Me.PANEL_X.Controls.Add(Me.LB_BSDEY)
        Me.PANEL_X.Controls.Add(Me.Label10)
        Me.PANEL_X.Controls.Add(Me.Label12)
        Me.PANEL_X.Controls.Add(Me.Label5)
        Me.PANEL_X.Controls.Add(Me.Label14)
        Me.PANEL_X.Controls.Add(Me.LB_HO3)
        Me.PANEL_X.Controls.Add(Me.LB_HO0)
        Me.PANEL_X.Controls.Add(Me.LB_HO2)
        Me.PANEL_X.Controls.Add(Me.LB_HO1)
        Me.PANEL_X.Location = New System.Drawing.Point(16, 48)
        Me.PANEL_X.Name = "PANEL_X"
        Me.PANEL_X.Size = New System.Drawing.Size(528, 192)
        Me.PANEL_X.TabIndex = 338
        '
        'LB_OMCB
        '
        Me.LB_OMCB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_OMCB.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_OMCB.Location = New System.Drawing.Point(436, 168)
        Me.LB_OMCB.Margin = New System.Windows.Forms.Padding(4)
        Me.LB_OMCB.Name = "LB_OMCB"
        Me.LB_OMCB.ReadOnly = True
        Me.LB_OMCB.Size = New System.Drawing.Size(84, 16)
        Me.LB_OMCB.TabIndex = 345
        Me.LB_OMCB.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(383, 168)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 16)
        Me.Label15.TabIndex = 344
        Me.Label15.Text = "性別："
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(260, 64)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 16)
        Me.Label13.TabIndex = 336
        Me.Label13.Text = "保険区分："
        '
        'KD_HOKBN
        '
        Me.KD_HOKBN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KD_HOKBN.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KD_HOKBN.Location = New System.Drawing.Point(344, 64)
        Me.KD_HOKBN.Margin = New System.Windows.Forms.Padding(4)
        Me.KD_HOKBN.Name = "KD_HOKBN"
        Me.KD_HOKBN.ReadOnly = True
        Me.KD_HOKBN.Size = New System.Drawing.Size(180, 16)
        Me.KD_HOKBN.TabIndex = 335
        Me.KD_HOKBN.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(55, 29)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 16)
        Me.Label9.TabIndex = 323
        Me.Label9.Text = "氏名："
        '
        'LB_NAME
        '
        Me.LB_NAME.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_NAME.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_NAME.Location = New System.Drawing.Point(108, 32)
        Me.LB_NAME.Margin = New System.Windows.Forms.Padding(4)
        Me.LB_NAME.Name = "LB_NAME"
        Me.LB_NAME.ReadOnly = True
        Me.LB_NAME.Size = New System.Drawing.Size(167, 21)
        Me.LB_NAME.TabIndex = 321
        Me.LB_NAME.TabStop = False
        '
        'LB_FURI
        '
        Me.LB_FURI.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_FURI.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_FURI.Location = New System.Drawing.Point(108, 8)
        Me.LB_FURI.Margin = New System.Windows.Forms.Padding(4)
        Me.LB_FURI.Name = "LB_FURI"
        Me.LB_FURI.ReadOnly = True
        Me.LB_FURI.Size = New System.Drawing.Size(167, 19)
        Me.LB_FURI.TabIndex = 322
        Me.LB_FURI.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 64)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 325
        Me.Label6.Text = "保険者番号："
        '
        'LB_BSDEY
        '
        Me.LB_BSDEY.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_BSDEY.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_BSDEY.Location = New System.Drawing.Point(107, 167)
        Me.LB_BSDEY.Margin = New System.Windows.Forms.Padding(4)
        Me.LB_BSDEY.Name = "LB_BSDEY"
        Me.LB_BSDEY.ReadOnly = True
        Me.LB_BSDEY.Size = New System.Drawing.Size(272, 16)
        Me.LB_BSDEY.TabIndex = 334
        Me.LB_BSDEY.TabStop = False
        Me.LB_BSDEY.Text = "昭和 25年 06月 02日 ( ７０歳 )"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(54, 91)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 16)
        Me.Label10.TabIndex = 326
        Me.Label10.Text = "記号："
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(54, 114)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 16)
        Me.Label12.TabIndex = 327
        Me.Label12.Text = "番号："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(22, 166)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 333
        Me.Label5.Text = "生年月日："
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(54, 139)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 16)
        Me.Label14.TabIndex = 328
        Me.Label14.Text = "枝番："
        '
        'LB_HO3
        '
        Me.LB_HO3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_HO3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_HO3.Location = New System.Drawing.Point(107, 139)
        Me.LB_HO3.Margin = New System.Windows.Forms.Padding(4)
        Me.LB_HO3.Name = "LB_HO3"
        Me.LB_HO3.ReadOnly = True
        Me.LB_HO3.Size = New System.Drawing.Size(41, 16)
        Me.LB_HO3.TabIndex = 332
        Me.LB_HO3.TabStop = False
        '
        'LB_HO0
        '
        Me.LB_HO0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_HO0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_HO0.Location = New System.Drawing.Point(108, 64)
        Me.LB_HO0.Margin = New System.Windows.Forms.Padding(4)
        Me.LB_HO0.Name = "LB_HO0"
        Me.LB_HO0.ReadOnly = True
        Me.LB_HO0.Size = New System.Drawing.Size(113, 19)
        Me.LB_HO0.TabIndex = 329
        Me.LB_HO0.TabStop = False
        '
        'LB_HO2
        '
        Me.LB_HO2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_HO2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_HO2.Location = New System.Drawing.Point(107, 115)
        Me.LB_HO2.Margin = New System.Windows.Forms.Padding(4)
        Me.LB_HO2.Name = "LB_HO2"
        Me.LB_HO2.ReadOnly = True
        Me.LB_HO2.Size = New System.Drawing.Size(167, 16)
        Me.LB_HO2.TabIndex = 331
        Me.LB_HO2.TabStop = False
        '
        'LB_HO1
        '
        Me.LB_HO1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_HO1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_HO1.Location = New System.Drawing.Point(107, 91)
        Me.LB_HO1.Margin = New System.Windows.Forms.Padding(4)
        Me.LB_HO1.Name = "LB_HO1"
        Me.LB_HO1.ReadOnly = True
        Me.LB_HO1.Size = New System.Drawing.Size(167, 16)
        Me.LB_HO1.TabIndex = 330
        Me.LB_HO1.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.PictureBox1.Location = New System.Drawing.Point(16, 292)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(530, 4)
        Me.PictureBox1.TabIndex = 337
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 252)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 16)
        Me.Label3.TabIndex = 335
        Me.Label3.Text = "メッセージ："
        '
        'KEY_QUIT01
        '
        Me.KEY_QUIT01.Location = New System.Drawing.Point(408, 16)
        Me.KEY_QUIT01.Name = "KEY_QUIT01"
        Me.KEY_QUIT01.Size = New System.Drawing.Size(72, 36)
        Me.KEY_QUIT01.TabIndex = 293
        Me.KEY_QUIT01.Text = "END"
        Me.KEY_QUIT01.UseVisualStyleBackColor = True
        Me.KEY_QUIT01.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(52, 16)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 324
        Me.Label4.Text = "保険："
        '
        'ARULB2
        '
        Me.ARULB2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ARULB2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ARULB2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ARULB2.Location = New System.Drawing.Point(104, 10)
        Me.ARULB2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ARULB2.Name = "ARULB2"
        Me.ARULB2.Size = New System.Drawing.Size(436, 26)
        Me.ARULB2.TabIndex = 320
        Me.ARULB2.Text = "Label3"
        Me.ARULB2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KEY_END01
        '
        Me.KEY_END01.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.KEY_END01.Location = New System.Drawing.Point(448, 272)
        Me.KEY_END01.Name = "KEY_END01"
        Me.KEY_END01.Size = New System.Drawing.Size(90, 38)
        Me.KEY_END01.TabIndex = 241
        Me.KEY_END01.Text = "閉じる"
        Me.KEY_END01.UseVisualStyleBackColor = False
        '
        'PANEL2
        '
        Me.PANEL2.Controls.Add(Me.PEGBT02)
        Me.PANEL2.Controls.Add(Me.PEGBT01)
        Me.PANEL2.Controls.Add(Me.PEGBT00)
        Me.PANEL2.Controls.Add(Me.MASK2)
        Me.PANEL2.Controls.Add(Me.TK_EN1)
        Me.PANEL2.Controls.Add(Me.Label30)
        Me.PANEL2.Controls.Add(Me.TK_ST1)
        Me.PANEL2.Controls.Add(Me.Label31)
        Me.PANEL2.Controls.Add(Me.TK_KIN1)
        Me.PANEL2.Controls.Add(Me.Label32)
        Me.PANEL2.Controls.Add(Me.TK_KUBUN1)
        Me.PANEL2.Controls.Add(Me.Label29)
        Me.PANEL2.Location = New System.Drawing.Point(4, 152)
        Me.PANEL2.Name = "PANEL2"
        Me.PANEL2.Size = New System.Drawing.Size(540, 108)
        Me.PANEL2.TabIndex = 338
        Me.PANEL2.TabStop = False
        Me.PANEL2.Text = "特定疾病療養受療証"
        '
        'PEGBT02
        '
        Me.PEGBT02.Appearance = System.Windows.Forms.Appearance.Button
        Me.PEGBT02.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PEGBT02.Location = New System.Drawing.Point(492, 72)
        Me.PEGBT02.Name = "PEGBT02"
        Me.PEGBT02.Size = New System.Drawing.Size(40, 28)
        Me.PEGBT02.TabIndex = 342
        Me.PEGBT02.TabStop = True
        Me.PEGBT02.Text = "3"
        Me.PEGBT02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PEGBT02.UseVisualStyleBackColor = True
        '
        'PEGBT01
        '
        Me.PEGBT01.Appearance = System.Windows.Forms.Appearance.Button
        Me.PEGBT01.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PEGBT01.Location = New System.Drawing.Point(448, 72)
        Me.PEGBT01.Name = "PEGBT01"
        Me.PEGBT01.Size = New System.Drawing.Size(40, 28)
        Me.PEGBT01.TabIndex = 341
        Me.PEGBT01.TabStop = True
        Me.PEGBT01.Text = "2"
        Me.PEGBT01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PEGBT01.UseVisualStyleBackColor = True
        '
        'PEGBT00
        '
        Me.PEGBT00.Appearance = System.Windows.Forms.Appearance.Button
        Me.PEGBT00.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PEGBT00.Location = New System.Drawing.Point(404, 72)
        Me.PEGBT00.Name = "PEGBT00"
        Me.PEGBT00.Size = New System.Drawing.Size(40, 28)
        Me.PEGBT00.TabIndex = 340
        Me.PEGBT00.TabStop = True
        Me.PEGBT00.Text = "1"
        Me.PEGBT00.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PEGBT00.UseVisualStyleBackColor = True
        '
        'MASK2
        '
        Me.MASK2.Controls.Add(Me.Label8)
        Me.MASK2.Location = New System.Drawing.Point(12, 24)
        Me.MASK2.Name = "MASK2"
        Me.MASK2.Size = New System.Drawing.Size(8, 76)
        Me.MASK2.TabIndex = 313
        Me.MASK2.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(212, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 16)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "同意なし"
        '
        'TK_EN1
        '
        Me.TK_EN1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TK_EN1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TK_EN1.Location = New System.Drawing.Point(100, 76)
        Me.TK_EN1.Name = "TK_EN1"
        Me.TK_EN1.ReadOnly = True
        Me.TK_EN1.Size = New System.Drawing.Size(164, 16)
        Me.TK_EN1.TabIndex = 312
        Me.TK_EN1.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(31, 76)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(64, 16)
        Me.Label30.TabIndex = 311
        Me.Label30.Text = "終了日："
        '
        'TK_ST1
        '
        Me.TK_ST1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TK_ST1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TK_ST1.Location = New System.Drawing.Point(100, 52)
        Me.TK_ST1.Name = "TK_ST1"
        Me.TK_ST1.ReadOnly = True
        Me.TK_ST1.Size = New System.Drawing.Size(164, 16)
        Me.TK_ST1.TabIndex = 310
        Me.TK_ST1.TabStop = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(32, 52)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(64, 16)
        Me.Label31.TabIndex = 309
        Me.Label31.Text = "開始日："
        '
        'TK_KIN1
        '
        Me.TK_KIN1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TK_KIN1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TK_KIN1.Location = New System.Drawing.Point(356, 52)
        Me.TK_KIN1.Name = "TK_KIN1"
        Me.TK_KIN1.ReadOnly = True
        Me.TK_KIN1.Size = New System.Drawing.Size(100, 16)
        Me.TK_KIN1.TabIndex = 308
        Me.TK_KIN1.TabStop = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(272, 52)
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
        'PANEL1
        '
        Me.PANEL1.Controls.Add(Me.MASK1)
        Me.PANEL1.Controls.Add(Me.KN_BTDEY)
        Me.PANEL1.Controls.Add(Me.Label28)
        Me.PANEL1.Controls.Add(Me.KN_EN)
        Me.PANEL1.Controls.Add(Me.Label26)
        Me.PANEL1.Controls.Add(Me.KN_ST)
        Me.PANEL1.Controls.Add(Me.Label27)
        Me.PANEL1.Controls.Add(Me.KN_SYUMOJ)
        Me.PANEL1.Controls.Add(Me.Label24)
        Me.PANEL1.Controls.Add(Me.KN_KUNMEI)
        Me.PANEL1.Controls.Add(Me.Label25)
        Me.PANEL1.Location = New System.Drawing.Point(4, 40)
        Me.PANEL1.Name = "PANEL1"
        Me.PANEL1.Size = New System.Drawing.Size(540, 104)
        Me.PANEL1.TabIndex = 337
        Me.PANEL1.TabStop = False
        Me.PANEL1.Text = "限度額適用認定証"
        '
        'MASK1
        '
        Me.MASK1.Controls.Add(Me.Label7)
        Me.MASK1.Location = New System.Drawing.Point(12, 24)
        Me.MASK1.Name = "MASK1"
        Me.MASK1.Size = New System.Drawing.Size(8, 72)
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
        Me.KN_BTDEY.Location = New System.Drawing.Point(356, 76)
        Me.KN_BTDEY.Name = "KN_BTDEY"
        Me.KN_BTDEY.ReadOnly = True
        Me.KN_BTDEY.Size = New System.Drawing.Size(164, 16)
        Me.KN_BTDEY.TabIndex = 308
        Me.KN_BTDEY.TabStop = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(272, 76)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(80, 16)
        Me.Label28.TabIndex = 307
        Me.Label28.Text = "長期入院："
        '
        'KN_EN
        '
        Me.KN_EN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KN_EN.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KN_EN.Location = New System.Drawing.Point(100, 76)
        Me.KN_EN.Name = "KN_EN"
        Me.KN_EN.ReadOnly = True
        Me.KN_EN.Size = New System.Drawing.Size(164, 16)
        Me.KN_EN.TabIndex = 306
        Me.KN_EN.TabStop = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(32, 76)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(64, 16)
        Me.Label26.TabIndex = 305
        Me.Label26.Text = "終了日："
        '
        'KN_ST
        '
        Me.KN_ST.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KN_ST.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KN_ST.Location = New System.Drawing.Point(100, 52)
        Me.KN_ST.Name = "KN_ST"
        Me.KN_ST.ReadOnly = True
        Me.KN_ST.Size = New System.Drawing.Size(164, 16)
        Me.KN_ST.TabIndex = 304
        Me.KN_ST.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(32, 52)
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
        Me.PANELC.BackColor = System.Drawing.SystemColors.Control
        Me.PANELC.Controls.Add(Me.LB_HONA)
        Me.PANELC.Controls.Add(Me.Label11)
        Me.PANELC.Controls.Add(Me.Label1)
        Me.PANELC.Controls.Add(Me.KD_BOTCB)
        Me.PANELC.Controls.Add(Me.PANEL2)
        Me.PANELC.Controls.Add(Me.PANEL1)
        Me.PANELC.Controls.Add(Me.KEY_END01)
        Me.PANELC.Location = New System.Drawing.Point(8, 544)
        Me.PANELC.Name = "PANELC"
        Me.PANELC.Size = New System.Drawing.Size(552, 312)
        Me.PANELC.TabIndex = 245
        '
        'LB_HONA
        '
        Me.LB_HONA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_HONA.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_HONA.Location = New System.Drawing.Point(104, 0)
        Me.LB_HONA.Multiline = True
        Me.LB_HONA.Name = "LB_HONA"
        Me.LB_HONA.ReadOnly = True
        Me.LB_HONA.Size = New System.Drawing.Size(184, 36)
        Me.LB_HONA.TabIndex = 336
        Me.LB_HONA.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 16)
        Me.Label11.TabIndex = 335
        Me.Label11.Text = "保険者名称："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(300, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 340
        Me.Label1.Text = "減額認定証："
        '
        'KD_BOTCB
        '
        Me.KD_BOTCB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KD_BOTCB.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KD_BOTCB.Location = New System.Drawing.Point(400, 0)
        Me.KD_BOTCB.Multiline = True
        Me.KD_BOTCB.Name = "KD_BOTCB"
        Me.KD_BOTCB.ReadOnly = True
        Me.KD_BOTCB.Size = New System.Drawing.Size(144, 36)
        Me.KD_BOTCB.TabIndex = 339
        Me.KD_BOTCB.TabStop = False
        '
        'SEN_L
        '
        Me.SEN_L.BackColor = System.Drawing.Color.DodgerBlue
        Me.SEN_L.Location = New System.Drawing.Point(4, 36)
        Me.SEN_L.Name = "SEN_L"
        Me.SEN_L.Size = New System.Drawing.Size(4, 72)
        Me.SEN_L.TabIndex = 246
        '
        'SEN_R
        '
        Me.SEN_R.BackColor = System.Drawing.Color.DodgerBlue
        Me.SEN_R.Location = New System.Drawing.Point(560, 8)
        Me.SEN_R.Name = "SEN_R"
        Me.SEN_R.Size = New System.Drawing.Size(4, 52)
        Me.SEN_R.TabIndex = 247
        '
        'SEN_U
        '
        Me.SEN_U.BackColor = System.Drawing.Color.DodgerBlue
        Me.SEN_U.Location = New System.Drawing.Point(40, 0)
        Me.SEN_U.Name = "SEN_U"
        Me.SEN_U.Size = New System.Drawing.Size(80, 4)
        Me.SEN_U.TabIndex = 248
        '
        'SEN_D
        '
        Me.SEN_D.BackColor = System.Drawing.Color.DodgerBlue
        Me.SEN_D.Location = New System.Drawing.Point(188, 860)
        Me.SEN_D.Name = "SEN_D"
        Me.SEN_D.Size = New System.Drawing.Size(44, 4)
        Me.SEN_D.TabIndex = 249
        '
        'GRAFM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(564, 724)
        Me.Controls.Add(Me.SEN_D)
        Me.Controls.Add(Me.SEN_U)
        Me.Controls.Add(Me.SEN_R)
        Me.Controls.Add(Me.SEN_L)
        Me.Controls.Add(Me.PANELC)
        Me.Controls.Add(Me.PANELB)
        Me.Controls.Add(Me.PANELA)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GRAFM"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "資格確認（登録済み患者）比較確認"
        CType(Me.PGRD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HGRD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PANELA.ResumeLayout(False)
        Me.PANELA.PerformLayout()
        Me.PANELB.ResumeLayout(False)
        Me.PANELB.PerformLayout()
        Me.PANEL_X.ResumeLayout(False)
        Me.PANEL_X.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PANEL2.ResumeLayout(False)
        Me.PANEL2.PerformLayout()
        Me.MASK2.ResumeLayout(False)
        Me.MASK2.PerformLayout()
        Me.PANEL1.ResumeLayout(False)
        Me.PANEL1.PerformLayout()
        Me.MASK1.ResumeLayout(False)
        Me.MASK1.PerformLayout()
        Me.PANELC.ResumeLayout(False)
        Me.PANELC.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PGRD As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents HGRD As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents KEY_END00 As System.Windows.Forms.Button
    Friend WithEvents ARULB As System.Windows.Forms.Label
    Friend WithEvents PANELA As System.Windows.Forms.Panel
    Friend WithEvents PANELB As System.Windows.Forms.Panel
    Friend WithEvents KEY_END01 As System.Windows.Forms.Button
    Friend WithEvents KEY_QUIT00 As System.Windows.Forms.Button
    Friend WithEvents KEY_QUIT01 As System.Windows.Forms.Button
    Friend WithEvents PANEL2 As System.Windows.Forms.GroupBox
    Friend WithEvents MASK2 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TK_EN1 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TK_ST1 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TK_KIN1 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TK_KUBUN1 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents PANEL1 As System.Windows.Forms.GroupBox
    Friend WithEvents MASK1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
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
    Friend WithEvents Label3 As System.Windows.Forms.Label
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
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ARULB2 As System.Windows.Forms.Label
    Friend WithEvents LB_FURI As System.Windows.Forms.TextBox
    Friend WithEvents LB_NAME As System.Windows.Forms.TextBox
    Friend WithEvents PANELC As System.Windows.Forms.Panel
    Friend WithEvents KEY_HEN As System.Windows.Forms.Button
    Friend WithEvents KD_BOTCB As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PANEL_X As System.Windows.Forms.Panel
    Friend WithEvents LB_HONA As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents SEN_L As System.Windows.Forms.Panel
    Friend WithEvents SEN_R As System.Windows.Forms.Panel
    Friend WithEvents SEN_U As System.Windows.Forms.Panel
    Friend WithEvents SEN_D As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents KD_HOKBN As System.Windows.Forms.TextBox
    Friend WithEvents PEGBT02 As System.Windows.Forms.RadioButton
    Friend WithEvents PEGBT01 As System.Windows.Forms.RadioButton
    Friend WithEvents PEGBT00 As System.Windows.Forms.RadioButton
    Friend WithEvents PT_ERRSTR As System.Windows.Forms.TextBox
    Friend WithEvents ARUTYLB2 As System.Windows.Forms.Label
    Friend WithEvents ARUTYLB As System.Windows.Forms.Label
    Friend WithEvents LB_OMCB As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
End Class
