<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FUTAGO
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FUTAGO))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.KEY_OK = New System.Windows.Forms.Button
        Me.BGRD = New System.Windows.Forms.DataGridView
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.KEY_QUIT = New System.Windows.Forms.Button
        Me.KEY_END = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TX_TOSILB = New System.Windows.Forms.TextBox
        Me.LB_HO0 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.LB_HO1 = New System.Windows.Forms.TextBox
        Me.ARULB2 = New System.Windows.Forms.Label
        Me.LB_HO2 = New System.Windows.Forms.TextBox
        Me.LB_BSDEY = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.BGRD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.KEY_OK)
        Me.Panel1.Controls.Add(Me.BGRD)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.KEY_QUIT)
        Me.Panel1.Controls.Add(Me.KEY_END)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.TX_TOSILB)
        Me.Panel1.Controls.Add(Me.LB_HO0)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.LB_HO1)
        Me.Panel1.Controls.Add(Me.ARULB2)
        Me.Panel1.Controls.Add(Me.LB_HO2)
        Me.Panel1.Controls.Add(Me.LB_BSDEY)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Location = New System.Drawing.Point(4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(432, 472)
        Me.Panel1.TabIndex = 270
        '
        'KEY_OK
        '
        Me.KEY_OK.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.KEY_OK.Location = New System.Drawing.Point(152, 424)
        Me.KEY_OK.Name = "KEY_OK"
        Me.KEY_OK.Size = New System.Drawing.Size(104, 36)
        Me.KEY_OK.TabIndex = 298
        Me.KEY_OK.Text = "選択決定"
        Me.KEY_OK.UseVisualStyleBackColor = False
        '
        'BGRD
        '
        Me.BGRD.AllowUserToAddRows = False
        Me.BGRD.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.BGRD.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.BGRD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.BGRD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.BGRD.Location = New System.Drawing.Point(60, 252)
        Me.BGRD.Name = "BGRD"
        Me.BGRD.RowHeadersVisible = False
        Me.BGRD.RowTemplate.Height = 21
        Me.BGRD.Size = New System.Drawing.Size(328, 132)
        Me.BGRD.TabIndex = 297
        Me.BGRD.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 253
        Me.PictureBox1.TabStop = False
        '
        'KEY_QUIT
        '
        Me.KEY_QUIT.Location = New System.Drawing.Point(32, 424)
        Me.KEY_QUIT.Name = "KEY_QUIT"
        Me.KEY_QUIT.Size = New System.Drawing.Size(84, 36)
        Me.KEY_QUIT.TabIndex = 268
        Me.KEY_QUIT.Text = "END"
        Me.KEY_QUIT.UseVisualStyleBackColor = True
        Me.KEY_QUIT.Visible = False
        '
        'KEY_END
        '
        Me.KEY_END.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.KEY_END.Location = New System.Drawing.Point(288, 424)
        Me.KEY_END.Name = "KEY_END"
        Me.KEY_END.Size = New System.Drawing.Size(92, 36)
        Me.KEY_END.TabIndex = 1
        Me.KEY_END.Text = "閉じる"
        Me.KEY_END.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(44, 76)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "保険者番号："
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(92, 111)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 16)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "記号："
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(92, 140)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 16)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "番号："
        '
        'TX_TOSILB
        '
        Me.TX_TOSILB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TX_TOSILB.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TX_TOSILB.Location = New System.Drawing.Point(144, 200)
        Me.TX_TOSILB.Name = "TX_TOSILB"
        Me.TX_TOSILB.ReadOnly = True
        Me.TX_TOSILB.Size = New System.Drawing.Size(100, 21)
        Me.TX_TOSILB.TabIndex = 254
        '
        'LB_HO0
        '
        Me.LB_HO0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_HO0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_HO0.Location = New System.Drawing.Point(144, 72)
        Me.LB_HO0.Name = "LB_HO0"
        Me.LB_HO0.ReadOnly = True
        Me.LB_HO0.Size = New System.Drawing.Size(164, 21)
        Me.LB_HO0.TabIndex = 39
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
        'LB_HO1
        '
        Me.LB_HO1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_HO1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_HO1.Location = New System.Drawing.Point(144, 108)
        Me.LB_HO1.Name = "LB_HO1"
        Me.LB_HO1.ReadOnly = True
        Me.LB_HO1.Size = New System.Drawing.Size(167, 21)
        Me.LB_HO1.TabIndex = 40
        '
        'ARULB2
        '
        Me.ARULB2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ARULB2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ARULB2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ARULB2.Location = New System.Drawing.Point(144, 20)
        Me.ARULB2.Name = "ARULB2"
        Me.ARULB2.Size = New System.Drawing.Size(268, 28)
        Me.ARULB2.TabIndex = 251
        Me.ARULB2.Text = "Label3"
        Me.ARULB2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_HO2
        '
        Me.LB_HO2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_HO2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_HO2.Location = New System.Drawing.Point(144, 136)
        Me.LB_HO2.Name = "LB_HO2"
        Me.LB_HO2.ReadOnly = True
        Me.LB_HO2.Size = New System.Drawing.Size(167, 21)
        Me.LB_HO2.TabIndex = 41
        '
        'LB_BSDEY
        '
        Me.LB_BSDEY.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_BSDEY.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_BSDEY.Location = New System.Drawing.Point(144, 172)
        Me.LB_BSDEY.Name = "LB_BSDEY"
        Me.LB_BSDEY.ReadOnly = True
        Me.LB_BSDEY.Size = New System.Drawing.Size(214, 21)
        Me.LB_BSDEY.TabIndex = 44
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(60, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "生年月日："
        '
        'FUTAGO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DodgerBlue
        Me.ClientSize = New System.Drawing.Size(442, 483)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FUTAGO"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FUTAGO"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.BGRD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents KEY_QUIT As System.Windows.Forms.Button
    Friend WithEvents KEY_END As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TX_TOSILB As System.Windows.Forms.TextBox
    Friend WithEvents LB_HO0 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LB_HO1 As System.Windows.Forms.TextBox
    Friend WithEvents ARULB2 As System.Windows.Forms.Label
    Friend WithEvents LB_HO2 As System.Windows.Forms.TextBox
    Friend WithEvents LB_BSDEY As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BGRD As System.Windows.Forms.DataGridView
    Friend WithEvents KEY_OK As System.Windows.Forms.Button
End Class
