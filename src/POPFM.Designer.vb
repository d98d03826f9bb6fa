<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class POPFM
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
        Me.KEY_LOAD00 = New System.Windows.Forms.Button()
        Me.TOKUVEW = New System.Windows.Forms.ListView()
        Me.KEY_END = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.FXLST = New System.Windows.Forms.ListBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KEY_LOAD00
        '
        Me.KEY_LOAD00.Location = New System.Drawing.Point(8, 8)
        Me.KEY_LOAD00.Name = "KEY_LOAD00"
        Me.KEY_LOAD00.Size = New System.Drawing.Size(100, 32)
        Me.KEY_LOAD00.TabIndex = 14
        Me.KEY_LOAD00.TabStop = False
        Me.KEY_LOAD00.Text = "再表示"
        Me.KEY_LOAD00.UseVisualStyleBackColor = True
        '
        'TOKUVEW
        '
        Me.TOKUVEW.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TOKUVEW.Location = New System.Drawing.Point(8, 48)
        Me.TOKUVEW.Name = "TOKUVEW"
        Me.TOKUVEW.Size = New System.Drawing.Size(356, 552)
        Me.TOKUVEW.TabIndex = 13
        Me.TOKUVEW.TabStop = False
        Me.TOKUVEW.UseCompatibleStateImageBehavior = False
        '
        'KEY_END
        '
        Me.KEY_END.Location = New System.Drawing.Point(116, 9)
        Me.KEY_END.Margin = New System.Windows.Forms.Padding(4)
        Me.KEY_END.Name = "KEY_END"
        Me.KEY_END.Size = New System.Drawing.Size(96, 32)
        Me.KEY_END.TabIndex = 17
        Me.KEY_END.Text = "閉じる"
        Me.KEY_END.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.FXLST)
        Me.Panel1.Controls.Add(Me.TOKUVEW)
        Me.Panel1.Controls.Add(Me.KEY_END)
        Me.Panel1.Controls.Add(Me.KEY_LOAD00)
        Me.Panel1.Location = New System.Drawing.Point(6, 5)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(374, 608)
        Me.Panel1.TabIndex = 18
        '
        'FXLST
        '
        Me.FXLST.FormattingEnabled = True
        Me.FXLST.ItemHeight = 16
        Me.FXLST.Location = New System.Drawing.Point(8, 372)
        Me.FXLST.Name = "FXLST"
        Me.FXLST.Size = New System.Drawing.Size(308, 228)
        Me.FXLST.Sorted = True
        Me.FXLST.TabIndex = 18
        Me.FXLST.Visible = False
        '
        'POPFM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DodgerBlue
        Me.ClientSize = New System.Drawing.Size(385, 616)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(240, 400)
        Me.Name = "POPFM"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "資格確認履歴"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KEY_LOAD00 As System.Windows.Forms.Button
    Friend WithEvents TOKUVEW As System.Windows.Forms.ListView
    Friend WithEvents KEY_END As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents FXLST As System.Windows.Forms.ListBox
End Class
