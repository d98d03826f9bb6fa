<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ERRFM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ERRFM))
        Me.KEY_END = New System.Windows.Forms.Button()
        Me.LB_HO3 = New System.Windows.Forms.TextBox()
        Me.LB_HO2 = New System.Windows.Forms.TextBox()
        Me.LB_HO1 = New System.Windows.Forms.TextBox()
        Me.LB_HO0 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LB_BSDEY = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ARULB2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TX_TOSILB = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LB_FURI = New System.Windows.Forms.TextBox()
        Me.LB_NAME = New System.Windows.Forms.TextBox()
        Me.KEY_QUIT = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LABE_N = New System.Windows.Forms.Label()
        Me.LABE_F = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KEY_END
        '
        Me.KEY_END.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.KEY_END.Location = New System.Drawing.Point(424, 316)
        Me.KEY_END.Name = "KEY_END"
        Me.KEY_END.Size = New System.Drawing.Size(92, 36)
        Me.KEY_END.TabIndex = 1
        Me.KEY_END.Text = "閉じる"
        Me.KEY_END.UseVisualStyleBackColor = False
        '
        'LB_HO3
        '
        Me.LB_HO3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_HO3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_HO3.Location = New System.Drawing.Point(144, 216)
        Me.LB_HO3.Name = "LB_HO3"
        Me.LB_HO3.ReadOnly = True
        Me.LB_HO3.Size = New System.Drawing.Size(40, 21)
        Me.LB_HO3.TabIndex = 42
        '
        'LB_HO2
        '
        Me.LB_HO2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_HO2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_HO2.Location = New System.Drawing.Point(144, 188)
        Me.LB_HO2.Name = "LB_HO2"
        Me.LB_HO2.ReadOnly = True
        Me.LB_HO2.Size = New System.Drawing.Size(167, 21)
        Me.LB_HO2.TabIndex = 41
        '
        'LB_HO1
        '
        Me.LB_HO1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_HO1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_HO1.Location = New System.Drawing.Point(144, 160)
        Me.LB_HO1.Name = "LB_HO1"
        Me.LB_HO1.ReadOnly = True
        Me.LB_HO1.Size = New System.Drawing.Size(167, 21)
        Me.LB_HO1.TabIndex = 40
        '
        'LB_HO0
        '
        Me.LB_HO0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_HO0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_HO0.Location = New System.Drawing.Point(144, 124)
        Me.LB_HO0.Name = "LB_HO0"
        Me.LB_HO0.ReadOnly = True
        Me.LB_HO0.Size = New System.Drawing.Size(164, 21)
        Me.LB_HO0.TabIndex = 39
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(89, 217)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 16)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "枝番："
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(92, 192)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 16)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "番号："
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(92, 163)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 16)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "記号："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(44, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "保険者番号："
        '
        'LB_BSDEY
        '
        Me.LB_BSDEY.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_BSDEY.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_BSDEY.Location = New System.Drawing.Point(144, 252)
        Me.LB_BSDEY.Name = "LB_BSDEY"
        Me.LB_BSDEY.ReadOnly = True
        Me.LB_BSDEY.Size = New System.Drawing.Size(214, 21)
        Me.LB_BSDEY.TabIndex = 44
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(60, 256)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "生年月日："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(92, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 252
        Me.Label4.Text = "保険："
        '
        'ARULB2
        '
        Me.ARULB2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ARULB2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ARULB2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ARULB2.Location = New System.Drawing.Point(144, 24)
        Me.ARULB2.Name = "ARULB2"
        Me.ARULB2.Size = New System.Drawing.Size(388, 24)
        Me.ARULB2.TabIndex = 251
        Me.ARULB2.Text = "Label3"
        Me.ARULB2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 36)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 253
        Me.PictureBox1.TabStop = False
        '
        'TX_TOSILB
        '
        Me.TX_TOSILB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TX_TOSILB.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TX_TOSILB.Location = New System.Drawing.Point(144, 280)
        Me.TX_TOSILB.Name = "TX_TOSILB"
        Me.TX_TOSILB.ReadOnly = True
        Me.TX_TOSILB.Size = New System.Drawing.Size(100, 21)
        Me.TX_TOSILB.TabIndex = 254
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(93, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 267
        Me.Label3.Text = "氏名："
        '
        'LB_FURI
        '
        Me.LB_FURI.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_FURI.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_FURI.Location = New System.Drawing.Point(144, 64)
        Me.LB_FURI.Name = "LB_FURI"
        Me.LB_FURI.ReadOnly = True
        Me.LB_FURI.Size = New System.Drawing.Size(212, 21)
        Me.LB_FURI.TabIndex = 266
        '
        'LB_NAME
        '
        Me.LB_NAME.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_NAME.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_NAME.Location = New System.Drawing.Point(144, 87)
        Me.LB_NAME.Name = "LB_NAME"
        Me.LB_NAME.ReadOnly = True
        Me.LB_NAME.Size = New System.Drawing.Size(212, 21)
        Me.LB_NAME.TabIndex = 265
        '
        'KEY_QUIT
        '
        Me.KEY_QUIT.Location = New System.Drawing.Point(32, 316)
        Me.KEY_QUIT.Name = "KEY_QUIT"
        Me.KEY_QUIT.Size = New System.Drawing.Size(84, 36)
        Me.KEY_QUIT.TabIndex = 268
        Me.KEY_QUIT.Text = "END"
        Me.KEY_QUIT.UseVisualStyleBackColor = True
        Me.KEY_QUIT.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.LABE_N)
        Me.Panel1.Controls.Add(Me.LABE_F)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.KEY_QUIT)
        Me.Panel1.Controls.Add(Me.KEY_END)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.LB_FURI)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.LB_NAME)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.TX_TOSILB)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.LB_HO0)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.LB_HO1)
        Me.Panel1.Controls.Add(Me.ARULB2)
        Me.Panel1.Controls.Add(Me.LB_HO2)
        Me.Panel1.Controls.Add(Me.LB_BSDEY)
        Me.Panel1.Controls.Add(Me.LB_HO3)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Location = New System.Drawing.Point(4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(544, 372)
        Me.Panel1.TabIndex = 269
        '
        'LABE_N
        '
        Me.LABE_N.AutoSize = True
        Me.LABE_N.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LABE_N.Location = New System.Drawing.Point(480, 112)
        Me.LABE_N.Name = "LABE_N"
        Me.LABE_N.Size = New System.Drawing.Size(24, 16)
        Me.LABE_N.TabIndex = 341
        Me.LABE_N.Text = "×"
        Me.LABE_N.Visible = False
        '
        'LABE_F
        '
        Me.LABE_F.AutoSize = True
        Me.LABE_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LABE_F.Location = New System.Drawing.Point(480, 88)
        Me.LABE_F.Name = "LABE_F"
        Me.LABE_F.Size = New System.Drawing.Size(24, 16)
        Me.LABE_F.TabIndex = 340
        Me.LABE_F.Text = "？"
        Me.LABE_F.Visible = False
        '
        'ERRFM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DodgerBlue
        Me.ClientSize = New System.Drawing.Size(551, 380)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ERRFM"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ERRFM"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KEY_END As System.Windows.Forms.Button
    Friend WithEvents LB_HO3 As System.Windows.Forms.TextBox
    Friend WithEvents LB_HO2 As System.Windows.Forms.TextBox
    Friend WithEvents LB_HO1 As System.Windows.Forms.TextBox
    Friend WithEvents LB_HO0 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LB_BSDEY As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ARULB2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents TX_TOSILB As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents LB_FURI As TextBox
    Friend WithEvents LB_NAME As TextBox
    Friend WithEvents KEY_QUIT As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents LABE_F As Label
    Friend WithEvents LABE_N As Label
End Class
