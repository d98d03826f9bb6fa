' Fills this form from a parsed XML reply and writes the result out as one pipe-delimited record.
' MakeTree walks the XML elements and turns each text node into an "element|text" row in LST_MXL,
' LST_MXL2, LST_MXL3 and NAMELST. XML_FIL_PRINT reads those rows through HENSU_PRT_TAG, which
' first maps a numeric key to an element name through LST_TAG, and HENSU_PRT_ID, which turns a
' code list and value into display text through LST_ID. From them it derives the insurance
' category, burden and ward codes. OQS_DAT_FILE_SAVE then reads the filled controls, so the lists
' must be filled before XML_FIL_PRINT runs, and XML_FIL_PRINT must run before the save.
Imports System.Xml

Partial Public Class ACFM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' End stops the whole process at once: no form closing events fire and pending Finally blocks
    ''' are skipped.
    ''' </summary>
    Private Sub KEY_QUIT_Click(sender As System.Object, e As System.EventArgs) Handles KEY_QUIT.Click
        End
    End Sub

    Sub XML_FIL_PRINT(ByVal STAIL As String)
        Dim STCOD As Integer = 0

        ' HENSU_PRT_TAG returns "" when the key or its element is absent, and HENSU_SEIREK keeps
        ' that "" rather than producing slashes.
        BUF = HENSU_PRT_TAG("103")
        PT_DEY.Text = HENSU_SEIREK(BUF)
        PT_CODO.Text = HENSU_PRT_TAG("104")
        TX_KART.Text = HENSU_PRT_TAG("105")

        '20121130-----------------------------
        KARIMOJI = HENSU_PRT_TAG("223")
        MBUF = KARIMOJI
        SBUF = ""
        ' A full-width space is looked for first and a half-width one only if there is none, so
        ' the split happens at the first separator of the preferred kind. For a five-character
        ' value with the separator at position 3, Left takes 3 characters (separator included,
        ' hence the Trim) and Right takes the last 2. With no separator the whole value goes to
        ' the first field and the second stays empty.
        CHK = InStr(KARIMOJI, "　")
        If CHK = 0 Then
            CHK = InStr(KARIMOJI, " ")
        End If
        If CHK >= 1 Then
            MBUF = Trim(Microsoft.VisualBasic.Left(KARIMOJI, CHK))
            SBUF = Trim(Microsoft.VisualBasic.Right(KARIMOJI, Len(KARIMOJI) - CHK))
        End If
        TX_NAME00.Text = MBUF
        TX_NAME01.Text = SBUF
        ' Same split as above, applied to the kana reading.
        KARIMOJI = HENSU_PRT_TAG("225")
        MBUF = KARIMOJI
        SBUF = ""
        CHK = InStr(KARIMOJI, "　")
        If CHK = 0 Then
            CHK = InStr(KARIMOJI, " ")
        End If
        If CHK >= 1 Then
            MBUF = Trim(Microsoft.VisualBasic.Left(KARIMOJI, CHK))
            SBUF = Trim(Microsoft.VisualBasic.Right(KARIMOJI, Len(KARIMOJI) - CHK))
        End If
        TX_FURI00.Text = MBUF
        TX_FURI01.Text = SBUF

        TX_NAME2.Text = HENSU_PRT_TAG("224")
        ' Half-width spaces become full-width so this field uses the same spacing as the other
        ' kana text.
        TX_FURI2.Text = HENSU_PRT_TAG("226").Replace(" ", "　")
        '20121130-----------------------------
        MBUF = HENSU_PRT_TAG("227")
        SBUF = HENSU_PRT_TAG("228")

        ' The first of the two values that is "1" or "2" wins, and 1 is the fallback. For example
        ' MBUF "" and SBUF "2" give 2, and two empty values give 1.
        If MBUF = "1" Or MBUF = "2" Then
            STCOD = Val(MBUF)
        ElseIf SBUF = "1" Or SBUF = "2" Then
            STCOD = Val(SBUF)
        Else
            STCOD = 1
        End If

        ' STCOD is an Integer, so it is converted to "1" or "2" before being matched in the lookup
        ' list.
        TX_OMCB.Text = HENSU_PRT_ID("OQSCD007", STCOD)

        ' The raw values are looked up as they are, so a value not listed under this code list
        ' shows as an empty field.
        TX_OMCB1.Text = HENSU_PRT_ID("OQSCD007", MBUF)
        TX_OMCB2.Text = HENSU_PRT_ID("OQSCD007", SBUF)

        BUF = HENSU_PRT_TAG("229")
        TX_BASDEY.Text = HENSU_SEIREK(BUF)
        '-------------------------------------------------------------
        ' 郵便番号、住所１、住所２の順であれば住所00に収める
        '-------------------------------------------------------------
        TX_UBIN.Text = HENSU_PRT_TAG("231")
        TX_BSYO.Text = HENSU_PRT_TAG("230")
        ' Cleared before the call so address parts from an earlier record are not kept.
        TX_BSYO00.Text = ""
        TX_BSYO01.Text = ""
        Call UBINAC_SATI("住所", TX_UBIN.Text)

        MBUF = HENSU_PRT_TAG("217")

        MBUF = Replace(MBUF, " ", "*")
        KD_BCOD.Text = MBUF
        ' An 8-character number is grouped 2-2-3-1 for display, e.g. "06123456" becomes "06 12 345
        ' 6". Any other length is shown ungrouped.
        If Len(MBUF) = 8 Then
            MBUF = Microsoft.VisualBasic.Left(MBUF, 2) + " " + Mid(MBUF, 3, 2) + " " + Mid(MBUF, 5, 3) + " " + Microsoft.VisualBasic.Right(MBUF, 1)
        End If
        KD_BCOD2.Text = MBUF
        MBUF = HENSU_PRT_TAG("218")
        KD_KIGOCB.Text = StrConv(MBUF, VbStrConv.Wide)
        MBUF = HENSU_PRT_TAG("219")
        KD_KIGOBAN.Text = StrConv(MBUF, VbStrConv.Wide)
        KD_EDABAN.Text = HENSU_PRT_TAG("220")
        MBUF = HENSU_PRT_TAG("221")
        ' Val drops leading zeros before the lookup, so a tag value "01" is searched as "1".
        KD_HOCB3.Text = HENSU_PRT_ID("OQSCD009", Val(MBUF))
        BUF = HENSU_PRT_TAG("242")
        KD_HODEY02.Text = HENSU_SEIREK(BUF)
        BUF = HENSU_PRT_TAG("241")
        KD_HODEY03.Text = HENSU_SEIREK(BUF)

        '20120208 障害者対応 ---------------------------------------------------------------
        'これらは 以下と対応 FT_6SAI 6歳以降フラグ KO_FTAN 一般＋低所得率 KO_FT70 低所得率
        FT_6SAI.Text = HENSU_PRT_TAG("236")
        KO_FTAN.Text = HENSU_PRT_TAG("235")
        KO_FT70.Text = HENSU_PRT_TAG("243")

        '-------------------------------------------
        ' 保険(オンコードマスタ)
        '   １：組合健保
        '   ２：協会健保
        '   ３：国保
        '   ４：船保
        '   ９：その他（未定）
        '   2:共済
        '-------------------------------------------
        Dim HKCOD As Integer = 0
        ' Val reads the leading number of the looked-up display text and skips blanks. Text
        ' without a leading number gives 0, which falls into the family branch below.
        Dim HOCB3 As Integer = Val(KD_HOCB3.Text)
        ' Nothing for an Integer is 0.
        Dim HONJO As Integer = Nothing
        Dim KO_KOSD As Integer = Nothing    '高額診療の支払い区分

        Dim W9CODE As String = "7"

        ' The first two characters of the number choose the category: "39" gives 3, "67" gives 4,
        ' and anything else, including an empty number, gives 1.
        MBUF = Microsoft.VisualBasic.Left(KD_BCOD.Text, 2)
        If MBUF = "39" Then         '国保
            HKCOD = 3
        ElseIf MBUF = "67" Then     '共済
            HKCOD = 4
        Else
            HKCOD = 1 '社保
        End If
        KD_HOCB1.Text = PB_HOCB1(HKCOD)

        Dim PT_FTAN As Integer = 0      '食事標準負担額の区分
        Dim PT_FSYU As Integer = 3
        If HOCB3 = 1 Then
            HONJO = 2       '本人
        Else
            HONJO = 6       '家族
        End If

        ' Category 3 is decided from KO_FTAN, while the other categories use KO_FT70.
        If HKCOD = 3 Then
            If KO_FTAN.Text = "030" Then            '市町村民税非課税世帯
                PT_FTAN = 2
                PT_FSYU = 3
                HONJO = 0
                W9CODE = "7"
            ElseIf KO_FTAN.Text = "020" Then        '世帯非課税所得者上位
                PT_FTAN = 4
                PT_FSYU = 2
                HONJO = 8
                W9CODE = "8"
            Else
                PT_FTAN = 1
                PT_FSYU = 1
                HONJO = 8
                W9CODE = "9"
            End If
        Else
            If KO_FT70.Text = "030" Then
                PT_FTAN = 2
            ElseIf (KO_FT70.Text = "010") Or (KO_FT70.Text = "020") Then    '一部負担金繰延
                PT_FTAN = 1
            Else
                If FT_6SAI.Text = "1" Then
                    PT_FTAN = 3         '６歳以上で70歳未満でない場合  このパターンはA,Oの家族にたまにある
                End If
            End If
        End If

        ' This block runs after the one above and overwrites its PT_FSYU, HONJO and W9CODE when it
        ' matches. Swapping the two blocks would change the results for category 3.
        If FT_6SAI.Text = "1" Then
            PT_FSYU = 2
            HONJO = 4
            W9CODE = "8"
        Else
            If KO_FT70.Text = "030" Then        '市町村民税非課税世帯
                PT_FSYU = 3
                HONJO = 0
                W9CODE = "7"
            ElseIf KO_FT70.Text = "020" Then    '世帯非課税所得者上位
                PT_FSYU = 2
                HONJO = 8
                W9CODE = "8"
            ElseIf KO_FT70.Text = "010" Then    '一般（置換表では現役並み所得者）
                PT_FSYU = 1
                HONJO = 8
                W9CODE = "8"
            End If
        End If

        If (HKCOD = 0) Or (HKCOD = 2) Then
            '70歳以上一般（７－１） 特２
            HONJO = 2
            W9CODE = ""
        End If

        ' Only 0 and 8 survive for category 3. For example, FT_6SAI "1" sets HONJO 4 above, and
        ' that is reset to 0 here.
        If HKCOD = 3 AndAlso Not (HONJO = 0 Or HONJO = 8) Then
            '国保の未就学者（７－２） 本8
            HONJO = 0
        End If

        ' For the HONJO values set here (0 to 8), (10 - HONJO) \ 10 is 1 only when HONJO is 0. So
        ' 0 maps to 10 and every other value maps to itself. Worked case: category 3 with KO_FTAN
        ' "010", no flags and KO_FT70 empty gives HONJO 8, KO_KOSD 8 and Choose(9), which is "8
        ' 高外一". HONJO 0 gives Choose(11), which is "0 高外７".
        KO_KOSD = (10 - HONJO) \ 10 * 10 + HONJO
        KD_HOCB4.Text = Choose(KO_KOSD + 1, "0 高外７", "1 本入", "2 本外", "3 六入", "4 六外", "5 家入", "6 家外", "7 高入一", "8 高外一", "9 高入７", "0 高外７")
        WARI9TX.Text = W9CODE

        KD_WARISMOTX.Text = PB_FTNWARI(PT_FTAN)
        KD_WARIBICTX.Text = "同額"        '食事標準はつねに同額
        KD_WARI.Text = PT_FSYU
        '-------------------------------


        KD_FNAME.Text = HENSU_PRT_TAG("222")
        BUF = HENSU_PRT_TAG("233")
        KD_HODEY01.Text = HENSU_SEIREK(BUF)
        BUF = HENSU_PRT_TAG("234")
        KD_HODEY00.Text = HENSU_SEIREK(BUF)

        BUF = HENSU_PRT_TAG("216")
        KD_HOKBN.Text = HENSU_PRT_ID("OQSCD010", BUF)
        BUF = HENSU_PRT_TAG("213")
        PT_RETOK.Text = HENSU_PRT_ID("OQSCD006", BUF)
        BUF = HENSU_PRT_TAG("237")
        PT_RETSTR.Text = HENSU_PRT_ID("OQSCD008", BUF)
        RT_HONEI.Text = HENSU_PRT_TAG("238")

        '-----基本部-------------------------------
        BUF = HENSU_PRT_TAG("106")
        PT_SYU = Val(BUF)
        PT_SYUBT.Text = HENSU_PRT_ID("OQSCD002", BUF)
        BUF = HENSU_PRT_TAG("107")
        PT_SYORI.Text = HENSU_PRT_ID("OQSCD003", BUF)
        BUF = HENSU_PRT_TAG("210")
        PT_ENDOK.Text = HENSU_PRT_ID("OQSCD004", BUF)

        PT_ERRSTR.Text = HENSU_PRT_TAG("212")
        PX_ERRMOJ.Text = HENSU_PRT_TAG("109")

        BUF = HENSU_PRT_TAG("244")
        FLG_KIN.Text = HENSU_PRT_ID("OQSCD001", BUF)

        KN_SYU.Text = HENSU_PRT_TAG("247")
        KN_SYUMOJ.Text = HENSU_PRT_ID("OQSCD011", KN_SYU.Text)
        KN_KBN.Text = HENSU_PRT_TAG("248")
        KN_KUNMEI.Text = HENSU_PRT_ID("OQSCD012", KN_KBN.Text)
        ' The index comes from the leading number of the looked-up text, and an empty text gives
        ' index 0.
        KD_BOTCB.SelectedIndex = Val(KN_KUNMEI.Text)
        BUF = HENSU_PRT_TAG("250")
        BUF = HENSU_SEIREK(BUF)
        KN_ST.Text = BUF
        BUF = HENSU_PRT_TAG("251")
        BUF = HENSU_SEIREK(BUF)
        KN_EN.Text = BUF
        BUF = HENSU_PRT_TAG("252")
        BUF = HENSU_SEIREK(BUF)
        KN_BTDEY.Text = BUF

        '適用区分
        BUF = ""
        If KN_KUNMEI.Text <> "" Then
            ' The first two characters of the looked-up text are dropped. For a five-character
            ' text, the last three are kept.
            BUF = Microsoft.VisualBasic.Right(KN_KUNMEI.Text, Len(KN_KUNMEI.Text) - 2)
        End If
        KD_TEKIKU.Text = BUF + KN_SYUMOJ.Text
        ' The period is appended only when there is both a text and a start date, giving "text
        ' start～end".
        If KD_TEKIKU.Text <> "" And KN_ST.Text <> "" Then
            KD_TEKIKU.Text = KD_TEKIKU.Text + " " + KN_ST.Text + "～" + KN_EN.Text
        End If

        BUF = HENSU_PRT_TAG("253")
        ' When PT_SYU is 2, the first disease flag is forced to "0" and the disease-block counter
        ' used by MakeTree goes back to 0, so the next parse routes blocks from the first one
        ' again.
        If PT_SYU = 2 Then

            BUF = "0"
            TOK_LST_XML = 0

        End If

        FLG_TOK1.Text = HENSU_PRT_ID("OQSCD016", BUF)

        BUF = HENSU_PRT_TAG("257")
        TK_KUBUN1.Text = HENSU_PRT_ID("OQSCD013", BUF)
        BUF = HENSU_PRT_TAG("259")
        TK_ST1.Text = HENSU_SEIREK(BUF)
        BUF = HENSU_PRT_TAG("260")
        TK_EN1.Text = HENSU_SEIREK(BUF)
        TK_KIN1.Text = HENSU_PRT_TAG("261")

        '特定疾患１
        BUF = ""
        ' The summary reads "kind start～end [amount円]". Each part is added only if present, so a
        ' missing kind leaves a leading space before the dates.
        If TK_KUBUN1.Text <> "" Then
            BUF = TK_KUBUN1.Text
        End If

        If (TK_ST1.Text <> "" Or TK_EN1.Text <> "") Then
            BUF = BUF + " " + TK_ST1.Text + "～" + TK_EN1.Text
        End If

        If TK_KIN1.Text <> "" Then
            BUF = BUF + " [" + TK_KIN1.Text + "円]"
        End If
        TK_KUBSTR1.Text = BUF

        ' The second and third disease entries come from their own lists, because HENSU_PRT_TAG
        ' would only ever find the first row with a given element name in LST_MXL.
        BUF = HENSU_PRT_TAG_TOK("257", LST_MXL2)
        TK_KUBUN2.Text = HENSU_PRT_ID("OQSCD013", BUF)
        BUF = HENSU_PRT_TAG_TOK("259", LST_MXL2)
        TK_ST2.Text = HENSU_SEIREK(BUF)
        BUF = HENSU_PRT_TAG_TOK("260", LST_MXL2)
        TK_EN2.Text = HENSU_SEIREK(BUF)
        TK_KIN2.Text = HENSU_PRT_TAG_TOK("261", LST_MXL2)

        '特定疾患２
        BUF = ""
        If TK_KUBUN2.Text <> "" Then
            BUF = TK_KUBUN2.Text
        End If

        If (TK_ST2.Text <> "" Or TK_EN2.Text <> "") Then
            BUF = BUF + " " + TK_ST2.Text + "～" + TK_EN2.Text
        End If

        If TK_KIN2.Text <> "" Then
            BUF = BUF + " [" + TK_KIN2.Text + "円]"
        End If
        TK_KUBSTR2.Text = BUF



        BUF = HENSU_PRT_TAG_TOK("257", LST_MXL3)
        TK_KUBUN3.Text = HENSU_PRT_ID("OQSCD013", BUF)
        BUF = HENSU_PRT_TAG_TOK("259", LST_MXL3)
        TK_ST3.Text = HENSU_SEIREK(BUF)
        BUF = HENSU_PRT_TAG_TOK("260", LST_MXL3)
        TK_EN3.Text = HENSU_SEIREK(BUF)
        TK_KIN3.Text = HENSU_PRT_TAG_TOK("261", LST_MXL3)

        '特定疾患3
        BUF = ""
        If TK_KUBUN3.Text <> "" Then
            BUF = TK_KUBUN3.Text
        End If

        If (TK_ST3.Text <> "" Or TK_EN3.Text <> "") Then
            BUF = BUF + " " + TK_ST3.Text + "～" + TK_EN3.Text
        End If

        If TK_KIN3.Text <> "" Then
            BUF = BUF + " [" + TK_KIN3.Text + "円]"
        End If
        TK_KUBSTR3.Text = BUF


        BUF = HENSU_PRT_TAG("262")
        PT_SYU_KEN = Val(BUF)
        FLG_KEN.Text = HENSU_PRT_ID("OQSCD016", BUF)
        BUF = HENSU_PRT_TAG("265")
        PT_SYU_YAK = Val(BUF)
        FLG_YAKU.Text = HENSU_PRT_ID("OQSCD016", BUF)

        SK01.Text = HENSU_PRT_TAG("268")
        SK02.Text = HENSU_PRT_TAG("269")

        BUF = HENSU_PRT_TAG("270")
        PT_SYU_SIN = Val(BUF)
        FLG_SIN.Text = HENSU_PRT_ID("OQSCD016", BUF)

        ' HO1SYU becomes "", "T", "Y" or "TY". The save call further down runs only when it is not
        ' empty.
        If PT_SYU = 1 Then
            Dim HO1SYU As String = ""

            If PT_SYU_KEN = 1 Then
                HO1SYU = "T"
            End If
            If PT_SYU_YAK = 1 Or PT_SYU_SIN = 1 Then
                HO1SYU = HO1SYU + "Y"
            End If
            If HO1SYU <> "" Then
                KT_CDKGO_0 = Replace(KD_BCOD.Text, "*", " ")
                KT_CDKGO_1 = StrConv(KD_KIGOCB.Text, VbStrConv.Narrow)
                KT_CDKGO_2 = StrConv(KD_KIGOBAN.Text, VbStrConv.Narrow)
                KT_BNCDL_0 = StrConv(KD_EDABAN.Text, VbStrConv.Narrow)

                ' The first seven characters of IMA_DATE are used as a year and month, and DateAdd
                ' parses that string as a date. With HOSPFM.YAKU_MUN at 3 the start month is two
                ' months earlier, so the range spans three months including the current one.
                BUF = Microsoft.VisualBasic.Left(IMA_DATE.Text, 7)
                SATI_DEY00.Text = Format$(DateAdd("m", 1 - HOSPFM.YAKU_MUN, BUF), "yyyy/MM")
                SATI_DEY01.Text = BUF

                RET = XML_FIL_SAVE("マイナンバー", 0, KT_CDKGO_0, KT_CDKGO_1, KT_CDKGO_2, KT_BNCDL_0, TX_BASDEY.Text, "0", HO1SYU, SATI_DEY00.Text, SATI_DEY01.Text)
            End If
        End If
    End Sub
    '------------------------------------------------------------------
    ' オンコードマスタの読込み関数
    '------------------------------------------------------------------
    Function HENSU_PRT_ID(ByVal ICOD As String, ByVal HENSU As String) As String
        Dim ID_IDX As Integer
        ID_IDX = LST_ID.FindString(ICOD + "|" + HENSU + "|")
        If ID_IDX < 0 Then
            HENSU_PRT_ID = ""
        Else
            ' Rows in LST_ID must have at least three "|" fields.
            HENSU_PRT_ID = Split(LST_ID.Items(ID_IDX).ToString, "|")(2)
        End If
    End Function
    '------------------------------------------------------------------
    ' タグの読込み関数
    '------------------------------------------------------------------
    Function HENSU_PRT_TAG(ByVal HENSU As String) As String

        Dim TAG_IDX As Integer
        Dim HSU As String

        ' The appended "|" keeps key "10" from matching the row for "103". FindString is a prefix
        ' match and returns the first hit or -1.
        HENSU = HENSU + "|"
        TAG_IDX = LST_TAG.FindString(HENSU)
        If TAG_IDX < 0 Then
            HENSU_PRT_TAG = ""
        Else
            HSU = Split(LST_TAG.Items(TAG_IDX).ToString, "|")(2) + "|"

            Dim VAL_IDX As Integer
            ' タグの存在を知らせるだけ
            VAL_IDX = LST_MXL.FindString(HSU)
            If VAL_IDX < 0 Then
                HENSU_PRT_TAG = ""
            Else
                ' Removing the "element|" prefix leaves only the text. When an element name occurs
                ' more than once, only its first row is ever returned.
                HENSU_PRT_TAG = Replace(LST_MXL.Items(VAL_IDX).ToString, HSU, "")
            End If
        End If
    End Function
    '------------------------------------------------------------------
    ' 明細があるタグの引込み
    '------------------------------------------------------------------
    Function HENSU_PRT_TAG_TOK(ByVal HENSU As String, ByVal LST As ListBox) As String

        Dim TAG_IDX As Integer
        Dim HSU As String

        HENSU = HENSU + "|"
        TAG_IDX = LST_TAG.FindString(HENSU)
        If TAG_IDX < 0 Then
            HENSU_PRT_TAG_TOK = ""
        Else
            HSU = Split(LST_TAG.Items(TAG_IDX).ToString, "|")(2) + "|"

            Dim VAL_IDX As Integer
            ' タグの存在を知らせるだけ
            VAL_IDX = LST.FindString(HSU)
            If VAL_IDX < 0 Then
                HENSU_PRT_TAG_TOK = ""
            Else
                HENSU_PRT_TAG_TOK = Replace(LST.Items(VAL_IDX).ToString, HSU, "")
            End If
        End If
    End Function
    '------------------------------------------------------------------
    ' 年月日の成形関数
    '------------------------------------------------------------------
    Function HENSU_SEIREK(ByVal HENSU As String) As String

        If HENSU = "" Then
            HENSU_SEIREK = ""
        Else
            HENSU_SEIREK = Microsoft.VisualBasic.Left(HENSU, 4) & "/" & Mid(HENSU, 5, 2) & "/" & Mid(HENSU, 7, 2)
        End If

    End Function
    '------------------------------------------------------------------
    ' 年月日時刻の成形関数
    '------------------------------------------------------------------
    Function HENSU_SEIREK_TIM(ByVal HENSU As String) As String
        If HENSU = "" Then
            HENSU_SEIREK_TIM = ""
        Else
            ' Expects fourteen characters, yyyymmddhhmmss. Seconds are taken from the right end,
            ' so an input of another length puts different characters there.
            HENSU_SEIREK_TIM = Microsoft.VisualBasic.Left(HENSU, 4) & "/" & Mid(HENSU, 5, 2) & "/" & Mid(HENSU, 7, 2) _
                               + " " + Mid(HENSU, 9, 2) + ":" + Mid(HENSU, 11, 2) + ":" + Microsoft.VisualBasic.Right(HENSU, 2)
        End If

    End Function

    ''' <summary>
    ''' Builds the tree recursively and, while doing so, fills the flat lists that the lookups read.
    ''' The two counters are form-level and are not reset in this method.
    ''' </summary>
    Private Sub MakeTree( _
         ByVal xmlParent As XmlElement, _
         ByRef trvParent As TreeNode _
         )
        Dim NAMEZ As String = ""
        If xmlParent.HasChildNodes = False Then '子ノードが存在しない（＝末端）の場合

        Else
            For ii As Integer = 0 To xmlParent.ChildNodes.Count - 1    '各子ノードについて
                ' Node kinds are told apart by their type name. Nodes that are neither elements
                ' nor text, such as comments, are skipped.
                If xmlParent.ChildNodes(ii).GetType.ToString.IndexOf("XmlElement") >= 0 Then  'ノードがエレメントの時

                    Dim xmlChild As XmlElement = xmlParent.ChildNodes(ii) '子エレメントの選択
                    Dim trvChild As New TreeNode '子エレメント追加用のツリーノード

                    trvChild.Text = xmlChild.Name
                    If trvChild.Text = "SpecificDiseasesCertificateInfo" Then
                        ' The counter is raised before the element's children are walked, so text
                        ' inside the n-th disease block sees the value n.
                        TOK_LST_XML = TOK_LST_XML + 1
                    ElseIf trvChild.Text = "ResultOfQualificationConfirmation" Then
                        FUTAGO_LST_XML = FUTAGO_LST_XML + 1
                    End If

                    If xmlChild.HasChildNodes Then
                        MakeTree(xmlChild, trvChild)
                    End If

                    ' The node is added after its children are built, so subtrees are complete
                    ' when they are attached.
                    trvParent.Nodes.Add(trvChild)   '子エレメントが追加される

                ElseIf xmlParent.ChildNodes(ii).GetType.ToString.IndexOf("XmlText") >= 0 Then
                    Dim trvChild As New TreeNode     '子エレメント追加用のツリーノード
                    trvChild.Text = xmlParent.ChildNodes(ii).InnerText  'テキストの中身
                    ' The node must be added before Parent is read on the next line, or Parent
                    ' would be Nothing.
                    trvParent.Nodes.Add(trvChild)   '子エレメントが追加される
                    ' Rows go to LST_MXL2 or LST_MXL3 only while the counter is 2 or 3 and the
                    ' enclosing element's name contains "SpecificDiseases". Everything else,
                    ' including the first block and any block from the fourth on, goes to LST_MXL.
                    If TOK_LST_XML = 2 And InStr(trvChild.Parent.Text, "SpecificDiseases") <> 0 Then   '投薬のみ
                        LST_MXL2.Items.Add(trvChild.Parent.Text + "|" + trvChild.Text)
                    ElseIf TOK_LST_XML = 3 And InStr(trvChild.Parent.Text, "SpecificDiseases") <> 0 Then   '投薬のみ
                        LST_MXL3.Items.Add(trvChild.Parent.Text + "|" + trvChild.Text)
                    Else
                        LST_MXL.Items.Add(trvChild.Parent.Text + "|" + trvChild.Text)
                        If trvChild.Parent.Text = "Name" Or trvChild.Parent.Text = "NameKana" Or trvChild.Parent.Text = "InsuredBranchNumber" Or InStr(trvChild.Parent.Text, "Sex") <> 0 Then
                            ' Each NAMELST row is prefixed with the count of qualification results
                            ' seen so far, so name, kana, branch number and sex rows can be
                            ' grouped by result.
                            NAMEZ = FUTAGO_LST_XML & "|" & trvChild.Parent.Text & "|" & trvChild.Text
                            NAMELST.Items.Add(NAMEZ)
                        End If
                    End If
                End If
            Next
        End If

        ' This also names the top node passed in by the first caller, which is never given a name
        ' elsewhere.
        trvParent.Text = xmlParent.Name '要素名を設定

    End Sub


    '------------------------------------------------------------------------------------
    '   新規  入力ファイルへの書込み関数    2011-05-12
    '------------------------------------------------------------------------------------
    Public Function OQS_DAT_FILE_SAVE(ByVal STAIL As String) As String
        Dim STRETC As String
        STRETC = ""
        Dim STRUT As String
        STRUT = ""

        STRUT = STRUT + IMA_DATE.Text + "|"
        STRUT = STRUT + "||||||||||"

        STRUT = STRUT + TX_NAME00.Text + "|" + TX_NAME01.Text + "|"
        STRUT = STRUT + TX_FURI00.Text + "|" + TX_FURI01.Text + "|"
        STRUT = STRUT + TX_OMCB.Text + "|"
        STRUT = STRUT + TX_BASDEY.Text + "|"

        STRUT = STRUT + "||"
        STRUT = STRUT + TX_UBIN.Text + "|" + TX_BSYO00.Text + "|" + TX_BSYO01.Text + "|"

        STRUT = STRUT + "|" + RT_HONEI.Text + "|||"

        STRUT = STRUT + KD_BCOD.Text + "|"

        STRUT = STRUT + KD_KIGOCB.Text + "|"
        STRUT = STRUT + KD_KIGOBAN.Text + "|"
        STRUT = STRUT + KD_EDABAN.Text + "|"
        STRUT = STRUT + "||"
        STRUT = STRUT + KD_HOCB1.Text + "|"
        STRUT = STRUT + KD_HOCB2.Text + "|"
        STRUT = STRUT + KD_HOCB3.Text + "|"

        STRUT = STRUT + "||"
        STRUT = STRUT + KD_WARISMOTX.Text + "|"
        STRUT = STRUT + KD_WARIBICTX.Text + "|"

        STRUT = STRUT + "||"
        STRUT = STRUT + KD_FNAME.Text + "|"
        STRUT = STRUT + KD_HODEY00.Text + "|"
        STRUT = STRUT + KD_HODEY01.Text + "|"
        STRUT = STRUT + "||"
        STRUT = STRUT + KD_HODEY02.Text + "|"
        STRUT = STRUT + KD_HODEY03.Text + "|"

        STRUT = STRUT + "||"
        ' Only the first character of the selected item is written.
        STRUT = STRUT + Microsoft.VisualBasic.Left(KD_BOTCB.Text, 1) + "|"
        STRUT = STRUT + "||"
        STRUT = STRUT + KD_HOKBN.Text + "|"
        STRUT = STRUT + "||"

        BUF = ""
        If KD_TEKIKU.Text <> "" Then
            BUF = "適用区分:" & KD_TEKIKU.Text
        End If
        ' The extra leading "|" makes this an empty column followed by the labelled text column,
        ' and the same holds for the three disease columns below. The labels appear only when
        ' there is text.
        STRUT = STRUT + "|" + BUF + "|"
        STRUT = STRUT + "||"

        BUF = ""
        If TK_KUBSTR1.Text <> "" Then
            BUF = "特定疾患:" + TK_KUBSTR1.Text
        End If
        STRUT = STRUT + "|" + BUF + "|"

        BUF = ""
        If TK_KUBSTR2.Text <> "" Then
            BUF = ":" + TK_KUBSTR2.Text
        End If
        STRUT = STRUT + "|" + BUF + "|"

        BUF = ""
        If TK_KUBSTR3.Text <> "" Then
            BUF = ":" + TK_KUBSTR3.Text
        End If
        STRUT = STRUT + "|" + BUF + "|"
        STRUT = STRUT + "||"

        TX_STR.Text = STRUT
        '-----------------------------------------

        '------------------------------------------------------------------------------------
        '   2012/02/09 OQSファイルのＤＡＴ生成
        '------------------------------------------------------------------------------------
        Dim CPOS As Integer = InStr(TOPFM.XML_NAME, "_")
        Dim OQS_ID As String = Microsoft.VisualBasic.Right(TOPFM.XML_NAME, Len(TOPFM.XML_NAME) - CPOS)
        OQS_ID = Microsoft.VisualBasic.Left(OQS_ID, Len(OQS_ID) - 4)
        Dim OQSLUTNAME As String = "OQS_" + OQS_ID + ".DAT"

        ' The result of the save call is returned unchanged to the caller.
        STRETC = VBASIC.SINK_FIL_SAVE(START.OQS_LUT_DAT + OQSLUTNAME, STRUT)
        Return STRETC

    End Function

End Class
