''' <summary>
''' A read-only summary window that copies patient, insurance, limit-amount and specific-disease
''' certificate values already held on the ACFM form into its own labels when it loads. ACFM must be
''' filled in before this form opens, because nothing here validates or re-reads it later. Up to
''' three certificates share one set of display controls: SCROL_PRINT fills them for one index, and
''' the radio buttons call it again to switch between entries.
''' </summary>
Public Class RETFM

    Private Sub RETFM_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = True
        Me.Text = PROGRAM_GRA
        ' The quit button, which ends the whole program, is shown only when COM_LINE is "KEN".
        If COM_LINE = "KEN" Then
            Me.KEY_QUIT.Visible = True
        End If
        If NEXTPC Then
            Me.Label2.Text = "NextDrCloud" & vbCrLf & "「新規患者」ボタンを押してください"
        End If

        'オンライン資格
        Me.LB_NAME.Text = ACFM.TX_NAME00.Text & "　" & ACFM.TX_NAME01.Text
        Me.LB_FURI.Text = ACFM.TX_FURI00.Text & "　" & ACFM.TX_FURI01.Text
        Me.ARULB2.Text = " ○ " & TOPFM.HOKEN_CRT & ACFM.PT_RETSTR.Text
        Me.LB_HO0.Text = ACFM.KD_BCOD2.Text
        Me.LB_HO1.Text = StrConv(ACFM.KD_KIGOCB.Text, VbStrConv.Wide, 0)
        Me.LB_HO2.Text = StrConv(ACFM.KD_KIGOBAN.Text, VbStrConv.Wide, 0)
        Me.LB_HO3.Text = ACFM.KD_EDABAN.Text
        Dim TOSI_STR As String = TOSI_KASU(ACFM.TX_BASDEY.Text, ACFM.PT_DEY.Text, "簡易")
        Me.LB_BSDEY.Text = FormatDEY(ACFM.TX_BASDEY.Text, "gggg ee年 MM月 dd日") & " ( " & TOSI_STR & " )"

        ' Takes just the third character, e.g. "AB1" gives "1"; text shorter than three characters
        ' gives an empty label.
        Me.LB_OMCB.Text = Mid(ACFM.TX_OMCB.Text, 3, 1)
        ' When both ACFM fields hold the same value, " (裏面)" is added to the shown character.
        If ACFM.TX_OMCB.Text = ACFM.TX_OMCB2.Text Then
            Me.LB_OMCB.Text = Me.LB_OMCB.Text & " (裏面)"
        End If
        Me.PT_ERRSTR.Text = ACFM.PT_ERRSTR.Text

        Me.KD_HOKBN.Text = ACFM.KD_HOKBN.Text


        'マスキング
        Dim FLG_KIN As Integer = Val(ACFM.FLG_KIN.Text)
        Dim FLG_TOK As Integer = Val(ACFM.FLG_TOK1.Text)
        If FLG_KIN = 0 Then
            Me.MASK1.Visible = True
            Me.MASK1.Width = 516
        End If
        If FLG_TOK = 0 Then
            Me.MASK2.Visible = True
            Me.MASK2.Width = 516
        End If

        '限度額
        Me.KN_KUNMEI.Text = TOPFM.MOJI_HEN(ACFM.KN_KUNMEI.Text)
        Me.KN_SYUMOJ.Text = TOPFM.MOJI_HEN(ACFM.KN_SYUMOJ.Text)
        Me.KN_ST.Text = FormatDEY(ACFM.KN_ST.Text, "gggg ee年 MM月 dd日")
        Me.KN_EN.Text = FormatDEY(ACFM.KN_EN.Text, "gggg ee年 MM月 dd日")
        Me.KN_BTDEY.Text = FormatDEY(ACFM.KN_BTDEY.Text, "gggg ee年 MM月 dd日")

        '特疾
        Me.PEGBT00.Enabled = False
        Me.PEGBT01.Enabled = False
        Me.PEGBT02.Enabled = False
        ' TOK_LST_XML of 0 shows no certificate, 1 shows the first without selectors, 2 enables
        ' the first two selectors, and 3 enables all three. Checking PEGBT00 may already raise
        ' CheckedChanged, which also shows entry 0.
        If ACFM.TOK_LST_XML <> 0 Then
            If ACFM.TOK_LST_XML = 1 Then
                SCROL_PRINT(0)
            Else
                If ACFM.TOK_LST_XML >= 2 Then
                    Me.PEGBT00.Checked = True
                    Me.PEGBT00.Enabled = True
                    Me.PEGBT01.Enabled = True
                End If
                If ACFM.TOK_LST_XML = 3 Then
                    Me.PEGBT02.Enabled = True
                End If
                SCROL_PRINT(0)
            End If
        End If

        Me.Text = Me.Text & " [ " & ACFM.PT_SYUBT.Text & " ]"
        Me.ARUTYLB.Text = ""
        Me.ARUTYLB.BackColor = Me.ARULB2.BackColor
        ' The label is filled only when PT_SYU is 1. The 薬情 mark is considered only when
        ' PT_SYU_SIN is not 1.
        If ACFM.PT_SYU = 1 Then
            Dim STR1 As String = "健診"
            If ACFM.PT_SYU_KEN = 1 Then
                STR1 = STR1 & "○"
            Else
                STR1 = STR1 & "×"
            End If
            If ACFM.PT_SYU_SIN = 1 Then
                STR1 = STR1 & "　診療薬○"
            Else
                If ACFM.PT_SYU_YAK = 1 Then
                    STR1 = STR1 & "　薬情○"
                Else
                    STR1 = STR1 & "　薬情×"
                End If
            End If
            Me.ARUTYLB.Text = STR1
        End If
    End Sub

    Private Sub KEY_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KEY_END.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' End stops the whole application at once, not just this window.
    ''' </summary>
    Private Sub KEY_QUIT_Click(sender As Object, e As EventArgs) Handles KEY_QUIT.Click
        End
    End Sub

    Private Sub PEGBT00_CheckedChanged(sender As Object, e As EventArgs) Handles PEGBT00.CheckedChanged, PEGBT01.CheckedChanged, PEGBT02.CheckedChanged
        ' The index comes from the last two characters of the button name, e.g. "PEGBT01" gives
        ' "01" and then 1. Renaming a button breaks this.
        Dim ind As Integer = CInt(Strings.Right(CType(sender, RadioButton).Name, 2))
        SCROL_PRINT(ind)
    End Sub
    ''' <summary>
    ''' IND 0 and 1 pick ACFM's first and second sets, and any other value picks the third. The
    ''' chosen set is then written into the single *1 display controls.
    ''' </summary>
    Private Sub SCROL_PRINT(ByVal IND As Integer)
        Dim TK_KUBUN As String = "", TK_KIN As Integer = 0, TK_ST As String = "", TK_EN As String = ""
        If IND = 0 Then
            TK_KUBUN = ACFM.TK_KUBUN1.Text
            TK_KIN = Val(ACFM.TK_KIN1.Text)
            TK_ST = ACFM.TK_ST1.Text
            TK_EN = ACFM.TK_EN1.Text
            ' The "（１）" suffix appears only when more than one certificate exists.
            If ACFM.TOK_LST_XML >= 2 Then
                Me.PANELC.Text = "特定疾病療養受療証（１）"
            Else
                Me.PANELC.Text = "特定疾病療養受療証"
            End If
        ElseIf IND = 1 Then
            TK_KUBUN = ACFM.TK_KUBUN2.Text
            TK_KIN = Val(ACFM.TK_KIN2.Text)
            TK_ST = ACFM.TK_ST2.Text
            TK_EN = ACFM.TK_EN2.Text
            Me.PANELC.Text = "特定疾病療養受療証（２）"
        Else
            TK_KUBUN = ACFM.TK_KUBUN3.Text
            TK_KIN = Val(ACFM.TK_KIN3.Text)
            TK_ST = ACFM.TK_ST3.Text
            TK_EN = ACFM.TK_EN3.Text
            Me.PANELC.Text = "特定疾病療養受療証（３）"
        End If
        Me.TK_KUBUN1.Text = TK_KUBUN
        ' An amount below 1, including blank text read as 0, leaves the label empty; 10000 shows
        ' as "10,000 円".
        If TK_KIN >= 1 Then
            Me.TK_KIN1.Text = Format(TK_KIN, "###,### 円")
        Else
            Me.TK_KIN1.Text = ""
        End If
        Me.TK_ST1.Text = FormatDEY(TK_ST, "gggg ee年 MM月 dd日")
        Me.TK_EN1.Text = FormatDEY(TK_EN, "gggg ee年 MM月 dd日")

    End Sub

    Private Sub Panel1_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
