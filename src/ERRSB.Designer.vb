<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ERRSB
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ERRSB))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.KEY_END = New System.Windows.Forms.Button()
        Me.PT_ERRSTR = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.KEY_QUIT = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 36)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 254
        Me.PictureBox1.TabStop = False
        '
        'KEY_END
        '
        Me.KEY_END.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.KEY_END.Location = New System.Drawing.Point(368, 84)
        Me.KEY_END.Name = "KEY_END"
        Me.KEY_END.Size = New System.Drawing.Size(92, 36)
        Me.KEY_END.TabIndex = 255
        Me.KEY_END.Text = "閉じる"
        Me.KEY_END.UseVisualStyleBackColor = False
        '
        'PT_ERRSTR
        '
        Me.PT_ERRSTR.BackColor = System.Drawing.SystemColors.Control
        Me.PT_ERRSTR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PT_ERRSTR.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PT_ERRSTR.ForeColor = System.Drawing.Color.Red
        Me.PT_ERRSTR.Location = New System.Drawing.Point(160, 16)
        Me.PT_ERRSTR.Multiline = True
        Me.PT_ERRSTR.Name = "PT_ERRSTR"
        Me.PT_ERRSTR.ReadOnly = True
        Me.PT_ERRSTR.Size = New System.Drawing.Size(319, 52)
        Me.PT_ERRSTR.TabIndex = 279
        Me.PT_ERRSTR.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(72, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 16)
        Me.Label1.TabIndex = 278
        Me.Label1.Text = "メッセージ："
        '
        'KEY_QUIT
        '
        Me.KEY_QUIT.Location = New System.Drawing.Point(48, 84)
        Me.KEY_QUIT.Name = "KEY_QUIT"
        Me.KEY_QUIT.Size = New System.Drawing.Size(84, 36)
        Me.KEY_QUIT.TabIndex = 280
        Me.KEY_QUIT.Text = "END"
        Me.KEY_QUIT.UseVisualStyleBackColor = True
        Me.KEY_QUIT.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.PT_ERRSTR)
        Me.Panel1.Controls.Add(Me.KEY_QUIT)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.KEY_END)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(492, 132)
        Me.Panel1.TabIndex = 281
        '
        'ERRSB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DodgerBlue
        Me.ClientSize = New System.Drawing.Size(500, 140)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ERRSB"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ERRSB"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents KEY_END As System.Windows.Forms.Button
    Friend WithEvents PT_ERRSTR As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents KEY_QUIT As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
