<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PDFSUB
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents TOKUVEW As System.Windows.Forms.ListView
    Friend WithEvents YAKUVEW As System.Windows.Forms.ListView
    Friend WithEvents KEY_LOAD00 As System.Windows.Forms.Button
    Friend WithEvents KEY_LOAD01 As System.Windows.Forms.Button
    Friend WithEvents KEY_END As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PDFCHK As System.Windows.Forms.CheckBox
    Friend WithEvents KEY_DEL01 As System.Windows.Forms.Button
    Friend WithEvents KEY_DEL00 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TOKUVEW = New System.Windows.Forms.ListView()
        Me.YAKUVEW = New System.Windows.Forms.ListView()
        Me.KEY_LOAD00 = New System.Windows.Forms.Button()
        Me.KEY_LOAD01 = New System.Windows.Forms.Button()
        Me.KEY_END = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.KEY_DEL01 = New System.Windows.Forms.Button()
        Me.KEY_DEL00 = New System.Windows.Forms.Button()
        Me.PDFCHK = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TOKUVEW
        '
        Me.TOKUVEW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TOKUVEW.Location = New System.Drawing.Point(8, 44)
        Me.TOKUVEW.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TOKUVEW.Name = "TOKUVEW"
        Me.TOKUVEW.Size = New System.Drawing.Size(273, 152)
        Me.TOKUVEW.TabIndex = 4
        Me.TOKUVEW.TabStop = False
        Me.TOKUVEW.UseCompatibleStateImageBehavior = False
        '
        'YAKUVEW
        '
        Me.YAKUVEW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.YAKUVEW.Location = New System.Drawing.Point(8, 243)
        Me.YAKUVEW.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.YAKUVEW.Name = "YAKUVEW"
        Me.YAKUVEW.Size = New System.Drawing.Size(273, 152)
        Me.YAKUVEW.TabIndex = 5
        Me.YAKUVEW.TabStop = False
        Me.YAKUVEW.UseCompatibleStateImageBehavior = False
        '
        'KEY_LOAD00
        '
        Me.KEY_LOAD00.Location = New System.Drawing.Point(8, 7)
        Me.KEY_LOAD00.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.KEY_LOAD00.Name = "KEY_LOAD00"
        Me.KEY_LOAD00.Size = New System.Drawing.Size(104, 28)
        Me.KEY_LOAD00.TabIndex = 7
        Me.KEY_LOAD00.TabStop = False
        Me.KEY_LOAD00.Text = "健診呼出"
        Me.KEY_LOAD00.UseVisualStyleBackColor = True
        '
        'KEY_LOAD01
        '
        Me.KEY_LOAD01.Location = New System.Drawing.Point(12, 208)
        Me.KEY_LOAD01.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.KEY_LOAD01.Name = "KEY_LOAD01"
        Me.KEY_LOAD01.Size = New System.Drawing.Size(104, 28)
        Me.KEY_LOAD01.TabIndex = 9
        Me.KEY_LOAD01.TabStop = False
        Me.KEY_LOAD01.Text = "薬情呼出"
        Me.KEY_LOAD01.UseVisualStyleBackColor = True
        '
        'KEY_END
        '
        Me.KEY_END.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KEY_END.Location = New System.Drawing.Point(8, 424)
        Me.KEY_END.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.KEY_END.Name = "KEY_END"
        Me.KEY_END.Size = New System.Drawing.Size(84, 28)
        Me.KEY_END.TabIndex = 10
        Me.KEY_END.Text = "閉じる"
        Me.KEY_END.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.KEY_DEL01)
        Me.Panel1.Controls.Add(Me.KEY_DEL00)
        Me.Panel1.Controls.Add(Me.PDFCHK)
        Me.Panel1.Controls.Add(Me.KEY_LOAD00)
        Me.Panel1.Controls.Add(Me.KEY_END)
        Me.Panel1.Controls.Add(Me.TOKUVEW)
        Me.Panel1.Controls.Add(Me.KEY_LOAD01)
        Me.Panel1.Controls.Add(Me.YAKUVEW)
        Me.Panel1.Location = New System.Drawing.Point(4, 4)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(289, 460)
        Me.Panel1.TabIndex = 11
        '
        'KEY_DEL01
        '
        Me.KEY_DEL01.Location = New System.Drawing.Point(123, 208)
        Me.KEY_DEL01.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.KEY_DEL01.Name = "KEY_DEL01"
        Me.KEY_DEL01.Size = New System.Drawing.Size(60, 28)
        Me.KEY_DEL01.TabIndex = 13
        Me.KEY_DEL01.TabStop = False
        Me.KEY_DEL01.Text = "削除"
        Me.KEY_DEL01.UseVisualStyleBackColor = True
        '
        'KEY_DEL00
        '
        Me.KEY_DEL00.Location = New System.Drawing.Point(120, 7)
        Me.KEY_DEL00.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.KEY_DEL00.Name = "KEY_DEL00"
        Me.KEY_DEL00.Size = New System.Drawing.Size(60, 28)
        Me.KEY_DEL00.TabIndex = 12
        Me.KEY_DEL00.TabStop = False
        Me.KEY_DEL00.Text = "削除"
        Me.KEY_DEL00.UseVisualStyleBackColor = True
        '
        'PDFCHK
        '
        Me.PDFCHK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PDFCHK.AutoSize = True
        Me.PDFCHK.Location = New System.Drawing.Point(116, 427)
        Me.PDFCHK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PDFCHK.Name = "PDFCHK"
        Me.PDFCHK.Size = New System.Drawing.Size(120, 20)
        Me.PDFCHK.TabIndex = 11
        Me.PDFCHK.TabStop = False
        Me.PDFCHK.Text = "PDFのみ表示"
        Me.PDFCHK.UseVisualStyleBackColor = True
        '
        'PDFSUB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DodgerBlue
        Me.ClientSize = New System.Drawing.Size(297, 469)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(200, 480)
        Me.Name = "PDFSUB"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "健診・薬情"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
