' Shared helpers for a Windows Forms program: Japanese-era date parsing and formatting through
' JapaneseCalendar, per-field keystroke filtering, string cleanup and padding, age calculation,
' and one-line text file save and load. DEY_LostFocus tidies typed date text and passes it to
' FormatDEY. FormatDEY both checks the date and renders it, and hands back its input unchanged
' when the check fails, so every caller runs IsDate on the result. DEY_SAVE_NEGO and DEY_LOAD_NEGO
' convert between stored yyyy/MM/dd text and the displayed era form through FormatDEY, with
' "･･/･･/･･" standing for an empty date. Besides its return value, TOSI_KASU writes into the
' shared TOSI structure, DMTOSI_BAS and TOSI_COD, so callers read those after each call.
Imports System.Globalization

Module VBASIC
    Public Structure PBOXITI
        Dim PSX As Integer
        Dim PSY As Integer
        Dim PEX As Integer
        Dim PEY As Integer
        Dim POX As Integer
        Dim POY As Integer
        Dim XMAS As Integer
        Dim YDAN As Integer
        Dim HIY As Integer
        Dim WIX As Integer
        Dim TUP As Integer
    End Structure
    ''' <summary>
    ''' One shared instance, so every reader and writer of PBOX works on the same values.
    ''' </summary>
    Public PBOX As PBOXITI

    Public Structure TOSI_ZOKUSEI
        Dim CODO As Integer
        ''' <summary>
        ''' Set by TOSI_KASU: whole years of age, 0.27 under 28 days old, 0 from 28 days to under
        ''' one year, and -1 for unknown input or a date before birth.
        ''' </summary>
        Dim KASU As Double
        Dim MOJI As String
        ''' <summary>
        ''' Set by TOSI_KASU to 0, 1 or 2; see the rules at the end of that function.
        ''' </summary>
        Dim SCUL As Integer
    End Structure


    ''' <summary>
    ''' SSIRO and MMIRO list the same eight colours in the same order, so one index selects a
    ''' matching Color and Brush; keep both arrays in step if either changes.
    ''' </summary>
    Public SSIRO() As System.Drawing.Color = {System.Drawing.Color.Black, System.Drawing.Color.Blue, System.Drawing.Color.Green, System.Drawing.Color.Cyan, System.Drawing.Color.Red, System.Drawing.Color.Magenta, System.Drawing.Color.Yellow, System.Drawing.Color.Silver}
    Public MMIRO() As System.Drawing.Brush = {System.Drawing.Brushes.Black, System.Drawing.Brushes.Blue, System.Drawing.Brushes.Green, System.Drawing.Brushes.Cyan, System.Drawing.Brushes.Red, System.Drawing.Brushes.Magenta, System.Drawing.Brushes.Yellow, System.Drawing.Brushes.Silver}

    Public SATI_DATASET_BUF() As String

    ''' <summary>
    ''' CDate reads DEYTX with the current culture and throws if it is not a date. The g's in STAIL
    ''' choose the era style: "ggg" keeps the full era name, "gg" one kanji, "g" a Latin letter, and
    ''' none drops the era. Example: 2021/05/03 with STAIL "g" formats as "令和03/05/03" and becomes
    ''' "R03/05/03".
    ''' </summary>
    Public Function NENGO_PRINT(ByVal DEYTX As String, ByVal STAIL As String) As String
        Dim DEYBUF As Date = CDate(DEYTX)
        Dim JPCAL = New System.Globalization.CultureInfo("ja-jp")
        ' A new ja-JP culture is writable, so its calendar can be swapped; with JapaneseCalendar,
        ' "gg" yields the era name and "yy" the year within that era, not the Gregorian year.
        JPCAL.DateTimeFormat.Calendar = New System.Globalization.JapaneseCalendar

        ' Whatever STAIL holds besides g's goes between the era and the year, e.g. STAIL "gg."
        ' gives the format "gg.yy/MM/dd".
        Dim Mae As String = STAIL.Replace("g", "")
        Dim NENGO As String = DEYBUF.ToString("gg" & Mae & "yy/MM/dd", JPCAL)

        ' "ggg" is tested first because it also contains "gg" and "g".
        If InStr(STAIL, "ggg") = 0 Then
            '単文字
            If InStr(STAIL, "gg") <> 0 Then
                NENGO = NENGO.Replace("令和", "令")
                NENGO = NENGO.Replace("平成", "平")
                NENGO = NENGO.Replace("昭和", "昭")
                NENGO = NENGO.Replace("大正", "大")
                NENGO = NENGO.Replace("明治", "明")
            ElseIf InStr(STAIL, "g") <> 0 Then
                NENGO = NENGO.Replace("令和", "R")
                NENGO = NENGO.Replace("平成", "H")
                NENGO = NENGO.Replace("昭和", "S")
                NENGO = NENGO.Replace("大正", "T")
                NENGO = NENGO.Replace("明治", "M")
            Else
                NENGO = NENGO.Replace("令和", "")
                NENGO = NENGO.Replace("平成", "")
                NENGO = NENGO.Replace("昭和", "")
                NENGO = NENGO.Replace("大正", "")
                NENGO = NENGO.Replace("明治", "")
            End If
        End If

        NENGO_PRINT = NENGO
    End Function

    ''' <summary>
    ''' Removes half- and full-width commas, double quotes and four characters given by code, so the
    ''' text can go into a comma-separated line without splitting it or needing quotes.
    ''' </summary>
    Public Function DAMEMOJI(ByVal MJ As String) As String
        Dim BUF As String
        BUF = MJ

        BUF = Replace(BUF, ",", "")
        BUF = Replace(BUF, "，", "")
        BUF = Replace(BUF, """", "")
        BUF = Replace(BUF, Chr(33098), "")
        BUF = Replace(BUF, Chr(33125), "")
        BUF = Replace(BUF, Chr(33126), "")
        BUF = Replace(BUF, Chr(33127), "")
        BUF = Replace(BUF, Chr(33128), "")

        DAMEMOJI = BUF
    End Function

    'ＷＥＢ　＆　ＡＰＩ
    Public Function DAMENAME(ByVal MJ As String) As String
        Dim BUF As String
        BUF = MJ

        BUF = Replace(BUF, ",", "")
        BUF = Replace(BUF, "，", "")
        BUF = Replace(BUF, """", "")
        BUF = Replace(BUF, Chr(33098), "")
        BUF = Replace(BUF, Chr(33125), "")
        BUF = Replace(BUF, Chr(33126), "")
        BUF = Replace(BUF, Chr(33127), "")
        BUF = Replace(BUF, Chr(33128), "")

        ' Beyond DAMEMOJI's removals, which are repeated here and must be changed in both places,
        ' these are the characters Windows forbids in file names.
        BUF = Replace(BUF, "\", "")
        BUF = Replace(BUF, "/", "")
        BUF = Replace(BUF, ":", "")
        BUF = Replace(BUF, "*", "")
        BUF = Replace(BUF, "?", "")
        BUF = Replace(BUF, "<", "")
        BUF = Replace(BUF, ">", "")
        BUF = Replace(BUF, "|", "")

        DAMENAME = BUF
    End Function

    ''' <summary>
    ''' Len and Left count characters, not bytes: "ABCDE" with MAXM 3 gives "ABC", and MAXM 0 gives
    ''' an empty string.
    ''' </summary>
    Public Function MOJI_KAS_CHNG(ByVal MOJISTR As String, ByVal MAXM As Integer) As String
        Dim VARSTR As String
        VARSTR = MOJISTR
        If Len(VARSTR) > MAXM Then
            VARSTR = Microsoft.VisualBasic.Left(VARSTR, MAXM)
        End If
        MOJI_KAS_CHNG = VARSTR
    End Function

    ''' <summary>
    ''' ImmGetContext, ImmGetCompositionString with GCS_RESULTREADSTR, and ImmReleaseContext read
    ''' the reading string of a finished IME composition during WM_IME_COMPOSITION; each context
    ''' obtained must be released again.
    ''' </summary>
    Public Declare Function ImmGetContext Lib "IMM32.DLL" (ByVal hWnd As IntPtr) As Integer
    Public Declare Function ImmGetCompositionString Lib "IMM32.DLL" (ByVal hIMC As Integer, ByVal dwIndex As Integer, ByVal lpBuf As System.Text.StringBuilder, ByVal dwBufLen As Integer) As Integer
    Public Declare Function ImmReleaseContext Lib "IMM32.DLL" (ByVal hWnd As IntPtr, ByVal hIMC As Integer) As Boolean
    ''' <summary>
    ''' GetSystemMenu with DeleteMenu, SC_CLOSE and MF_BYCOMMAND remove the Close item from a
    ''' window's system menu.
    ''' </summary>
    Public Declare Function GetSystemMenu Lib "USER32.DLL" (ByVal hWnd As IntPtr, ByVal bRevert As Integer) As IntPtr
    Public Declare Function DeleteMenu Lib "USER32.DLL" (ByVal hWnd As IntPtr, ByVal nPosition As Integer, ByVal wFlags As Integer) As Integer

    Public Const WM_IME_COMPOSITION As Integer = &H10F
    Public Const GCS_RESULTREADSTR As Integer = &H200

    ''' <summary>
    ''' Declared Long although DeleteMenu takes Integer; both values fit in an Integer, so the
    ''' implicit narrowing keeps them intact.
    ''' </summary>
    Public Const MF_BYCOMMAND As Long = &H0
    Public Const SC_CLOSE As Long = &HF060

    Public TOSI As TOSI_ZOKUSEI

    ''' <summary>
    ''' Returns MOTOTEN times PASENT percent, rounded half up to a whole number.
    ''' </summary>
    Public Function TENSU45(ByVal MOTOTEN As Double, ByVal PASENT As Double) As Integer
        Dim TENRITU As Double
        TENRITU = PASENT * 0.01
        ' The product is cut to four decimals after adding 0.0001, so a float result such as
        ' 123.4999999 for 123.5 counts as 123.5. Example: 1235 at 10 gives 123.5, +0.5 gives
        ' 124.0, Int gives 124; 1234 at 10 gives 123.4 and then 123.
        TENSU45 = Int(Val(Format(Int(MOTOTEN * TENRITU * 10000 + 0.0001) * 0.0001, "0000000.00")) + 0.5)
    End Function

    ''' <summary>
    ''' KeyChar is changed in place and also returned; Chr(0) marks a rejected key. MODOCHK names
    ''' the field kind, and TSTR is the field's current text.
    ''' </summary>
    Public Function TEXT_KeyPress(ByRef KeyChar As Char, ByRef MODOCHK As String, ByVal MAXM As Integer, ByVal TSTR As String) As Char

        '=========================================
        '押下キーチェック
        '=========================================
        If KeyChar >= "" And KeyChar < " " Then
            'ＯＫ
            TEXT_KeyPress = KeyChar
            Exit Function
        End If
        ' Control characters were returned above before this check, so Backspace still works at
        ' the limit. MAXM 0 or less sets no limit.
        If MAXM >= 1 And Len(TSTR) >= MAXM Then
            KeyChar = Chr(0)
            TEXT_KeyPress = KeyChar
            Exit Function
        End If

        ' A mode not listed here lets every key through unchanged.
        Select Case MODOCHK
            ' InStr(",", KeyChar) is nonzero only when the key is a half-width comma, which is
            ' swapped for the full-width one.
            Case "MOJ"
                '漢字用
                If InStr(",", KeyChar) = 0 Then Exit Select
                KeyChar = "，"
            Case "NAM"
                'ファイル名用
                If InStr("\/:.;*?""<>|,", KeyChar) = 0 Then Exit Select
                ' Each reserved half-width character is swapped for the full-width one at the same
                ' position, so both strings must keep the same order and length. The full-width
                ' quote is given as ChrW, since Visual Basic reads it as a quote in a literal.
                KeyChar = Mid("￥／：．；＊？" & ChrW(&HFF02) & "＜＞｜，", InStr("\/:.;*?""<>|,", KeyChar), 1)
            Case "SUN"
                ' InStr returns a 1-based position, which If treats as True when nonzero; any key
                ' not in the list becomes Chr(0).
                If InStr("0123456789.-+", KeyChar) Then Exit Select Else KeyChar = Chr(0)
            Case "SUJ"
                If InStr("0123456789", KeyChar) Then Exit Select Else KeyChar = Chr(0)
            Case "KAS"
                If InStr("0123456789-", KeyChar) Then Exit Select Else KeyChar = Chr(0)
            Case "KIN"
                If InStr("0123456789.-", KeyChar) Then Exit Select Else KeyChar = Chr(0)
            Case "電話"
                If InStr("0123456789 -()", KeyChar) Then Exit Select Else KeyChar = Chr(0)
            Case "UBIN"
                If InStr("0123456789-", KeyChar) Then Exit Select Else KeyChar = Chr(0)
            ' Allows the era letters in both cases, the same first letters DEY_LostFocus
            ' recognises as an era.
            Case "DEY"
                If InStr("0123456789/MTSHRmtshr", KeyChar) Then Exit Select Else KeyChar = Chr(0)
            Case "TIM"
                If InStr("0123456789:", KeyChar) Then Exit Select Else KeyChar = Chr(0)
            ' A typed space is turned into the half-width middle dot before the check, so the dot
            ' is what gets stored.
            Case "BAN"
                If KeyChar = " " Then KeyChar = "･"
                If InStr("0123456789･#?*", KeyChar) Then Exit Select Else KeyChar = Chr(0)
            Case "AZ09"
                If KeyChar = " " Then KeyChar = "･"
                If InStr("0123456789･ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz*#?", KeyChar) Then Exit Select Else KeyChar = Chr(0)
            Case "型番"
                If InStr("0123456789,.-/ ", KeyChar) Then Exit Select Else KeyChar = Chr(0)
            ' Rejects every printable key; only control characters get through.
            Case "SPE"
                KeyChar = Chr(0)
            Case "\09"
                If KeyChar = " " Then KeyChar = "･"
                If InStr("0123456789･\", KeyChar) Then Exit Select Else KeyChar = Chr(0)
            Case "保険番号"
                If InStr("0123456789*", KeyChar) Then Exit Select Else KeyChar = Chr(0)
            Case "区切"
                If InStr("0123456789/ ", KeyChar) Then Exit Select Else KeyChar = Chr(0)
            Case "TOK"
                If InStr("0123456789日食", KeyChar) Then Exit Select Else KeyChar = Chr(0)
        End Select
        TEXT_KeyPress = KeyChar
    End Function

    ''' <summary>
    ''' Normalises typed date text, checks it and formats it with STAIL; if the text is not a valid
    ''' date, or STAIL is empty, the previous value DEBUF is returned.
    ''' </summary>
    Public Function DEY_LostFocus(ByVal DEYTX As String, ByVal DEBUF As String, ByVal STAIL As String) As String
        Dim DEYBUF As String
        Dim NENGO As String
        Dim NENP As String
        Dim TUKIP As String
        Dim PIP As String

        Dim POS1 As Integer
        Dim POS2 As Integer
        Dim DAFLG As Integer

        ' A "d" in STAIL means a full date; without it the value is treated as year and month
        ' only.
        DAFLG = InStr(STAIL, "d")
        DEYBUF = DEYTX
        ' The one-kanji eras are expanded only when no full name is present, because replacing "令"
        ' in "令和" would give "令和和".
        If InStr(DEYTX, "令和") = 0 And InStr(DEYTX, "平成") = 0 And InStr(DEYTX, "昭和") = 0 And InStr(DEYTX, "大正") = 0 And InStr(DEYTX, "明治") = 0 Then
            DEYBUF = Replace(DEYBUF, "令", "令和")
            DEYBUF = Replace(DEYBUF, "平", "平成")
            DEYBUF = Replace(DEYBUF, "昭", "昭和")
            DEYBUF = Replace(DEYBUF, "大", "大正")
            DEYBUF = Replace(DEYBUF, "明", "明治")
        End If
        DEYTX = DEYBUF

        '区切りの数チェックと数字チェック
        POS1 = InStr(DEYTX, "/")
        ' Splits at the first and second slash into year, month and day, then pads month and day
        ' to two digits: "R3/5/1" gives NENP "R3", TUKIP "05" and PIP "01".
        If POS1 >= 1 Then
            POS2 = POS1 + 1
            NENP = Microsoft.VisualBasic.Left(DEYTX, POS1 - 1)
            POS1 = InStr(POS2, DEYTX, "/")
            If POS1 >= 1 Then
                TUKIP = Mid(DEYTX, POS2, POS1 - POS2)
                PIP = Microsoft.VisualBasic.Right(DEYTX, Len(DEYTX) - POS1)
                TUKIP = Format(Val(TUKIP), "00")
                PIP = Format(Val(PIP), "00")
                '元号分離
                If InStr("MTSHRmtshr明大昭平令", Microsoft.VisualBasic.Left(DEYTX, 1)) <> 0 Then
                    '元号がある
                    NENGO = Microsoft.VisualBasic.Left(DEYTX, 1)
                    ' A kanji era stands here as its full two-character name, expanded above.
                    NENP = Microsoft.VisualBasic.Right(NENP, Len(NENP) - If(InStr("明大昭平令", NENGO) <> 0, 2, 1))
                    NENP = Format(Val(NENP), "00")
                    ' Only the first character is kept as the era, so "令和3/5/1" becomes
                    ' "令03/05/01", which FormatDEY expands again.
                    DEYTX = NENGO & NENP & "/" & TUKIP & "/" & PIP
                Else
                    '元号がない
                    If Len(NENP) = 4 Then
                        '西暦４桁
                        DEYTX = NENP & "/" & TUKIP & "/" & PIP
                    Else
                        ' A year without an era that is not four characters long is taken as
                        ' Reiwa: "3/5/1" becomes "R03/05/01".
                        DEYTX = "R" & Format(Val(NENP), "00") & "/" & TUKIP & "/" & PIP
                    End If
                End If
            Else
                '元号分離
                If InStr("MTSHRmtshr明大昭平令", Microsoft.VisualBasic.Left(DEYTX, 1)) = 0 Then
                    '元号が１文字以外の有り！！！西暦４桁はそのまま・・・
                    If Len(NENP) <> 4 Then
                        '２桁以下
                        TUKIP = Microsoft.VisualBasic.Right(DEYTX, Len(DEYTX) - POS2 + 1)
                        ' With one slash and no era, "3/5" becomes "R03/05"; a four-digit year, or
                        ' a year after an era letter, is left as typed.
                        DEYTX = "R" & Format(Val(NENP), "00") & "/" & Format(Val(TUKIP), "00")
                    End If
                End If
            End If
        End If
        ' Any exception in FormatDEY, such as one from Date.Parse, ends at ERR_exit and returns
        ' DEBUF.
        On Error GoTo ERR_exit
        If DAFLG = 0 Then
            ' Year-month values get "/01" added for the check, so "R03/05" is tested as a full
            ' date.
            If IsDate(FormatDEY(DEYTX & "/01", "yyyy/MM/dd")) And STAIL <> "" Then
                DEY_LostFocus = FormatDEY(DEYTX, STAIL)
            Else
                DEY_LostFocus = DEBUF
            End If
        Else
            If IsDate(FormatDEY(DEYTX, "yyyy/MM/dd")) And STAIL <> "" Then
                DEY_LostFocus = FormatDEY(DEYTX, STAIL)
            Else
                DEY_LostFocus = DEBUF
            End If
        End If
        Exit Function
ERR_exit:
        DEY_LostFocus = DEBUF
    End Function

    ''' <summary>
    ''' Returns DEYTX unchanged when STAIL is empty or the date fails the check; otherwise returns
    ''' the era part followed by the rest of the format.
    ''' </summary>
    Public Function FormatDEY(ByVal DEYTX As String, ByVal STAIL As String) As String
        Dim WRKDEY As String
        Dim DAFLG As Integer
        Dim TGTL As Integer

        DAFLG = InStr(STAIL, "d")
        WRKDEY = DEYTX


        If InStr(DEYTX, "令和") = 0 And InStr(DEYTX, "平成") = 0 And InStr(DEYTX, "昭和") = 0 And InStr(DEYTX, "大正") = 0 And InStr(DEYTX, "明治") = 0 Then
            WRKDEY = Replace(WRKDEY, "令", "令和")
            WRKDEY = Replace(WRKDEY, "平", "平成")
            WRKDEY = Replace(WRKDEY, "昭", "昭和")
            WRKDEY = Replace(WRKDEY, "大", "大正")
            WRKDEY = Replace(WRKDEY, "明", "明治")
        End If
        'チェック方法変更   21/08/26
        If STAIL = "" Then FormatDEY = DEYTX : Exit Function
        ' Without "d" the value is year and month, so a day is added before IsDate: "01日" for the
        ' 年月 form, "/01" for the slash form.
        If DAFLG = 0 Then
            If InStr(WRKDEY, "月") <> 0 Then
                If IsDate(WRKDEY & "01日") Then GoTo Date_OK
                FormatDEY = DEYTX : Exit Function
            End If
            If IsDate(WRKDEY & "/01") Then GoTo Date_OK
            FormatDEY = DEYTX : Exit Function
        Else
            If Not IsDate(WRKDEY) Then FormatDEY = DEYTX : Exit Function
        End If

Date_OK:
        ' DEYTX is ByVal, so keeping the expanded era text here does not change the caller's
        ' variable.
        DEYTX = WRKDEY
        Dim JPCAL = New System.Globalization.CultureInfo("ja-jp")
        JPCAL.DateTimeFormat.Calendar = New System.Globalization.JapaneseCalendar

        Dim seireki As String = DEYTX
        ' With no era at the front, a year shorter than four characters is taken as a Reiwa year,
        ' so "3/04" becomes "R3/04". The year ends at 年, /, - or a space.
        If InStr("令平昭大明RHSTMrhstm", Microsoft.VisualBasic.Left(DEYTX, 1)) = 0 Then
            TGTL = InStr(DEYTX, "年")
            If TGTL = 0 Then TGTL = InStr(DEYTX, "/")
            If TGTL = 0 Then TGTL = InStr(DEYTX, "-")
            If TGTL = 0 Then TGTL = InStr(DEYTX, " ")
            If Len(Microsoft.VisualBasic.Left(DEYTX, TGTL - 1)) < 4 Then seireki = "R" & DEYTX
        End If
        Dim FLAG As Integer = 0
        ' FLAG: 3 full era name, 2 one kanji, 1 Latin letter, 4 era year without a name, 0 no era
        ' part.
        If InStr(STAIL, "ggg") <> 0 Then
            FLAG = 3
        ElseIf InStr(STAIL, "gg") <> 0 Then
            FLAG = 2
        ElseIf InStr(STAIL, "g") <> 0 Then
            FLAG = 1
        ElseIf InStr(STAIL, "e") <> 0 Then
            FLAG = 4
        End If
        Dim HYOJML_FRMT As String = ""
        Dim HYOJIK As String = ""
        Dim HYOJIG As String = STAIL
        Dim ISTR As Integer = 0
        If FLAG <> 0 Then
            ' STAIL is split at its last "e": the part up to it is rendered with the Japanese
            ' calendar, and the rest with the current culture. Text between the g's and e's stays
            ' as a separator, e.g. "gg.ee" gives "gg.yy".
            ISTR = InStrRev(STAIL, "e")
            HYOJML_FRMT = Microsoft.VisualBasic.Left(STAIL, ISTR)
            HYOJML_FRMT = HYOJML_FRMT.Replace("g", "")
            HYOJML_FRMT = HYOJML_FRMT.Replace("e", "")
            ' Year-month values are parsed with a day added when that forms a valid date;
            ' otherwise the text is parsed as it stands.
            If DAFLG = 0 Then
                If InStr(DEYTX, "月") <> 0 Then
                    If Not IsDate(seireki & "01日") Then
                        HYOJIK = Date.Parse(seireki).ToString("gg" & HYOJML_FRMT & "yy", JPCAL)
                    Else
                        HYOJIK = Date.Parse(seireki & "01日").ToString("gg" & HYOJML_FRMT & "yy", JPCAL)
                    End If
                Else
                    If Not IsDate(seireki & "/01") Then
                        HYOJIK = Date.Parse(seireki).ToString("gg" & HYOJML_FRMT & "yy", JPCAL)
                    Else
                        HYOJIK = Date.Parse(seireki & "/01").ToString("gg" & HYOJML_FRMT & "yy", JPCAL)
                    End If
                End If
            Else
                HYOJIK = Date.Parse(seireki).ToString("gg" & HYOJML_FRMT & "yy", JPCAL)
            End If

            If FLAG = 2 Then
                HYOJIK = HYOJIK.Replace("令和", "令")
                HYOJIK = HYOJIK.Replace("平成", "平")
                HYOJIK = HYOJIK.Replace("昭和", "昭")
                HYOJIK = HYOJIK.Replace("大正", "大")
                HYOJIK = HYOJIK.Replace("明治", "明")
            ElseIf FLAG = 1 Then
                HYOJIK = HYOJIK.Replace("令和", "R")
                HYOJIK = HYOJIK.Replace("平成", "H")
                HYOJIK = HYOJIK.Replace("昭和", "S")
                HYOJIK = HYOJIK.Replace("大正", "T")
                HYOJIK = HYOJIK.Replace("明治", "M")
            ElseIf FLAG = 4 Then
                HYOJIK = HYOJIK.Replace("令和", "")
                HYOJIK = HYOJIK.Replace("平成", "")
                HYOJIK = HYOJIK.Replace("昭和", "")
                HYOJIK = HYOJIK.Replace("大正", "")
                HYOJIK = HYOJIK.Replace("明治", "")
            End If
            ' The remainder after the last "e", e.g. "/MM/dd", is formatted below without JPCAL.
            HYOJIG = Microsoft.VisualBasic.Right(STAIL, Microsoft.VisualBasic.Len(STAIL) - ISTR)
        End If
        If DAFLG = 0 Then
            If InStr(DEYTX, "月") <> 0 Then
                If Not IsDate(seireki & "01日") Then
                    HYOJIG = Date.Parse(seireki).ToString(HYOJIG)
                Else
                    HYOJIG = Date.Parse(seireki & "01日").ToString(HYOJIG)
                End If
            Else
                If Not IsDate(seireki & "/01") Then
                    HYOJIG = Date.Parse(seireki).ToString(HYOJIG)
                Else
                    HYOJIG = Date.Parse(seireki & "/01").ToString(HYOJIG)
                End If
            End If
        Else
            HYOJIG = Date.Parse(seireki).ToString(HYOJIG)
        End If
        ' Example: "2021/05/01" with "gee/MM/dd" gives HYOJIK "令和03", then "R03", and HYOJIG
        ' "/05/01", so the result is "R03/05/01".
        FormatDEY = HYOJIK & HYOJIG
    End Function

    ''' <summary>
    ''' Returns an age label for the birth date BDEY on the date IMAD, and sets TOSI.KASU,
    ''' TOSI.SCUL, DMTOSI_BAS and TOSI_COD. STIL "簡易" omits the birthday and birth-month notes.
    ''' </summary>
    Public Function TOSI_KASU(ByVal BDEY As String, ByVal IMAD As String, ByVal STIL As String) As String
        Dim KASUBF As Integer
        Dim YERBUF As Integer
        Dim DATBUF As Integer
        Dim MO As String
        Dim MA As String
        Dim [ME] As String
        Dim MI As String

        Dim TOSI_BUF As String = ""

        ' IsDate returns Boolean, and False compares equal to 0, so either date failing the check
        ' takes this branch.
        If IsDate(BDEY) = 0 Or IsDate(IMAD) = 0 Then
            DMTOSI_BAS = 0          '1集計用
            TOSI_BUF = "不明"       '1帳票出力用
            TOSI.KASU = -1          '2帳票出力用
            GoTo RTN
        End If
        ' A string comparison, which orders dates correctly only when BDEY is zero-padded
        ' yyyy/MM/dd text.
        If BDEY <= "1868/10/22" Then
            DMTOSI_BAS = 0          '1集計用
            TOSI_BUF = "不明"       '1帳票出力用
            TOSI.KASU = -1          '2帳票出力用
            GoTo RTN
        End If

        Dim BDTBUF As Date = CDate(BDEY)
        Dim IADBUF As Date = CDate(IMAD)

        MO = Microsoft.VisualBasic.Right(Format(BDTBUF, "yyyy/MM/dd"), 5)
        MA = Microsoft.VisualBasic.Right(Format(IADBUF, "yyyy/MM/dd"), 5)

        [ME] = Microsoft.VisualBasic.Right(Format(DateAdd("d", 1, BDTBUF), "yyyy/MM/dd"), 5)
        MI = Microsoft.VisualBasic.Right(Format(DateAdd("d", 1, IADBUF), "yyyy/MM/dd"), 5)

        ' KASUBF: 0 when this year's birthday is still ahead, 1 on the birthday, 2 after it; it
        ' compares "MM/dd" text.
        KASUBF = 2
        ' A 29 February birthday counts on 28 February in non-leap years, because the day after
        ' IMAD is then "03/01", matching the day after the birth date. In a leap year, 28 February
        ' stays 0.
        If MO = "02/29" Then
            If MA <= "02/28" Then KASUBF = 0
            If MA = MO Or MI = [ME] Then KASUBF = 1
        Else
            If MA < MO Then KASUBF = 0
            If MA = MO Then KASUBF = 1
        End If

        ' DateDiff counts year boundaries crossed, so one is taken off before the birthday: born
        ' 2000/06/10, on 2021/06/09 gives 21 - 1 = 20.
        YERBUF = Val(DateDiff("yyyy", BDTBUF, IADBUF))
        If KASUBF = 0 Then YERBUF = YERBUF - 1


        If YERBUF = 0 Then
            DATBUF = Val(DateDiff("d", BDTBUF, IADBUF))
            '２７日まで・・・（４週）
            If DATBUF < 28 Then
                ' StrConv Wide turns the digits full-width, e.g. 5 becomes "５".
                TOSI_BUF = "生後" & StrConv(CStr(DATBUF), VbStrConv.Wide, 0) & "日"    '1
                TOSI.KASU = 0.27                                                       '2
                DMTOSI_BAS = 0.27                                                      '1
            Else
                DMTOSI_BAS = 0  '集計用
                TOSI.KASU = 0
                TOSI_BUF = "０歳児"  '1    0歳児0（1) 0:生後1日-4週 1:生後1ヵ月-3歳
            End If
        End If

        ' IMAD before BDEY gives -1 from the subtraction above and is reported as before birth.
        If YERBUF < 0 Then
            YERBUF = 0
            DMTOSI_BAS = -1           '1
            TOSI.KASU = -1            '2
            TOSI_BUF = "誕生前"       '1
        End If

        If YERBUF >= 1 Then
            DMTOSI_BAS = YERBUF         '1
            TOSI.KASU = YERBUF          '2
            TOSI_BUF = StrConv(CStr(YERBUF), VbStrConv.Wide, 0) & "歳"  '1
            ' On the birthday the first note wins; the second is added only when the birthday
            ' falls later in the current month.
            If STIL <> "簡易" Then
                If Format(BDTBUF, "MM/dd") = Format(IADBUF, "MM/dd") Then
                    TOSI_BUF = TOSI_BUF & " （誕生日）"
                ElseIf Format(BDTBUF, "MM") = Format(IADBUF, "MM") And Format(BDTBUF, "MM/dd") >= Format(IADBUF, "MM/dd") Then
                    TOSI_BUF = TOSI_BUF & " （誕生月）"
                End If
            End If
        End If

        '特有の項目　後日削除
        Dim NENDO_CHKDEY As String = ""
        ' KASU of 2 or less, including -1, gives 2. Older ages are checked against 31 March of the
        ' birth year + 6 for births up to 1 April, and + 7 for later births; e.g. 2015/04/02 gives
        ' 2022/03/31.
        TOSI.SCUL = 0
        If TOSI.KASU <= 2 Then
            TOSI.SCUL = 2   'ＰＡＳ　必須
        Else
            ' The Date values are turned into text by the current culture here, and the slices
            ' read them as if that text were yyyy/MM/dd.
            If Microsoft.VisualBasic.Right(BDTBUF, 5) <= "04/01" Then
                '4月まで
                NENDO_CHKDEY = Format(DateAdd("yyyy", 6, BDTBUF), "yyyy") & "/03/31"
                If Microsoft.VisualBasic.Left(IADBUF, 8) & "01" <= NENDO_CHKDEY Then
                    TOSI.SCUL = 1
                End If
            Else
                '5月以降
                NENDO_CHKDEY = Format(DateAdd("yyyy", 7, BDTBUF), "yyyy") & "/03/31"
                If Microsoft.VisualBasic.Left(IADBUF, 8) & "01" <= NENDO_CHKDEY Then
                    TOSI.SCUL = 1
                End If
            End If
        End If
        '■定期　３歳６ヶ月時点（３歳６月１日のチェック抹消21/08/31）・・・日付けでのチェック追加１ヶ月前提出21/11/05
        If TOSI.KASU = 3 And Microsoft.VisualBasic.Mid(Format(DateAdd("d", -1, BDTBUF), "yyyy/MM/dd"), 6, 2) = Microsoft.VisualBasic.Mid(IADBUF, 6, 2) AndAlso Microsoft.VisualBasic.Right(Format(DateAdd("d", -1, BDTBUF), "yyyy/MM/dd"), 4) < Microsoft.VisualBasic.Right(IADBUF, 4) Then
            TOSI.SCUL = 2
        End If

        ' TOSI_COD: 1 for 0.27, 2 for 0 and -1, 3 for ages 1–2, 4 for 3–5, 5 for 6 and over.
        If TOSI.KASU < 1 Then
            If TOSI.KASU = 0.27 Then
                TOSI_COD = 1  '1     0歳児0（1) 0:生後1日-4週 1:生後1ヵ月-3歳
            Else
                TOSI_COD = 2 '1
            End If
        End If
        If TOSI.KASU >= 1 And TOSI.KASU < 3 Then
            TOSI_COD = 3 '1        1歳児1（2)
        End If
        If TOSI.KASU >= 3 And TOSI.KASU < 6 Then
            TOSI_COD = 4 '1        2歳児2（3)
        End If
        If TOSI.KASU >= 6 Then
            TOSI_COD = 5 '1        3歳児以上3（4)
        End If


' The two early exits jump here, leaving TOSI.SCUL and TOSI_COD as the previous call set them.
RTN:
        TOSI_KASU = TOSI_BUF
    End Function

    'ＷＥＢ　＆　ＡＰＩ
    Public Function FILEARU(ByRef FILENAME As String) As Boolean
        ' File.Exists returns False rather than throwing for an invalid or empty path.
        Return System.IO.File.Exists(FILENAME)
    End Function

    '■ディレクトリの存在をチェックする
    Public Function FILEARU_DIR(ByVal DIRNAME As String) As Boolean
        Return System.IO.Directory.Exists(DIRNAME)
    End Function


    ''' <summary>
    ''' Converts the text box entry to stored yyyy/MM/dd text; the blank marker, empty text or a
    ''' non-date all give "".
    ''' </summary>
    Public Function DEY_SAVE_NEGO(ByVal TX As System.Windows.Forms.TextBox) As String
        Dim BUF As String
        BUF = Trim(TX.Text)
        If BUF = "･･/･･/･･" Or BUF = "" Then
            BUF = ""
            GoTo L292_exit
        End If
        If Not IsDate(BUF) Then
            BUF = ""
            GoTo L292_exit
        End If
        BUF = FormatDEY(BUF, "yyyy/MM/dd")
        If Not IsDate(BUF) Then BUF = ""
L292_exit:
        DEY_SAVE_NEGO = BUF
    End Function

    ''' <summary>
    ''' Turns stored date text into the displayed "gee/MM/dd" form, e.g. "2021/05/01" becomes
    ''' "R03/05/01". Both blank-marker forms, empty text, a non-date, or a result IsDate rejects
    ''' give "･･/･･/･･".
    ''' </summary>
    Public Function DEY_LOAD_NEGO(ByVal EBUF As String) As String
        If EBUF = "" Or EBUF = "･･/･･/･･" Or EBUF = "････/･･/･･" Then
            DEY_LOAD_NEGO = "･･/･･/･･"
            GoTo L292_exit
        End If
        If Not IsDate(EBUF) Then
            DEY_LOAD_NEGO = "･･/･･/･･"
            GoTo L292_exit
        End If
        DEY_LOAD_NEGO = FormatDEY(EBUF, "gee/MM/dd")
        If Not IsDate(DEY_LOAD_NEGO) Then DEY_LOAD_NEGO = "･･/･･/･･"
L292_exit:
    End Function

    ''' <summary>
    ''' Pads with full-width spaces up to MOJIKASU characters: "AB" with 5 gives "AB" plus three.
    ''' Text already that long or longer gets exactly one full-width space. The padding is limited
    ''' to the length of the literal.
    ''' </summary>
    Public Function SPES_BICADD(ByVal MOJISTR As String, ByVal MOJIKASU As Integer) As String
        If Len(MOJISTR) < MOJIKASU Then
            SPES_BICADD = MOJISTR & Microsoft.VisualBasic.Left("　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　", MOJIKASU - Len(MOJISTR))
        Else
            SPES_BICADD = MOJISTR & "　"
        End If
    End Function

    'ＷＥＢ　＆　ＡＰＩ
    Public Function SINK_FIL_SAVE(ByVal FILNAME As String, ByVal STRBUF As String) As String
        ' Overwrites the file with STRBUF and one line break, returning the text "0 成功" or "1 失敗".
        On Error GoTo Err_exit

        '読み取り専用属性外し
        If FILEARU(FILNAME) Then
            ' GetAttr returns combined flags, so any set other than Archive alone, such as
            ' read-only, is replaced by Archive alone, letting the write go ahead.
            If GetAttr(FILNAME) <> vbArchive Then
                SetAttr(FILNAME, FileAttribute.Archive)
            End If
        End If
        '新規書込
        Dim writer As New System.IO.StreamWriter(FILNAME, False, System.Text.Encoding.Default)
        ' Encoding.Default here must match SINK_FIL_LOAD, or the text will not read back the same.
        writer.WriteLine(STRBUF)
        writer.Close()
        SINK_FIL_SAVE = "0 成功"
        Exit Function
Err_exit:
        SINK_FIL_SAVE = "1 失敗"
    End Function

    ''' <summary>
    ''' Returns only the first line of the file, or "1 失敗" when the file is missing or reading
    ''' fails.
    ''' </summary>
    Public Function SINK_FIL_LOAD(ByVal FILNAME As String) As String
        On Error GoTo Err_exit
        If FILEARU(FILNAME) Then
            Dim reader2 As New System.IO.StreamReader(FILNAME, System.Text.Encoding.Default)
            Dim DATAS As String
            'ファイル内の最初の行を読み込む
            DATAS = reader2.ReadLine()
            reader2.Close()
            ' ReadLine returns Nothing for an empty file, so the result is Nothing in that case.
            SINK_FIL_LOAD = DATAS
            Exit Function
        End If
Err_exit:
        SINK_FIL_LOAD = "1 失敗"
    End Function

End Module
