<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HOSPFM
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.YAKU_NUD = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.KEY_OK = New System.Windows.Forms.Button()
        Me.KEY_END = New System.Windows.Forms.Button()
        CType(Me.YAKU_NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "薬剤情報の取得期間"
        '
        'YAKU_NUD
        '
        Me.YAKU_NUD.Location = New System.Drawing.Point(176, 18)
        Me.YAKU_NUD.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.YAKU_NUD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.YAKU_NUD.Name = "YAKU_NUD"
        Me.YAKU_NUD.Size = New System.Drawing.Size(60, 23)
        Me.YAKU_NUD.TabIndex = 1
        Me.YAKU_NUD.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(244, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "ヶ月"
        '
        'KEY_OK
        '
        Me.KEY_OK.Location = New System.Drawing.Point(96, 60)
        Me.KEY_OK.Name = "KEY_OK"
        Me.KEY_OK.Size = New System.Drawing.Size(92, 36)
        Me.KEY_OK.TabIndex = 3
        Me.KEY_OK.Text = "決定"
        Me.KEY_OK.UseVisualStyleBackColor = True
        '
        'KEY_END
        '
        Me.KEY_END.Location = New System.Drawing.Point(196, 60)
        Me.KEY_END.Name = "KEY_END"
        Me.KEY_END.Size = New System.Drawing.Size(92, 36)
        Me.KEY_END.TabIndex = 4
        Me.KEY_END.Text = "閉じる"
        Me.KEY_END.UseVisualStyleBackColor = True
        '
        'HOSPFM
        '
        Me.AcceptButton = Me.KEY_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.KEY_END
        Me.ClientSize = New System.Drawing.Size(304, 108)
        Me.Controls.Add(Me.KEY_END)
        Me.Controls.Add(Me.KEY_OK)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.YAKU_NUD)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "HOSPFM"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HOSPFM"
        CType(Me.YAKU_NUD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents YAKU_NUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents KEY_OK As System.Windows.Forms.Button
    Friend WithEvents KEY_END As System.Windows.Forms.Button
End Class
