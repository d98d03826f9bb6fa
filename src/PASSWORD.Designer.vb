<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PASSWORD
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PASSWORD))
        Me.FRAM = New System.Windows.Forms.GroupBox()
        Me.PASCHK = New System.Windows.Forms.CheckBox()
        Me.SVERTX02 = New System.Windows.Forms.TextBox()
        Me.LOGLB2 = New System.Windows.Forms.Label()
        Me.SVERTX01 = New System.Windows.Forms.TextBox()
        Me.LOGLB1 = New System.Windows.Forms.Label()
        Me.SVERTX00 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.KEY_OK = New System.Windows.Forms.Button()
        Me.KEY_END = New System.Windows.Forms.Button()
        Me.FRAM.SuspendLayout()
        Me.SuspendLayout()
        '
        'FRAM
        '
        Me.FRAM.Controls.Add(Me.PASCHK)
        Me.FRAM.Controls.Add(Me.SVERTX02)
        Me.FRAM.Controls.Add(Me.LOGLB2)
        Me.FRAM.Controls.Add(Me.SVERTX01)
        Me.FRAM.Controls.Add(Me.LOGLB1)
        Me.FRAM.Controls.Add(Me.SVERTX00)
        Me.FRAM.Controls.Add(Me.Label1)
        Me.FRAM.Location = New System.Drawing.Point(12, 12)
        Me.FRAM.Name = "FRAM"
        Me.FRAM.Size = New System.Drawing.Size(332, 140)
        Me.FRAM.TabIndex = 0
        Me.FRAM.TabStop = False
        Me.FRAM.Text = "サーバーへの接続 ( Windows 認証 )"
        '
        'PASCHK
        '
        Me.PASCHK.AutoSize = True
        Me.PASCHK.Location = New System.Drawing.Point(96, 112)
        Me.PASCHK.Name = "PASCHK"
        Me.PASCHK.Size = New System.Drawing.Size(143, 17)
        Me.PASCHK.TabIndex = 1
        Me.PASCHK.Text = "パスワードを保存する"
        Me.PASCHK.UseVisualStyleBackColor = True
        '
        'SVERTX02
        '
        Me.SVERTX02.BackColor = System.Drawing.SystemColors.Control
        Me.SVERTX02.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.SVERTX02.Location = New System.Drawing.Point(96, 84)
        Me.SVERTX02.Name = "SVERTX02"
        Me.SVERTX02.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.SVERTX02.Size = New System.Drawing.Size(224, 20)
        Me.SVERTX02.TabIndex = 6
        '
        'LOGLB2
        '
        Me.LOGLB2.AutoSize = True
        Me.LOGLB2.Location = New System.Drawing.Point(8, 88)
        Me.LOGLB2.Name = "LOGLB2"
        Me.LOGLB2.Size = New System.Drawing.Size(81, 13)
        Me.LOGLB2.TabIndex = 5
        Me.LOGLB2.Text = "パスワード(&P)"
        '
        'SVERTX01
        '
        Me.SVERTX01.BackColor = System.Drawing.SystemColors.Control
        Me.SVERTX01.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.SVERTX01.Location = New System.Drawing.Point(96, 56)
        Me.SVERTX01.Name = "SVERTX01"
        Me.SVERTX01.Size = New System.Drawing.Size(224, 20)
        Me.SVERTX01.TabIndex = 4
        '
        'LOGLB1
        '
        Me.LOGLB1.AutoSize = True
        Me.LOGLB1.Location = New System.Drawing.Point(8, 60)
        Me.LOGLB1.Name = "LOGLB1"
        Me.LOGLB1.Size = New System.Drawing.Size(66, 13)
        Me.LOGLB1.TabIndex = 3
        Me.LOGLB1.Text = "ログイン(&L)"
        '
        'SVERTX00
        '
        Me.SVERTX00.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.SVERTX00.Location = New System.Drawing.Point(96, 24)
        Me.SVERTX00.Name = "SVERTX00"
        Me.SVERTX00.Size = New System.Drawing.Size(224, 20)
        Me.SVERTX00.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "サーバー名(&S)"
        '
        'KEY_OK
        '
        Me.KEY_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KEY_OK.Location = New System.Drawing.Point(108, 172)
        Me.KEY_OK.Name = "KEY_OK"
        Me.KEY_OK.Size = New System.Drawing.Size(108, 28)
        Me.KEY_OK.TabIndex = 1
        Me.KEY_OK.Text = "開始(&C)"
        Me.KEY_OK.UseVisualStyleBackColor = True
        '
        'KEY_END
        '
        Me.KEY_END.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KEY_END.Location = New System.Drawing.Point(228, 172)
        Me.KEY_END.Name = "KEY_END"
        Me.KEY_END.Size = New System.Drawing.Size(108, 28)
        Me.KEY_END.TabIndex = 2
        Me.KEY_END.Text = "キャンセル(&N)"
        Me.KEY_END.UseVisualStyleBackColor = True
        '
        'PASSWORD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(352, 213)
        Me.Controls.Add(Me.KEY_END)
        Me.Controls.Add(Me.KEY_OK)
        Me.Controls.Add(Me.FRAM)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PASSWORD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ログイン"
        Me.FRAM.ResumeLayout(False)
        Me.FRAM.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FRAM As System.Windows.Forms.GroupBox
    Friend WithEvents PASCHK As System.Windows.Forms.CheckBox
    Friend WithEvents SVERTX02 As System.Windows.Forms.TextBox
    Friend WithEvents LOGLB2 As System.Windows.Forms.Label
    Friend WithEvents SVERTX01 As System.Windows.Forms.TextBox
    Friend WithEvents LOGLB1 As System.Windows.Forms.Label
    Friend WithEvents SVERTX00 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents KEY_OK As System.Windows.Forms.Button
    Friend WithEvents KEY_END As System.Windows.Forms.Button
End Class
