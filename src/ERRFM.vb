Public Class ERRFM
    ''' <summary>
    ''' Set to 1 on the first Paint so the notice below is shown once; Load resets it to 0.
    ''' </summary>
    Private FMOK As Integer
    Private Sub ERRFM_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        If FMOK = 0 Then
            ' Set before MsgBox because the form repaints after the modal box closes, and without
            ' the flag the notice would repeat on every repaint.
            FMOK = 1
            If InStr(TOPFM.HOKEN_CRT & ACFM.PT_RETSTR.Text, "システムに資格情報") <> 0 Then
                MsgBox("保険証に記載された資格情報または" & vbCrLf & vbCrLf & _
                    "打ち間違いがないか、確認してください。", MsgBoxStyle.Information, Me.Text)
            End If
        End If
    End Sub

    Private Sub ERRFM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FMOK = 0

        Me.TopMost = True
        Me.Text = PROGRAM_GRA
        If COM_LINE = "KEN" Then
            Me.KEY_QUIT.Visible = True
        End If
        ' The checks below run in order, so text containing both "無効" and "システムに資格情報" gets only
        ' the " × " mark and LABE_N's colour.
        ARULB2.Text = TOPFM.HOKEN_CRT & ACFM.PT_RETSTR.Text
        ARULB2.Text = Replace(ARULB2.Text, "無効（新しい資格あり） (その他) ", "無効（新しい資格あり） ")
        If InStr(ARULB2.Text, "無効") <> 0 Then
            ARULB2.BackColor = LABE_N.BackColor
            ARULB2.Text = " × " & ARULB2.Text
        ElseIf InStr(ARULB2.Text, "システムに資格情報") <> 0 Then
            ARULB2.BackColor = LABE_F.BackColor
            ARULB2.Text = " ？ " & ARULB2.Text
        ElseIf InStr(ARULB2.Text, "複数") <> 0 Then
            ARULB2.Text = " △ " & ARULB2.Text
        End If

        LB_NAME.Text = ACFM.TX_NAME00.Text & "　" & ACFM.TX_NAME01.Text
        LB_FURI.Text = ACFM.TX_FURI00.Text & "　" & ACFM.TX_FURI01.Text

        LB_HO0.Text = ACFM.KD_BCOD2.Text
        ' vbWide turns half-width characters into full-width ones, so "12" becomes "１２".
        LB_HO1.Text = StrConv(ACFM.KD_KIGOCB.Text, vbWide)
        LB_HO2.Text = StrConv(ACFM.KD_KIGOBAN.Text, vbWide)
        LB_HO3.Text = ACFM.KD_EDABAN.Text
        LB_BSDEY.Text = FormatDEY(ACFM.TX_BASDEY.Text, "gggg ee年 MM月 dd日")
        TX_TOSILB.Text = TOSI_KASU(ACFM.TX_BASDEY.Text, ACFM.PT_DEY.Text, "簡易")
        ' Adds PT_SYUBT in brackets to the PROGRAM_GRA title set above.
        Me.Text = Me.Text & " [ " & ACFM.PT_SYUBT.Text & " ]"
    End Sub

    Private Sub KEY_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KEY_END.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' End stops the whole application, not just this form; the button is visible only when
    ''' COM_LINE is "KEN".
    ''' </summary>
    Private Sub KEY_QUIT_Click(sender As Object, e As EventArgs) Handles KEY_QUIT.Click
        End
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
