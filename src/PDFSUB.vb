''' <summary>
''' Lists result files from two folders in two newest-first tables, one for names starting
''' TKKsiquc01res_ and one for YZKsiquc01res_, and opens or deletes the selected file. LIST_CHK
''' fills the ACFM lists FXTLST and FXYLST with "time|path|mark" entries, then draws TOKUVEW and
''' YAKUVEW from them in reverse order, so every handler turns a view row back into a list index as
''' Count - row - 1. Opening a file, or trying to open one marked ×, records its entry in
''' ACFM.TOKULST3 or YAKULST3, which LIST_CHK reads to fill the viewed column. The Shared fields
''' carry the window bounds and the PDF-only checkbox state from one closing to the next loading.
''' FMOK gates the load and delete buttons: Load and Activated set it and FormClosed clears it.
''' </summary>
Public Class PDFSUB

    ''' <summary>
    ''' Set to 1 by Load and Activated and to 0 by FormClosed; the load and delete handlers return
    ''' at once unless it is 1.
    ''' </summary>
    Public Shared FMOK As Integer
    Public Shared TAGFM As String
    Public Shared ME_LEF As Integer
    Public Shared ME_TOP As Integer
    Public Shared ME_YOKO As Integer
    Public Shared ME_TATE As Integer
    ''' <summary>
    ''' Saved PDFCHK state, restored on the next Load; being Shared, it and the bounds above outlive
    ''' the form instance.
    ''' </summary>
    Public Shared PDFCHKD As Boolean

    ''' <summary>
    ''' Scratch buffers used by LIST_CHK and the delete handler; KEY_LOAD_Click declares its own
    ''' BUF, MBUF and INDX, which hide these, but it still writes the KARIMOJI and STRCEL fields.
    ''' </summary>
    Dim BUF As String
    Dim MBUF As String
    Dim SBUF As String
    Dim KARIMOJI As String
    Dim LFKAS As Integer
    Dim INDX As Integer
    Dim CHK As Integer
    Dim PBUF As String = ""
    ''' <summary>
    ''' Parts of the current entry split on "|": index 0 the write time, 1 the full path, 2 the
    ''' mark, which is either "" or "× ".
    ''' </summary>
    Dim STRCEL() As String

    Private Sub PDFSUB_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Cleared so the load and delete handlers do nothing until Load or Activated sets it
        ' again.
        FMOK = 0
        '--------------
        '終了位置などの保持（最小化ならしない）
        '--------------
        If WindowState <> FormWindowState.Minimized Then
            ME_LEF = Me.Left
            ME_TOP = Me.Top
            ME_YOKO = Me.Width
            ME_TATE = Me.Height
        End If
        PDFCHKD = PDFCHK.Checked
    End Sub

    Private Sub PDFSUB_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The shared fields start at zero on first use; a smaller stored width or height is
        ' raised to MinimumSize here, since Mono does not raise it.
        Me.Left = ME_LEF             '表示位置復元
        Me.Top = ME_TOP
        Me.Width = Math.Max(ME_YOKO, MinimumSize.Width)
        Me.Height = Math.Max(ME_TATE, MinimumSize.Height)
        '次にフォーム・イベントを許可
        FMOK = 1
        '
        TOKUVEW.View = View.Details
        TOKUVEW.MultiSelect = False
        TOKUVEW.HideSelection = False
        TOKUVEW.FullRowSelect = True
        ' Clear removes the columns as well as the items, so all three columns are rebuilt on each
        ' Load; KEY_LOAD_Click later writes the viewed mark into the third column by index.
        TOKUVEW.Clear()
        TOKUVEW.Columns.Add("No.", 50, HorizontalAlignment.Right)
        TOKUVEW.Columns.Add("呼出時間", 180)
        TOKUVEW.Columns.Add("閲覧", 50)
        TOKUVEW.GridLines = True

        YAKUVEW.View = View.Details
        YAKUVEW.MultiSelect = False
        YAKUVEW.HideSelection = False
        YAKUVEW.FullRowSelect = True
        YAKUVEW.Clear()
        YAKUVEW.Columns.Add("No.", 50, HorizontalAlignment.Right)
        YAKUVEW.Columns.Add("呼出時間", 180)
        YAKUVEW.Columns.Add("閲覧", 50)
        YAKUVEW.GridLines = True

        ' If the restored value differs from the current one, this raises PDFCHK_CheckedChanged,
        ' which runs LIST_CHK("全") before the call below runs it again.
        PDFCHK.Checked = PDFCHKD

        LIST_CHK("全")

    End Sub

    Private Sub PDFSUB_Deactivate(sender As System.Object, e As System.EventArgs) Handles Me.Deactivate

    End Sub

    Private Sub PDFSUB_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize
        Dim HEIT As Integer = Me.ClientRectangle.Height
        ' Each view gets half the client height less 76 pixels; for example, a client height of
        ' 600 gives 300 - 76 = 224 for both views.
        HEIT = (HEIT \ 2) - 56 - 20

        TOKUVEW.Height = HEIT
        YAKUVEW.Height = HEIT

        ' The second view is stacked below the first: KEY_LOAD01 sits 16 pixels under TOKUVEW,
        ' YAKUVEW sits 36 below that button, and KEY_DEL01 is level with KEY_LOAD01.
        KEY_LOAD01.Top = TOKUVEW.Top + TOKUVEW.Height + 16
        YAKUVEW.Top = KEY_LOAD01.Top + 36
        TOKUVEW.Width = Panel1.Width - 16
        YAKUVEW.Width = Panel1.Width - 16
        KEY_DEL01.Top = KEY_LOAD01.Top

    End Sub


    ''' <summary>
    ''' Rebuilds the "健" half for TKK files, the "薬" half for YZK files, or both for "全"; any other
    ''' argument changes nothing. Each half scans START.OQS_LUT_RES and then START.OQS_LUT_KAO,
    ''' skipping a folder that does not exist, and fills its list in that order before the view
    ''' reverses it.
    ''' </summary>
    Public Sub LIST_CHK(ByVal STAIL As String)
        Dim HEDBUF As String = ""
        If STAIL = "全" Or STAIL = "健" Then
            '最近更新履歴
            ACFM.FXTLST.Items.Clear()
            '検索してリスト表示（RESULTSのみ）
            '（NEW+XML対応）
            If System.IO.Directory.Exists(START.OQS_LUT_RES) Then
                For Each fileNm1 As String In
                    System.IO.Directory.GetFiles(START.OQS_LUT_RES, "TKKsiquc01res_*.*", System.IO.SearchOption.TopDirectoryOnly)
                    ' MBUF becomes the name after the folder prefix. Only its last three
                    ' characters are compared, without regard to case, so "a.pdf" gets an empty
                    ' mark and any other extension gets "× ".
                    MBUF = Microsoft.VisualBasic.Right(fileNm1, Len(fileNm1) - Len(START.OQS_LUT_RES))
                    If UCase(Microsoft.VisualBasic.Right(MBUF, 3)) = "PDF" Then HEDBUF = "" Else HEDBUF = "× "
                    ' With the PDF-only box checked, entries that would be marked "× " are left
                    ' out altogether.
                    If PDFCHK.Checked = True Then
                        If HEDBUF = "" Then
                        Else
                            Continue For
                        End If
                    End If
                    Dim Updtime As Date = System.IO.File.GetLastWriteTime(fileNm1)
                    SBUF = Updtime.ToString("yyyy/MM/dd HH:mm:ss")
                    ' The entry layout is "yyyy/MM/dd HH:mm:ss|full path|mark"; the load and
                    ' delete handlers split it the same way, and the viewed lists match it as one
                    ' whole string.
                    ACFM.FXTLST.Items.Add(SBUF & "|" & fileNm1 & "|" & HEDBUF)
                Next
            End If
            If System.IO.Directory.Exists(START.OQS_LUT_KAO) Then
                For Each fileNm1 As String In
                    System.IO.Directory.GetFiles(START.OQS_LUT_KAO, "TKKsiquc01res_*.*", System.IO.SearchOption.TopDirectoryOnly)
                    MBUF = Microsoft.VisualBasic.Right(fileNm1, Len(fileNm1) - Len(START.OQS_LUT_KAO))
                    If UCase(Microsoft.VisualBasic.Right(MBUF, 3)) = "PDF" Then HEDBUF = "" Else HEDBUF = "× "
                    If PDFCHK.Checked = True Then
                        If HEDBUF = "" Then
                        Else
                            Continue For
                        End If
                    End If
                    Dim Updtime As Date = System.IO.File.GetLastWriteTime(fileNm1)
                    SBUF = Updtime.ToString("yyyy/MM/dd HH:mm:ss")
                    ACFM.FXTLST.Items.Add(SBUF & "|" & fileNm1 & "|" & HEDBUF)
                Next
            End If

            TOKUVEW.Items.Clear()
            ' Row ii shows list item Count - ii - 1, so the last entry added comes first; with 3
            ' entries, row 0 shows item 2 numbered " 003" and row 2 shows item 0 numbered " 001".
            ' PBUF is passed as the row's image key.
            For ii As Integer = 0 To ACFM.FXTLST.Items.Count - 1
                PBUF = Format(ii, "000")
                MBUF = " " & Format(ACFM.FXTLST.Items.Count - ii, "000")
                KARIMOJI = ACFM.FXTLST.Items(ACFM.FXTLST.Items.Count - ii - 1).ToString
                STRCEL = Split(KARIMOJI, "|")
                TOKUVEW.Items.Add(MBUF, PBUF)
                ' The second column is the mark followed by the time, so a non-PDF row reads "× "
                ' before its time.
                TOKUVEW.Items(ii).SubItems.Add(STRCEL(2) & STRCEL(0))
                ' The viewed mark needs an exact match of the whole entry, time included, so an
                ' entry whose file gets a new write time shows as unviewed again.
                INDX = ACFM.TOKULST3.FindStringExact(KARIMOJI)
                If INDX >= 0 Then
                    BUF = "○"
                Else
                    BUF = ""
                End If
                TOKUVEW.Items(ii).SubItems.Add(BUF)
            Next ii
        End If

        ' Same steps as the 健 half, but for YZK files, filling FXYLST and YAKUVEW and checking
        ' YAKULST3.
        If STAIL = "全" Or STAIL = "薬" Then
            '最近更新履歴
            ACFM.FXYLST.Items.Clear()
            '検索してリスト表示（RESULTSのみ）
            '（NEW+XML対応）
            If System.IO.Directory.Exists(START.OQS_LUT_RES) Then
                For Each fileNm1 As String In
                    System.IO.Directory.GetFiles(START.OQS_LUT_RES, "YZKsiquc01res_*.*", System.IO.SearchOption.TopDirectoryOnly)
                    MBUF = Microsoft.VisualBasic.Right(fileNm1, Len(fileNm1) - Len(START.OQS_LUT_RES))
                    If UCase(Microsoft.VisualBasic.Right(MBUF, 3)) = "PDF" Then HEDBUF = "" Else HEDBUF = "× "
                    If PDFCHK.Checked = True Then
                        If HEDBUF = "" Then
                        Else
                            Continue For
                        End If
                    End If
                    Dim Updtime As Date = System.IO.File.GetLastWriteTime(fileNm1)
                    SBUF = Updtime.ToString("yyyy/MM/dd HH:mm:ss")
                    ACFM.FXYLST.Items.Add(SBUF & "|" & fileNm1 & "|" & HEDBUF)
                Next
            End If
            If System.IO.Directory.Exists(START.OQS_LUT_KAO) Then
                For Each fileNm1 As String In
                    System.IO.Directory.GetFiles(START.OQS_LUT_KAO, "YZKsiquc01res_*.*", System.IO.SearchOption.TopDirectoryOnly)
                    MBUF = Microsoft.VisualBasic.Right(fileNm1, Len(fileNm1) - Len(START.OQS_LUT_KAO))
                    If UCase(Microsoft.VisualBasic.Right(MBUF, 3)) = "PDF" Then HEDBUF = "" Else HEDBUF = "× "
                    If PDFCHK.Checked = True Then
                        If HEDBUF = "" Then
                        Else
                            Continue For
                        End If
                    End If
                    Dim Updtime As Date = System.IO.File.GetLastWriteTime(fileNm1)
                    SBUF = Updtime.ToString("yyyy/MM/dd HH:mm:ss")
                    ACFM.FXYLST.Items.Add(SBUF & "|" & fileNm1 & "|" & HEDBUF)
                Next
            End If

            YAKUVEW.Items.Clear()
            For ii As Integer = 0 To ACFM.FXYLST.Items.Count - 1
                PBUF = Format(ii, "000")
                MBUF = " " & Format(ACFM.FXYLST.Items.Count - ii, "000")
                KARIMOJI = ACFM.FXYLST.Items(ACFM.FXYLST.Items.Count - ii - 1).ToString
                STRCEL = Split(KARIMOJI, "|")
                YAKUVEW.Items.Add(MBUF, PBUF)
                YAKUVEW.Items(ii).SubItems.Add(STRCEL(2) & STRCEL(0))
                INDX = ACFM.YAKULST3.FindStringExact(KARIMOJI)
                If INDX >= 0 Then
                    BUF = "○"
                Else
                    BUF = ""
                End If
                YAKUVEW.Items(ii).SubItems.Add(BUF)
            Next ii
        End If

    End Sub

    Private Sub PDFSUB_Activated(sender As System.Object, e As System.EventArgs) Handles Me.Activated
        FMOK = 1
        ' A half is rebuilt only when TOPFM's count for it differs from the number of entries ACFM
        ' now holds; with matching counts, activation leaves the views untouched.
        If TOPFM.TOKULST_KAS <> ACFM.FXTLST.Items.Count Then
            LIST_CHK("健")
        End If
        If TOPFM.YAKULST_KAS <> ACFM.FXYLST.Items.Count Then
            LIST_CHK("薬")
        End If
    End Sub
    ''' <summary>
    ''' Double-clicking acts as the matching load button, because KEY_LOAD_Click reads the view
    ''' number from the sender's name.
    ''' </summary>
    Private Sub TOKUVEW_DoubleClick(sender As Object, e As System.EventArgs) Handles TOKUVEW.DoubleClick
        KEY_LOAD_Click(KEY_LOAD00, New System.EventArgs())
    End Sub
    Private Sub YAKUVEW_DoubleClick(sender As Object, e As System.EventArgs) Handles YAKUVEW.DoubleClick
        KEY_LOAD_Click(KEY_LOAD01, New System.EventArgs())
    End Sub
    Private Sub KEY_LOAD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KEY_LOAD00.Click, KEY_LOAD01.Click
        ' The last two characters of the button name choose the half: "00" gives 0 for TOKUVEW and
        ' "01" gives 1 for YAKUVEW.
        Dim LFKAS As Integer = CInt(Microsoft.VisualBasic.Right(CType(sender, System.Windows.Forms.Button).Name, 2))
        If FMOK <> 1 Then Exit Sub
        Dim SELROW As Integer = 0
        Dim BUF As String = ""
        Dim MBUF As String = ""
        Dim INDX As Integer = 0


        If LFKAS = 0 Then
            If TOKUVEW.Items.Count = 0 Or TOKUVEW.SelectedIndices.Count = 0 Then
                Exit Sub
            End If
            ' The selected row maps back to list index Count - row - 1; for example, row 0 of 5
            ' entries is item 4.
            SELROW = TOKUVEW.SelectedIndices.Item(0)
            '押されたファイルを呼ぶ
            '（新しい順から）
            INDX = ACFM.FXTLST.Items.Count - SELROW - 1
            KARIMOJI = ACFM.FXTLST.Items(INDX).ToString
            STRCEL = Split(KARIMOJI, "|")
            BUF = STRCEL(1)
            ' Only the first character of the mark is kept, so "× " compares as "×".
            MBUF = Microsoft.VisualBasic.Left(STRCEL(2), 1)
        Else
            If YAKUVEW.Items.Count = 0 Or YAKUVEW.SelectedIndices.Count = 0 Then
                Exit Sub
            End If
            SELROW = YAKUVEW.SelectedIndices.Item(0)
            '押されたファイルを呼ぶ
            '（新しい順から）
            INDX = ACFM.FXYLST.Items.Count - SELROW - 1
            KARIMOJI = ACFM.FXYLST.Items(INDX).ToString
            STRCEL = Split(KARIMOJI, "|")
            BUF = STRCEL(1)
            MBUF = Microsoft.VisualBasic.Left(STRCEL(2), 1)
        End If
        ' A non-PDF entry is not opened, but the jump to LOOP_END with MBUF cleared still records
        ' it as viewed.
        If MBUF = "×" Then
            MsgBox("【情報が存在しません。】", MsgBoxStyle.Critical, PROGRAM_GRA)
            MBUF = ""
            GoTo LOOP_END
        End If

        ' The file is started only when FILEARU returns True; otherwise the handler returns
        ' without recording a view.
        If FILEARU(BUF) = True Then
            System.Diagnostics.Process.Start(BUF)
            MBUF = ""
        Else
            MBUF = ""
            Exit Sub
        End If
