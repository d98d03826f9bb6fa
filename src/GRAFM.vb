''' <summary>
''' Compares a patient's stored registration and insurance values (the TOPFM.PMC_ fields) with
''' values freshly read into ACFM's controls, and lets the user write chosen differences back to the
''' database. On load, both grids are configured, then HIKAKU_NAME and HIKAKU_HOKEN fill them row by
''' row through GRD_PRINT. Each of those sets HIKAK_A or HIKAK_B when any row differs. The two flags
''' pick the form layout and later decide which of HEN_SAVE_MEIBO and HEN_SAVE_HOKEN run from
''' KEY_HEN_Click. Both save methods read the grid checkboxes by fixed row index, so they depend on
''' the exact order in which the HIKAKU methods add rows.
''' </summary>
Public Class GRAFM

    Dim KARIMOJI As String

    Dim CHK As Integer
    Dim II As Integer
    Dim LP As Integer
    Dim JP As Integer
    Dim SS As Integer
    Dim BUF As String
    Dim DAMI As Double
    Dim KAS As Integer
    Dim TEN As Integer
    Dim MBUF As String
    Dim SBUF As String
    Dim PTEN As Integer
    Dim HOKEN_NO As Integer
    Dim HOKEN_STR As String

    ''' <summary>
    ''' True after HIKAKU_NAME when at least one registration row differs. With HIKAK_B it chooses
    ''' the layout in GRAFM_Load and gates the saves in KEY_HEN_Click.
    ''' </summary>
    Dim HIKAK_A As Boolean
    Dim HIKAK_B As Boolean

    ''' <summary>
    ''' Written into the read column when the stored and read values are equal and non-empty, so an
    ''' unchanged row shows an arrow instead of repeating the value.
    ''' </summary>
    Const DOMOJ As String = "←"

    Private Sub GRAFM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim J As Integer
        Dim BUF As String


        TopMost = True

        ' Only when the command line is "KEN" are the two quit buttons shown; they end the whole
        ' application.
        If COM_LINE = "KEN" Then
            KEY_QUIT01.Visible = True
            KEY_QUIT00.Visible = True
        End If


        '   一般( 名簿関連 )
        '   --------------------------------------------------------
        PGRD.EnableHeadersVisualStyles = False
        PGRD.ColumnHeadersDefaultCellStyle.BackColor = Color.LightCyan
        PGRD.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.NotSet

        PGRD.AllowUserToAddRows = False
        PGRD.AllowUserToDeleteRows = False
        PGRD.AllowUserToResizeRows = False

        PGRD.RowHeadersVisible = False

        PGRD.CellBorderStyle = DataGridViewCellBorderStyle.Raised

        ' Sorting is disabled so rows stay in the order they were added, which the save methods
        ' rely on when they read rows by index.
        For j = 0 To PGRD.ColumnCount - 1
            PGRD.Columns(j).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        '   ====================================================
        PGRD.DefaultCellStyle.SelectionBackColor = SystemColors.HighlightText
        PGRD.DefaultCellStyle.SelectionForeColor = SystemColors.ControlText
        PGRD.Columns(0).DefaultCellStyle.BackColor = Color.LightCyan
        PGRD.Columns(0).DefaultCellStyle.SelectionBackColor = Color.LightCyan
        PGRD.Columns(0).Frozen = True

        ' The confirm column is editable so the user can untick a differing row. HIKAKU_NAME makes
        ' the cells of equal rows read-only again.
        PGRD.Columns(3).ReadOnly = False

        PGRD.Columns(0).HeaderText = ""
        PGRD.Columns(1).HeaderText = "既存"
        PGRD.Columns(2).HeaderText = "読取"
        PGRD.Columns(3).HeaderText = "変更確認"

        '   一般( 保険関連 )
        '   --------------------------------------------------------
        HGRD.EnableHeadersVisualStyles = False
        HGRD.ColumnHeadersDefaultCellStyle.BackColor = Color.LightCyan
        HGRD.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.NotSet

        HGRD.AllowUserToAddRows = False
        HGRD.AllowUserToDeleteRows = False
        HGRD.AllowUserToResizeRows = False

        HGRD.RowHeadersVisible = False

        HGRD.CellBorderStyle = DataGridViewCellBorderStyle.Raised

        For j = 0 To HGRD.ColumnCount - 1
            HGRD.Columns(j).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        '   ====================================================
        HGRD.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        HGRD.DefaultCellStyle.SelectionBackColor = SystemColors.HighlightText
        HGRD.DefaultCellStyle.SelectionForeColor = SystemColors.ControlText
        HGRD.Columns(0).DefaultCellStyle.BackColor = Color.LightCyan
        HGRD.Columns(0).DefaultCellStyle.SelectionBackColor = Color.LightCyan
        HGRD.Columns(0).Frozen = True

        HGRD.Columns(3).ReadOnly = False

        HGRD.Columns(0).HeaderText = ""
        HGRD.Columns(1).HeaderText = "既存"
        HGRD.Columns(2).HeaderText = "読取"
        HGRD.Columns(3).HeaderText = "変更確認"


        '   一般( 名簿関連 )
        '   --------------------------------------------------------
        PGRD.Columns(0).Width = 100
        PGRD.Columns(1).Width = 170
        PGRD.Columns(2).Width = 170
        PGRD.Columns(3).Width = 90

        '   一般( 保険関連 )
        '   --------------------------------------------------------
        HGRD.Columns(0).Width = 100
        HGRD.Columns(1).Width = 170
        HGRD.Columns(2).Width = 170
        HGRD.Columns(3).Width = 90


        '   画面出力
        '   --------------------------------------------------------
        '   一般( 名簿関連 )
        HIKAKU_NAME("")

        '   一般( 保険関連 )
        HIKAKU_HOKEN("")


        ' With no difference on either side, the compact summary panel B is shown instead of the
        ' comparison grids. When anything differs, the else branch shows panel A with both grids
        ' at a fixed size.
        If Not (HIKAK_A) And Not (HIKAK_B) Then

            '   新規会員
            Me.Text = PROGRAM_GRA & "（登録済み患者）"

            PANELA.Visible = False
            PANELB.Visible = True
            ' The window size is derived from the panel sizes plus margins, so resizing a panel in
            ' the designer resizes the form.
            Width = PANELC.Width + 30
            Height = PANELB.Height + PANELC.Height + 55

            PANELB.Left = 0
            PANELB.Top = 0

            PANELC.Top = PANELB.Height + 12

            KD_BOTCB.BackColor = Me.BackColor

            ' 資格確認　エラー内容出力
            ARULB2.Text = " ○ " & TOPFM.HOKEN_CRT

            ARUTYLB2.Text = ""
            ARUTYLB2.BackColor = ARULB2.BackColor


            If ACFM.PT_SYU = 1 Then
                BUF = "健診"
                If ACFM.PT_SYU_KEN = 1 Then
                    BUF = BUF & "○"
                Else
                    BUF = BUF & "×"
                End If
                If ACFM.PT_SYU_SIN = 1 Then
                    BUF = BUF & "　診療薬○"
                ElseIf ACFM.PT_SYU_YAK = 1 Then
                    BUF = BUF & "　薬情○"
                Else
                    BUF = BUF & "　薬情×"
                End If
                ARUTYLB2.Text = BUF
            End If

            LB_NAME.Text = ACFM.TX_NAME00.Text & "　" & ACFM.TX_NAME01.Text
            LB_FURI.Text = ACFM.TX_FURI00.Text & "　" & ACFM.TX_FURI01.Text


            LB_HO0.Text = ACFM.KD_BCOD2.Text
            LB_HO1.Text = StrConv(ACFM.KD_KIGOCB.Text, VbStrConv.Wide)
            LB_HO2.Text = StrConv(ACFM.KD_KIGOBAN.Text, VbStrConv.Wide)
            LB_HO3.Text = ACFM.KD_EDABAN.Text

            ' The TOSI_KASU result is shown in parentheses after the formatted birth date.
            BUF = TOSI_KASU(ACFM.TX_BASDEY.Text, ACFM.PT_DEY.Text, "簡易")

            LB_BSDEY.Text = FormatDEY(ACFM.TX_BASDEY.Text, "gggg ee年 MM月 dd日") & " ( " & BUF & " )"

            ' Only the third character of the sex text is shown. "(裏面)" is appended when TX_OMCB
            ' equals TX_OMCB2.
            LB_OMCB.Text = Mid(ACFM.TX_OMCB.Text, 3, 1)
            If ACFM.TX_OMCB.Text = ACFM.TX_OMCB2.Text Then
                LB_OMCB.Text = LB_OMCB.Text & " (裏面)"
            End If

            ' 資格確認　エラー内容出力
            PT_ERRSTR.Text = ACFM.PT_ERRSTR.Text
            KD_HOKBN.Text = ACFM.KD_HOKBN.Text

        Else
            Me.Height = 830
            Me.Width = 570

            PANELA.Visible = True
            PANELB.Visible = False
            Me.KEY_END01.Visible = False
            PANELC.Height = 260
            PANELC.Left = 8
            PANELC.Top = 536

        End If

        LB_HONA.Text = ACFM.RT_HONEI.Text
        KD_BOTCB.Text = ACFM.KD_BOTCB.Items(TOPFM.PMC_BOTCB).ToString

        ' Val returns 0 for empty or non-numeric text, so a blank flag is treated like 0 and shows
        ' the covering mask below.
        Dim XX As Integer = Val(ACFM.FLG_KIN.Text)
        Dim YY As Integer = Val(ACFM.FLG_TOK1.Text)

        '   XY
        '   --
        '   11 XML
        '   10 同意なし＋XML

        If XX = 0 Then
            MASK1.Visible = True
            MASK1.Width = 516
        End If
        If YY = 0 Then
            MASK2.Visible = True
            MASK2.Width = 516
        End If

        KN_KUNMEI.Text = TOPFM.MOJI_HEN(ACFM.KN_KUNMEI.Text)
        KN_SYUMOJ.Text = TOPFM.MOJI_HEN(ACFM.KN_SYUMOJ.Text)

        KN_ST.Text = FormatDEY(ACFM.KN_ST.Text, "gggg ee年 MM月 dd日")
        KN_EN.Text = FormatDEY(ACFM.KN_EN.Text, "gggg ee年 MM月 dd日")
        KN_BTDEY.Text = FormatDEY(ACFM.KN_BTDEY.Text, "gggg ee年 MM月 dd日")


        '（１）限度額情報が複数あるときの表示
        PEGBT00.Enabled = False
        PEGBT01.Enabled = False
        PEGBT02.Enabled = False

        '   TOK_LST_XML
        If ACFM.TOK_LST_XML = 0 Then
        Else
            ' TOK_LST_XML decides how many entries can be browsed. At 0 nothing is shown. At 1 the
            ' first entry is shown with every button disabled. At 2 or more the first two buttons
            ' are enabled, and at exactly 3 the third is enabled as well. In each non-zero case
            ' the first entry is printed.
            If ACFM.TOK_LST_XML = 1 Then
                Call SCROL_PRINT(0)
            Else
                If ACFM.TOK_LST_XML >= 2 Then
                    PEGBT00.Checked = True
                    PEGBT00.Enabled = True
                    PEGBT01.Enabled = True
                End If
                If ACFM.TOK_LST_XML = 3 Then
                    PEGBT02.Enabled = True
                End If
                Call SCROL_PRINT(0)
            End If
        End If


        ' Four thin strips are placed along the form edges. The right and bottom strips use the
        ' client rectangle so they sit inside the window border.
        SEN_L.SetBounds(0, 0, 4, Me.Height)
        SEN_R.SetBounds(Me.ClientRectangle.Width - 4, 0, 4, Me.Height)
        SEN_U.SetBounds(0, 0, Me.Width, 4)
        SEN_D.SetBounds(0, Me.ClientRectangle.Height - 4, Me.Width, 4)

        Me.Text = Me.Text & " [ " & ACFM.PT_SYUBT.Text & " ]"

    End Sub

    ''' <summary>
    ''' Adds seven rows in a fixed order: 0 name, 1 kana, 2 birth date, 3 sex, 4 postal code, 5
    ''' address 1, 6 address 2. HEN_SAVE_MEIBO reads them by these indexes.
    ''' </summary>
    Private Sub HIKAKU_NAME(ByVal STAIL As String)

        ' The grid is cleared first so a repeated call does not append a second set of rows.
        PGRD.Rows.Clear()

        Dim T_NAME As String
        Dim T_FURI As String
        Dim T_BSDEY As String
        Dim T_OMCB As String
        Dim T_UBIN As String
        Dim T_BSYO00 As String
        Dim T_BSYO01 As String


        T_NAME = ACFM.TX_NAME00.Text & "　" & ACFM.TX_NAME01.Text
        T_FURI = ACFM.TX_FURI00.Text & "　" & ACFM.TX_FURI01.Text
        T_BSDEY = ACFM.TX_BASDEY.Text
        T_OMCB = ACFM.TX_OMCB.Text
        T_UBIN = ACFM.TX_UBIN.Text
        T_BSYO00 = ACFM.TX_BSYO00.Text
        T_BSYO01 = ACFM.TX_BSYO01.Text

        GRD_PRINT(PGRD, "氏名", TOPFM.PMC_NAME_ID, TOPFM.PMC_NAME_ID, T_NAME, T_NAME)
        GRD_PRINT(PGRD, "カナ", TOPFM.PMC_FURI_ID, TOPFM.PMC_FURI_ID, T_FURI, T_FURI)
        ' The raw date strings decide whether the values differ; FormatDEY is applied only to the
        ' text that is displayed.
        GRD_PRINT(PGRD, "生年月日", TOPFM.PMC_BASDEY, FormatDEY(TOPFM.PMC_BASDEY, "ggee年MM月dd日"), T_BSDEY, FormatDEY(T_BSDEY, "ggee年MM月dd日"))
        ' "性" is stripped for display only; the comparison still uses the full stored and read
        ' values.
        GRD_PRINT(PGRD, "性別", TOPFM.PMC_OMCB, Replace(TOPFM.PMC_OMCB, "性", ""), T_OMCB, Replace(T_OMCB, "性", ""))

        GRD_PRINT(PGRD, "郵便番号", TOPFM.PMC_UBIN, TOPFM.PMC_UBIN, T_UBIN, T_UBIN)

        GRD_PRINT(PGRD, "住所１", TOPFM.PMC_BASYO1, TOPFM.PMC_BASYO1, T_BSYO00, T_BSYO00)
        GRD_PRINT(PGRD, "住所２", TOPFM.PMC_BASYO2, TOPFM.PMC_BASYO2, T_BSYO01, T_BSYO01)


        Dim FF_A As Boolean
        Dim CC As Boolean

        FF_A = False

        ' Differing rows are tinted and keep an editable checkbox. Equal rows get a read-only
        ' checkbox, so the user cannot tick a row that has nothing to save.
        For i = 0 To PGRD.RowCount - 1
            CC = CType(PGRD(3, i).Value, Boolean)
            If CC Then
                PGRD(1, i).Style.BackColor = Color.OldLace
                PGRD(2, i).Style.BackColor = Color.OldLace
                PGRD(3, i).Style.BackColor = Color.OldLace
                PGRD(1, i).Style.SelectionBackColor = Color.OldLace
                PGRD(2, i).Style.SelectionBackColor = Color.OldLace
                PGRD(3, i).Style.SelectionBackColor = Color.OldLace
                FF_A = True
            Else
                PGRD(3, i).ReadOnly = True
            End If
        Next

        HIKAK_A = FF_A
    End Sub

    ''' <summary>
    ''' Appends one row to GRD. P is read before Rows.Add, so it equals the new row's index. The
    ''' *_DAT arguments decide equality and the *_STR arguments are what gets displayed.
    ''' </summary>
    Private Sub GRD_PRINT(ByVal GRD As DataGridView, ByVal CRTSTR As String, ByVal MT_DAT As String, ByVal MT_STR As String, ByVal SK_DAT As String, ByVal SK_STR As String)

        Dim P As Integer
        Dim BUF As String
        Dim CC As Boolean

        P = GRD.RowCount

        BUF = ""
        CC = False

        GRD.Rows.Add(1)

        ' 一般
        GRD(0, P).Value = CRTSTR
        GRD(1, P).Value = MT_STR
        ' Both empty gives a blank, unticked row. Equal values give DOMOJ, unticked. Otherwise the
        ' read value is shown and ticked. For example, MT_DAT "" with SK_DAT "A" counts as a
        ' difference.
        If MT_DAT = "" And SK_DAT = "" Then
            BUF = ""
            CC = False
        ElseIf MT_DAT = SK_DAT Then
            BUF = DOMOJ
            CC = False
        Else
            BUF = SK_STR
            CC = True
        End If
        GRD(2, P).Value = BUF
        GRD(3, P).Value = CC

    End Sub

    ''' <summary>
    ''' Adds 13 rows in a fixed order: 0 insurer number, 1 symbol, 2 number, 3 branch number, 4 type
    ''' 1, 5 family code, 6 share, 7 maximum share, 8 and 9 earlier dates, 10 insured name, 11 and
    ''' 12 current dates. HEN_SAVE_HOKEN depends on these indexes.
    ''' </summary>
    Private Sub HIKAKU_HOKEN(ByVal STAIL As String)

        Dim T_BCOD As String
        Dim T_KIGOCB As String
        Dim T_KIGOBAN As String
        Dim T_EDABAN As String
        Dim T_HOSYU1 As String
        Dim T_HOSYU3 As String
        Dim T_HOSYU4 As String
        Dim T_WARISMO As String
        Dim T_WARIBIC As String
        Dim T_HODEY3 As String
        Dim T_HODEY2 As String
        Dim T_FNAME As String
        Dim T_HODEY1 As String
        Dim T_HODEY0 As String
        Dim BUF As String
        Dim PTEN As Integer
        Dim KAS As Integer


        If Val(ACFM.PT_RETOK.Text) = 1 Then
            ' 資格確認　エラー内容出力
            ARULB.Text = " ○ " & TOPFM.HOKEN_CRT
        End If

        ARUTYLB.Text = ""
        ARUTYLB.BackColor = ARULB.BackColor

        If ACFM.PT_SYU = 1 Then
            BUF = "健診"
            If ACFM.PT_SYU_KEN = 1 Then
                BUF = BUF & "○"
            Else
                BUF = BUF & "×"
            End If
            If ACFM.PT_SYU_SIN = 1 Then
                BUF = BUF & "　診療薬○"
            ElseIf ACFM.PT_SYU_YAK = 1 Then
                BUF = BUF & "　薬情○"
            Else
                BUF = BUF & "　薬情×"
            End If
            ARUTYLB.Text = BUF
        End If
        '   一般
        HGRD.Rows.Clear()

        '   一般の表示
        T_BCOD = ACFM.KD_BCOD.Text
        ' Only the read symbol and number are widened to full-width characters before comparison;
        ' the stored values are compared as they are.
        T_KIGOCB = StrConv(ACFM.KD_KIGOCB.Text, VbStrConv.Wide)
        T_KIGOBAN = StrConv(ACFM.KD_KIGOBAN.Text, VbStrConv.Wide)
        T_EDABAN = ACFM.KD_EDABAN.Text

        T_HOSYU1 = ACFM.KD_HOCB1.Text
        T_HOSYU3 = ACFM.KD_HOCB3.Text
        T_HOSYU4 = ACFM.KD_HOCB4.Text

        T_WARISMO = ACFM.KD_WARISMOTX.Text
        T_WARIBIC = ACFM.KD_WARIBICTX.Text

        T_HODEY0 = ACFM.KD_HODEY00.Text
        T_HODEY1 = ACFM.KD_HODEY01.Text
        T_HODEY2 = ACFM.KD_HODEY02.Text
        T_HODEY3 = ACFM.KD_HODEY03.Text
        T_FNAME = ACFM.KD_FNAME.Text

        ' "*" is shown as "･" for display only, while the comparison uses the raw values.
        ' HEN_SAVE_HOKEN reverses this replacement before saving.
        GRD_PRINT(HGRD, "保険者番号", TOPFM.PMC_CDKGO_0, Replace(TOPFM.PMC_CDKGO_0, "*", "･"), T_BCOD, Replace(T_BCOD, "*", "･"))
        GRD_PRINT(HGRD, "記号", TOPFM.PMC_CDKGO_1, TOPFM.PMC_CDKGO_1, T_KIGOCB, T_KIGOCB)
        GRD_PRINT(HGRD, "番号", TOPFM.PMC_CDKGO_2, TOPFM.PMC_CDKGO_2, T_KIGOBAN, T_KIGOBAN)
        GRD_PRINT(HGRD, "枝番", TOPFM.PMC_BNCDL_0, TOPFM.PMC_BNCDL_0, T_EDABAN, T_EDABAN)
        GRD_PRINT(HGRD, "種別１", TOPFM.PMC_HOSYU1, TOPFM.PMC_HOSYU1, T_HOSYU1, T_HOSYU1)

        ' 一般 （ここから）
        BUF = T_HOSYU4
        KAS = Val(BUF)

        PTEN = 0
        ' When the stored family code contains "入", the read code is remapped: 0 becomes 10, then
        ' 1 is subtracted, and Choose picks item KAS+1. For example, read 2 gives 1 and "1 本入",
        ' and read 0 gives 9 and "9 高入７". Choose returns Nothing for an index outside 1 to 11.
        If InStr(TOPFM.PMC_HOSYU4, "入") Then
            PTEN = 1
            If KAS = 0 Then KAS = 10
            KAS = KAS - PTEN
            T_HOSYU4 = Choose(KAS + 1, "0 高外７", "1 本入", "2 本外", "3 六入", "4 六外", "5 家入", "6 家外", "7 高入一", "8 高外一", "9 高入７", "0 高外７")
        End If
        ' The family code and the last two characters of type 3 are joined into one string on each
        ' side. Row 5 therefore differs when either part differs.
        MBUF = TOPFM.PMC_HOSYU4 & " (" & Microsoft.VisualBasic.Right(TOPFM.PMC_HOSYU3, 2) & ")"
        SBUF = T_HOSYU4 & " (" & Microsoft.VisualBasic.Right(T_HOSYU3, 2) & ")"

        ' 一般 （ここまで）
        GRD_PRINT(HGRD, "本人家族", MBUF, MBUF, SBUF, SBUF)

        GRD_PRINT(HGRD, "負担(割)", TOPFM.PMC_WARISMO, TOPFM.PMC_WARISMO, T_WARISMO, T_WARISMO)
        GRD_PRINT(HGRD, "最大負担", TOPFM.PMC_WARIBIC, TOPFM.PMC_WARIBIC, T_WARIBIC, T_WARIBIC)


        GRD_PRINT(HGRD, "前期取得", TOPFM.PMC_HODEY3, FormatDEY(TOPFM.PMC_HODEY3, "ggee/MM/dd"), T_HODEY3, FormatDEY(T_HODEY3, "ggee/MM/dd"))
        GRD_PRINT(HGRD, "前期有効", TOPFM.PMC_HODEY2, FormatDEY(TOPFM.PMC_HODEY2, "ggee/MM/dd"), T_HODEY2, FormatDEY(T_HODEY2, "ggee/MM/dd"))

        GRD_PRINT(HGRD, "被保険者名", TOPFM.PMC_FNAME, TOPFM.PMC_FNAME, T_FNAME, T_FNAME)

        GRD_PRINT(HGRD, "保険取得", TOPFM.PMC_HODEY1, FormatDEY(TOPFM.PMC_HODEY1, "ggee/MM/dd"), T_HODEY1, FormatDEY(T_HODEY1, "ggee/MM/dd"))
        GRD_PRINT(HGRD, "保険有効", TOPFM.PMC_HODEY0, FormatDEY(TOPFM.PMC_HODEY0, "ggee/MM/dd"), T_HODEY0, FormatDEY(T_HODEY0, "ggee/MM/dd"))

        Dim FF_B As Boolean
        Dim CC As Boolean

        FF_B = False
        ' Same marking pass as in HIKAKU_NAME: tint differing rows and lock the checkboxes of
        ' equal rows.
        For i = 0 To HGRD.RowCount - 1
            CC = CType(HGRD(3, i).Value, Boolean)
            If CC Then
                HGRD(1, i).Style.BackColor = Color.OldLace
                HGRD(2, i).Style.BackColor = Color.OldLace
                HGRD(3, i).Style.BackColor = Color.OldLace
                HGRD(1, i).Style.SelectionBackColor = Color.OldLace
                HGRD(2, i).Style.SelectionBackColor = Color.OldLace
                HGRD(3, i).Style.SelectionBackColor = Color.OldLace
                FF_B = True
            Else
                HGRD(3, i).ReadOnly = True
            End If
        Next

        Me.HIKAK_B = FF_B


    End Sub
    Private Sub PGRD_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles PGRD.CellContentClick

    End Sub

    '   ＳＱＬ文字列内の値（単一引用符の二重化）
    Private Function SQL_STR(ByVal S As Object) As String
        ' Doubles single quotes so a value can sit inside an N'...' literal. For example, O'Neil
        ' becomes O''Neil.
        Return Replace(CStr(S), "'", "''")
    End Function

    ''' <summary>
    ''' Builds one batch that opens the symmetric key, fetches its GUID, updates only the ticked
    ''' registration columns and closes the key again.
    ''' </summary>
    Private Sub HEN_SAVE_MEIBO(ByVal STAIL As String)


        Dim COLADD As Boolean = False
        Dim SQLSTR As String       '   ＳＱＬ文字列


        SQLSTR = "OPEN SYMMETRIC KEY Record_Key DECRYPTION BY PASSWORD = '<RECORD-KEY-PASSWORD>'"
        SQLSTR = SQLSTR & " DECLARE @kGuid UNIQUEIDENTIFIER"
        SQLSTR = SQLSTR & " SET @kGuid = Key_GUID('Record_Key')"


        SQLSTR = SQLSTR & " UPDATE 名簿 SET"

        ' Each clause begins with a comma. The Replace after the checks removes only the comma
        ' right after SET. For example, rows 1 and 4 ticked give " SET,フリガナ = …,郵便 = …", which
        ' becomes " SET フリガナ = …".
        If CType(PGRD(3, 0).Value, Boolean) Then
            SQLSTR = SQLSTR & ",氏名 = N'" & SQL_STR(PGRD(2, 0).Value) & "'"
            COLADD = True
        End If
        If CType(PGRD(3, 1).Value, Boolean) Then
            SQLSTR = SQLSTR & ",フリガナ = N'" & SQL_STR(PGRD(2, 1).Value) & "'"
            COLADD = True
        End If

        ' Birth date and sex are taken from ACFM's raw text, not from the grid, whose strings were
        ' formatted or stripped for display.
        If CType(PGRD(3, 2).Value, Boolean) Then
            SQLSTR = SQLSTR & ",生年月日 = N'" & SQL_STR(ACFM.TX_BASDEY.Text) & "'"
            COLADD = True
        End If

        If CType(PGRD(3, 3).Value, Boolean) Then
            SQLSTR = SQLSTR & ",性別 = N'" & SQL_STR(ACFM.TX_OMCB.Text) & "'"
            COLADD = True
        End If

        If CType(PGRD(3, 4).Value, Boolean) Then
            ' Postal code and both address lines are stored through EncryptByKey with the key GUID
            ' opened at the start of the batch.
            SQLSTR = SQLSTR & ",郵便 = EncryptByKey(@kGuid, N'" & SQL_STR(PGRD(2, 4).Value) & "')"
            COLADD = True
        End If
        If CType(PGRD(3, 5).Value, Boolean) Then
            SQLSTR = SQLSTR & ",住所１ = EncryptByKey(@kGuid, N'" & SQL_STR(PGRD(2, 5).Value) & "')"
            COLADD = True
        End If
        If CType(PGRD(3, 6).Value, Boolean) Then
            SQLSTR = SQLSTR & ",住所２ = EncryptByKey(@kGuid, N'" & SQL_STR(PGRD(2, 6).Value) & "')"
            COLADD = True
        End If

        SQLSTR = SQLSTR.Replace(" SET,", " SET ")

        SQLSTR = SQLSTR & " WHERE  患者番号 = " & TOPFM.PMC_MOTO_ID

        SQLSTR = SQLSTR & " CLOSE SYMMETRIC KEY Record_Key"

        ' The batch is sent only if some column was added; otherwise the statement would read "SET
        ' WHERE" with no assignments.
        If COLADD = True Then
            BUF = ACFM.AC_SAVE_MOTOAC_SQL(SQLSTR, "*")
        End If

    End Sub

    ''' <summary>
    ''' Uses the same comma-then-Replace pattern as HEN_SAVE_MEIBO, without encryption, keyed by the
    ''' chart number.
    ''' </summary>
    Private Sub HEN_SAVE_HOKEN(ByVal STAIL As String)

        '   一般の更新
        Dim COLADD As Boolean = False
        Dim SQLSTR As String       '   ＳＱＬ文字列

        SQLSTR = "UPDATE 保険 SET"

        If CType(HGRD(3, 0).Value, Boolean) Then
            ' Turns the display "･" back into "*" before saving the insurer number.
            SQLSTR = SQLSTR & ",保険者番号 = N'" & SQL_STR(CType(HGRD(2, 0).Value, String).Replace("･", "*")) & "'"
            COLADD = True
        End If
        If CType(HGRD(3, 1).Value, Boolean) Then
            SQLSTR = SQLSTR & ",保険記号 = N'" & SQL_STR(HGRD(2, 1).Value) & "'"
            COLADD = True
        End If
        If CType(HGRD(3, 2).Value, Boolean) Then
            SQLSTR = SQLSTR & ",保険番号 = N'" & SQL_STR(HGRD(2, 2).Value) & "'"
            COLADD = True
        End If
        If CType(HGRD(3, 3).Value, Boolean) Then
            SQLSTR = SQLSTR & ",市町村 = N'" & SQL_STR(HGRD(2, 3).Value) & "'"
            COLADD = True
        End If
        ' Row 5 is the combined family-code row, so it writes both 使用人 and 本人家族 from ACFM's
        ' controls.
        If CType(HGRD(3, 5).Value, Boolean) Then
            SQLSTR = SQLSTR & ",使用人 = N'" & SQL_STR(ACFM.KD_HOCB3.Text) & "'"
            SQLSTR = SQLSTR & ",本人家族 = N'" & SQL_STR(ACFM.KD_HOCB4.Text) & "'"
            COLADD = True
        End If
        If CType(HGRD(3, 6).Value, Boolean) Then
            SQLSTR = SQLSTR & ",負担割合 = N'" & SQL_STR(HGRD(2, 6).Value) & "'"
            ' The share is stored times ten; for example, KD_WARI "3" gives 30.
            SQLSTR = SQLSTR & ",負担 = " & CInt(Val(ACFM.KD_WARI.Text)) * 10
            SQLSTR = SQLSTR & ",給付 = N'" & SQL_STR(ACFM.WARI9TX.Text) & "'"
            COLADD = True
        End If
        If CType(HGRD(3, 7).Value, Boolean) Then
            SQLSTR = SQLSTR & ",最大負担 = N'" & SQL_STR(HGRD(2, 7).Value) & "'"
            COLADD = True
        End If
        ' Date rows save ACFM's raw date text rather than the grid's formatted "ggee/MM/dd"
        ' display.
        If CType(HGRD(3, 8).Value, Boolean) Then
            SQLSTR = SQLSTR & ",前期取得 = N'" & SQL_STR(ACFM.KD_HODEY03.Text) & "'"
            COLADD = True
        End If
        If CType(HGRD(3, 9).Value, Boolean) Then
            SQLSTR = SQLSTR & ",前期期限 = N'" & SQL_STR(ACFM.KD_HODEY02.Text) & "'"
            COLADD = True
        End If
        If CType(HGRD(3, 10).Value, Boolean) Then
            SQLSTR = SQLSTR & ",被保険者 = N'" & SQL_STR(HGRD(2, 10).Value) & "'"
            COLADD = True
        End If
        If CType(HGRD(3, 11).Value, Boolean) Then
            SQLSTR = SQLSTR & ",資格取得 = N'" & SQL_STR(ACFM.KD_HODEY01.Text) & "'"
            COLADD = True
        End If
        If CType(HGRD(3, 12).Value, Boolean) Then
            SQLSTR = SQLSTR & ",有効期限 = N'" & SQL_STR(ACFM.KD_HODEY00.Text) & "'"
            COLADD = True
        End If

        SQLSTR = SQLSTR.Replace(" SET,", " SET ")

        SQLSTR = SQLSTR & " WHERE カルテ番号 = " & TOPFM.PMC_KART_ID

        If COLADD = True Then
            BUF = ACFM.AC_SAVE_MOTOAC_SQL(SQLSTR, "*")
        End If

    End Sub

    Private Sub KEY_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KEY_END01.Click, KEY_END00.Click
        ' Closes the form without saving anything.
        Me.Close()
    End Sub

    Private Sub KEY_QUIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KEY_QUIT01.Click, KEY_QUIT00.Click
        End
    End Sub

    ''' <summary>
    ''' Saves only the sides that had differences. The checkboxes are read at click time, so rows
    ''' the user unticked are left out. Registration is saved before insurance, then the form
    ''' closes.
    ''' </summary>
    Private Sub KEY_HEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KEY_HEN.Click

        If HIKAK_A Then
            HEN_SAVE_MEIBO("")
        End If

        If HIKAK_B Then
            HEN_SAVE_HOKEN("")
        End If

        Me.Close()

    End Sub

    Private Sub PEGBT00_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PEGBT00.CheckedChanged, PEGBT01.CheckedChanged, PEGBT02.CheckedChanged

        Dim CHKBOX As RadioButton
        Dim IND As Integer
        CHKBOX = CType(sender, RadioButton)
        ' The entry index comes from the last two characters of the button name; for example,
        ' PEGBT01 gives 1.
        IND = CInt(Microsoft.VisualBasic.Right(CHKBOX.Name, 2))
        Call SCROL_PRINT(IND)

    End Sub


    ''' <summary>
    ''' Copies one of three sets of ACFM certificate fields into the single set of display labels.
    ''' IND 0 picks set 1, IND 1 picks set 2, and any other value picks set 3.
    ''' </summary>
    Private Sub SCROL_PRINT(ByVal IND As Integer)

        Dim W_KUBUN As String
        Dim W_KIN As Integer
        Dim W_ST As String
        Dim W_EN As String

        W_KUBUN = ""
        W_KIN = 0
        W_ST = ""
        W_EN = ""
        If IND = 0 Then
            W_KUBUN = ACFM.TK_KUBUN1.Text
            W_KIN = Val(ACFM.TK_KIN1.Text)
            W_ST = ACFM.TK_ST1.Text
            W_EN = ACFM.TK_EN1.Text
            ' The title of the first entry is numbered only when more than one entry exists.
            If ACFM.TOK_LST_XML >= 2 Then
                PANEL2.Text = "特定疾病療養受療証（１）"
            Else
                PANEL2.Text = "特定疾病療養受療証"
            End If
        ElseIf IND = 1 Then
            W_KUBUN = ACFM.TK_KUBUN2.Text
            W_KIN = Val(ACFM.TK_KIN2.Text)
            W_ST = ACFM.TK_ST2.Text
            W_EN = ACFM.TK_EN2.Text
            PANEL2.Text = "特定疾病療養受療証（２）"
        Else
            W_KUBUN = ACFM.TK_KUBUN3.Text
            W_KIN = Val(ACFM.TK_KIN3.Text)
            W_ST = ACFM.TK_ST3.Text
            W_EN = ACFM.TK_EN3.Text
            PANEL2.Text = "特定疾病療養受療証（３）"
        End If

        TK_KUBUN1.Text = W_KUBUN
        ' The amount is shown with thousands separators only when it is at least 1; for example,
        ' 10000 shows as "10,000 円". Zero or blank text leaves the label empty.
        If W_KIN >= 1 Then
            TK_KIN1.Text = Format(W_KIN, "###,### 円")
        Else
            TK_KIN1.Text = ""
        End If

        TK_ST1.Text = FormatDEY(W_ST, "gggg ee年 MM月 dd日")
        TK_EN1.Text = FormatDEY(W_EN, "gggg ee年 MM月 dd日")

    End Sub

    Private Sub ARULB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ARULB.Click

    End Sub

    Private Sub LB_NAME_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LB_NAME.TextChanged

    End Sub
End Class
