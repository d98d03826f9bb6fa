<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TOPFM
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TOPFM))
        Me.KEY_UPDATE = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.KEY_END = New System.Windows.Forms.Button()
        Me.KEY_HOSP = New System.Windows.Forms.Button()
        Me.KEY_KEN = New System.Windows.Forms.Button()
        Me.KEY_POP = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'KEY_UPDATE
        '
        Me.KEY_UPDATE.BackColor = System.Drawing.SystemColors.Control
        Me.KEY_UPDATE.Location = New System.Drawing.Point(164, 8)
        Me.KEY_UPDATE.Name = "KEY_UPDATE"
        Me.KEY_UPDATE.Size = New System.Drawing.Size(52, 26)
        Me.KEY_UPDATE.TabIndex = 0
        Me.KEY_UPDATE.Text = "更新"
        Me.KEY_UPDATE.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'KEY_END
        '
        Me.KEY_END.Location = New System.Drawing.Point(288, 8)
        Me.KEY_END.Margin = New System.Windows.Forms.Padding(2)
        Me.KEY_END.Name = "KEY_END"
        Me.KEY_END.Size = New System.Drawing.Size(53, 26)
        Me.KEY_END.TabIndex = 1
        Me.KEY_END.TabStop = False
        Me.KEY_END.Text = "終了"
        Me.KEY_END.UseVisualStyleBackColor = True
        '
        'KEY_HOSP
        '
        Me.KEY_HOSP.Location = New System.Drawing.Point(224, 8)
        Me.KEY_HOSP.Margin = New System.Windows.Forms.Padding(2)
        Me.KEY_HOSP.Name = "KEY_HOSP"
        Me.KEY_HOSP.Size = New System.Drawing.Size(56, 26)
        Me.KEY_HOSP.TabIndex = 2
        Me.KEY_HOSP.Text = "設定"
        Me.KEY_HOSP.UseVisualStyleBackColor = True
        '
        'KEY_KEN
        '
        Me.KEY_KEN.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.KEY_KEN.Location = New System.Drawing.Point(8, 8)
        Me.KEY_KEN.Margin = New System.Windows.Forms.Padding(2)
        Me.KEY_KEN.Name = "KEY_KEN"
        Me.KEY_KEN.Size = New System.Drawing.Size(75, 26)
        Me.KEY_KEN.TabIndex = 3
        Me.KEY_KEN.TabStop = False
        Me.KEY_KEN.Text = "健診・薬情"
        Me.KEY_KEN.UseVisualStyleBackColor = False
        '
        'KEY_POP
        '
        Me.KEY_POP.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.KEY_POP.Location = New System.Drawing.Point(92, 8)
        Me.KEY_POP.Name = "KEY_POP"
        Me.KEY_POP.Size = New System.Drawing.Size(64, 26)
        Me.KEY_POP.TabIndex = 4
        Me.KEY_POP.Text = "履歴"
        Me.KEY_POP.UseVisualStyleBackColor = False
        '
        'TOPFM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(348, 40)
        Me.Controls.Add(Me.KEY_POP)
        Me.Controls.Add(Me.KEY_HOSP)
        Me.Controls.Add(Me.KEY_KEN)
        Me.Controls.Add(Me.KEY_END)
        Me.Controls.Add(Me.KEY_UPDATE)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TOPFM"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "TOPFM"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KEY_UPDATE As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents KEY_END As System.Windows.Forms.Button
    Friend WithEvents KEY_HOSP As System.Windows.Forms.Button
    Friend WithEvents KEY_KEN As System.Windows.Forms.Button
    Friend WithEvents KEY_POP As System.Windows.Forms.Button
End Class