LOOP_END:
        ' MBUF is empty on both paths that reach here. The entry is added to the viewed list only
        ' if FindStringExact does not already find it, and the row's third column is set directly
        ' instead of rebuilding the view.
        If MBUF = "" Then
            If LFKAS = 0 Then
                CHK = ACFM.TOKULST3.FindStringExact(KARIMOJI)
                If CHK < 0 Then
                    ACFM.TOKULST3.Items.Add(KARIMOJI)
                    TOKUVEW.Items(SELROW).SubItems(2).Text = "○"
                End If
            Else
                CHK = ACFM.YAKULST3.FindStringExact(KARIMOJI)
                If CHK < 0 Then
                    ACFM.YAKULST3.Items.Add(KARIMOJI)
                    YAKUVEW.Items(SELROW).SubItems(2).Text = "○"
                End If
            End If
        End If
    End Sub

    Private Sub KEY_END_Click(sender As System.Object, e As System.EventArgs) Handles KEY_END.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Toggling the PDF-only box rebuilds both halves, dropping or restoring the non-PDF entries.
    ''' </summary>
    Private Sub PDFCHK_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PDFCHK.CheckedChanged
        LIST_CHK("全")
    End Sub

    Private Sub KEY_DEL00_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KEY_DEL00.Click, KEY_DEL01.Click
        ' The suffix of KEY_DEL00 or KEY_DEL01 chooses the half, as in KEY_LOAD_Click.
        Dim LFKAS As Integer = CInt(Microsoft.VisualBasic.Right(CType(sender, System.Windows.Forms.Button).Name, 2))
        If FMOK <> 1 Then Exit Sub
        Dim SELROW As Integer = 0
        Dim INDX As Integer = 0
        Dim MBUF As String = ""
        If LFKAS = 0 Then
            If TOKUVEW.Items.Count = 0 Or TOKUVEW.SelectedIndices.Count = 0 Then
                Exit Sub
            End If
            SELROW = TOKUVEW.SelectedIndices.Item(0)
            '押されたファイルを呼ぶ
            '（新しい順から）
            INDX = ACFM.FXTLST.Items.Count - SELROW - 1
            KARIMOJI = ACFM.FXTLST.Items(INDX).ToString
            STRCEL = Split(KARIMOJI, "|")
            MBUF = STRCEL(1)
            ' The prompt names the row by its number column, for example "[  003 ] 健診ファイル".
            BUF = "[ " & TOKUVEW.Items(SELROW).SubItems(0).Text & " ] 健診ファイル"
        Else
            If YAKUVEW.Items.Count = 0 Or YAKUVEW.SelectedIndices.Count = 0 Then
                Exit Sub
            End If
            SELROW = YAKUVEW.SelectedIndices.Item(0)
            '押されたファイルを呼ぶ
            '（新しい順から）
            INDX = ACFM.FXYLST.Items.Count - SELROW - 1
            KARIMOJI = ACFM.FXYLST.Items(INDX).ToString
            STRCEL = Split(KARIMOJI, "|")
            MBUF = STRCEL(1)
            BUF = "[ " & YAKUVEW.Items(SELROW).SubItems(0).Text & " ] 薬情ファイル"
        End If

        ' Nothing is asked or deleted unless FILEARU returns True for the path.
        If FILEARU(MBUF) = True Then
            ' DefaultButton2 makes No the default answer, so pressing Enter keeps the file.
            CHK = MsgBox(BUF & vbCrLf & vbCrLf & "削除しますか", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Text)
            If CHK = MsgBoxResult.Yes Then
                ' A file that cannot be deleted, such as one still open in its viewer, is reported.
                Try
                    System.IO.File.Delete(MBUF)
                Catch ex As Exception
                    MsgBox(BUF & vbCrLf & vbCrLf & "削除できませんでした。" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, Text)
                End Try
                ' Both halves are rebuilt after any Yes, whether or not the delete succeeded;
                ' entries already recorded in TOKULST3 or YAKULST3 stay there.
                LIST_CHK("全")
            End If
        End If

    End Sub

    Private Sub TOKUVEW_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TOKUVEW.SelectedIndexChanged

    End Sub
End Class
