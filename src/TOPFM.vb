' Keeps a small always-on-top window that polls result folders on Timer1 and takes one
' eligibility-result XML at a time through ACFM. It matches that result to a patient record in SQL
' Server, opens the dialog that fits the outcome, then deletes or renames the file so it is not
' read again. XML_NAME acts as the shared busy flag: ticks call LOAD_CHK_FILE only while it is
' empty, it holds a path while a result is handled, and "$$$$" after a missing folder stops
' polling. Matching tries XML_FIL_MEIBO, then XML_FIL_KARUT, then XML_FIL_MEIBO_FUK; the last
' builds SQL with SQLTX_KART and SQLTX_MEIBO and commits it through SQLTX_FUKU_ADD, and a found
' chart gets a reception time through UKETUKE_RET. OQSFLG selects whether result XML files, PDF
' list counts or both are watched, and the window position lives in shared fields saved at close.
Imports System.Data.SqlClient
Public Class TOPFM

    ''' <summary>
    ''' Status text from ACFM and the save helpers; "0 成功" is the only value the code treats as
    ''' success.
    ''' </summary>
    Private RET As String
    ''' <summary>
    ''' 0 until the first Paint runs its one-time start-up step, then 1; Load resets it to 0.
    ''' </summary>
    Private FMOK As Integer
    ''' <summary>
    ''' Set to 1 at Load in KEN mode, or when no host process is found. While it is 1, LOAD_CHK_FILE
    ''' skips the process check and FormClosing asks before closing.
    ''' </summary>
    Private SIKAKU_END As Integer = 0
    ''' <summary>
    ''' Shared, so the last position outlives the form instance; both values at 0 mean no saved
    ''' position, and Load then places the form bottom-right.
    ''' </summary>
    Public Shared ME_LEF As Integer
    Public Shared ME_TOP As Integer
    Private BUF As String
    Private MBUF As String
    Private SBUF As String
    Private KARIMOJI As String
    Private LFKAS As Integer
    Private INDX As Integer
    Private CHK As Integer
    Public Shared XML_NAME As String

    Dim MOTOAC_dAdp As SqlDataAdapter
    Dim MCMND As New SqlCommand
    ''' <summary>
    ''' MEIBOAC_dSet and KARUAC_dSet hold the patient and insurance rows for LOAD_MEIBO.
    ''' XML_FIL_MEIBO_FUK also fills KARUAC_dSet, because SQLTX_KART copies 受診科 from its first row.
    ''' DATEAC_dSet holds the match results of the three XML_FIL_ lookups.
    ''' </summary>
    Dim MEIBOAC_dSet As New DataSet("名簿")
    Dim KARUAC_dSet As New DataSet("保険")
    Dim DATEAC_dSet As New DataSet("名簿")

    ''' <summary>
    ''' Shared text buffer for every SQL builder here. Each call overwrites it, so callers that need
    ''' two statements keep them in locals (KTX, MTX).
    ''' </summary>
    Dim SQLBUF As String

    ''' <summary>
    ''' LOAD_MEIBO fills the PMC_ fields from the found patient's 名簿 and 保険 rows before GRAFM is
    ''' shown; PMC_MOTO_ID is always the chart number divided by 100.
    ''' </summary>
    Public PMC_MOTO_ID As Integer
    Public PMC_KART_ID As Integer
    Public PMC_NAME_ID As String = ""
    Public PMC_FURI_ID As String = ""
    Public PMC_BASDEY As String = ""
    Public PMC_OMCB As String = ""
    Public PMC_UBIN As String = ""
    Public PMC_BASYO1 As String = ""
    Public PMC_BASYO2 As String = ""
    Public PMC_CDKGO_0 As String = ""
    Public PMC_CDKGO_1 As String = ""
    Public PMC_CDKGO_2 As String = ""
    Public PMC_BNCDL_0 As String = ""
    Public PMC_HOSYU1 As String = ""
    Public PMC_HOSYU3 As String = ""
    Public PMC_HOSYU4 As String = ""
    Public PMC_WARISMO As String = ""
    Public PMC_WARIBIC As String = ""

    Public PMC_HODEY0 As String = ""
    Public PMC_HODEY1 As String = ""
    Public PMC_HODEY2 As String = ""
    Public PMC_HODEY3 As String = ""

    Public PMC_FNAME As String = ""
    Public PMC_HONEI As String = ""
    Public PMC_BOTCB As Integer = 0
    Public PMC_YOBI As String
    Public PMC_BOTTX As String
    Public PMC_WARI9TX As String

    ''' <summary>
    ''' HOKEN_COD is the leading number of ACFM.PT_RETOK and picks the branch in LOAD_CHK_FILE;
    ''' HOKEN_CRT is that text with its first two characters dropped.
    ''' </summary>
    Public HOKEN_COD As Integer
    Public HOKEN_CRT As String

    ''' <summary>
    ''' ERR_COD comes from PT_ENDOK; a value of 2 sends the result to ERRSB, just as HOKEN_COD 0
    ''' does.
    ''' </summary>
    Public ERR_COD As Integer
    Public ERR_CRT As String

    ''' <summary>
    ''' Counts of 健 (TKK) and 薬 (YZK) list files in the result folders; LOAD_CHK_FILE compares them
    ''' with ACFM's lists to decide whether PDFSUB rebuilds a list.
    ''' </summary>
    Public TOKULST_KAS As Integer
    Public YAKULST_KAS As Integer

    ''' <summary>
    ''' Title with version, built in Load and shown once the window is ready.
    ''' </summary>
    Private ME_TEXT As String

    ''' <summary>
    ''' Position is kept only when the window is not minimized. A minimized window reports
    ''' off-screen coordinates (-32000 on Windows), which would place it out of view next time.
    ''' START_FIL_SAVE is then called with the settings path.
    ''' </summary>
    Private Sub TOPFM_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Me.WindowState <> FormWindowState.Minimized Then
            ME_LEF = Me.Left
            ME_TOP = Me.Top
        End If
        CHK = START_FIL_SAVE(LUT_PATH & INI_FREE_LAN)
    End Sub

    ''' <summary>
    ''' Sets up ACFM, the window position, button states and the version title. A missing DAT folder
    ''' ends it early, which leaves ME_TEXT unset and the help button as it was.
    ''' </summary>
    Private Sub TOPFM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim WW As Integer
        Dim HH As Integer

        Me.TopMost = True
        Me.Text = PROGRAM_GRA & " ： 準備中．．．"
        FMOK = 0

        ' In KEN mode ACFM is visible and SIKAKU_END is 1 from the start. Otherwise ACFM is shown
        ' at zero opacity and hidden at once, so it is loaded without ever appearing.
        If COM_LINE = "KEN" Then
            ACFM.Opacity = 1
            ACFM.Show()
            SIKAKU_END = 1
        Else
            ACFM.ShowInTaskbar = False
            ACFM.Opacity = 0
            ACFM.Show()
            ACFM.Hide()
        End If
        WW = Screen.PrimaryScreen.Bounds.Width
        HH = Screen.PrimaryScreen.Bounds.Height
        ' Example: on a 1920×1080 screen, a 300×200 form goes to Left 1620 and Top 852, which is
        ' 28 pixels above the bottom edge.
        If ME_TOP = 0 And ME_LEF = 0 Then
            Me.Left = WW - Me.Width
            Me.Top = HH - Me.Height - 28
        Else
            Me.Left = ME_LEF
            Me.Top = ME_TOP
        End If

        ' KEY_KEN, which opens PDFSUB, is for modes 2 and 3; KEY_POP is for modes 1 and 3, so mode
        ' 3 enables both.
        If OQSFLG = 2 Or OQSFLG = 3 Then
            KEY_KEN.Enabled = True
        Else
            KEY_KEN.Enabled = False
        End If

        If OQSFLG = 1 Or OQSFLG = 3 Then
            KEY_POP.Enabled = True
        Else
            KEY_POP.Enabled = False
        End If

        If OQSFLG = 1 Or OQSFLG = 3 Then
            ACFM.OQSLST.Items.Clear()

            ' Old OQS_*.DAT files are deleted at each start. A missing folder stops polling:
            ' Timer1 is turned off and XML_NAME is set to "$$$$", which Timer1_Tick never treats
            ' as idle.
            If System.IO.Directory.Exists(OQS_LUT_DAT) Then
                Dim fnames() As String = System.IO.Directory.GetFiles(OQS_LUT_DAT, "OQS_*.DAT", System.IO.SearchOption.TopDirectoryOnly)
                Dim fname1 As String
                For Each fname1 In fnames
                    System.IO.File.Delete(fname1)
                Next
            Else
                Timer1.Enabled = False
                XML_NAME = "$$$$"
                MsgBox("フォルダが見つかりません。" & vbCrLf & vbCrLf & OQS_LUT_DAT, MsgBoxStyle.Critical, PROGRAM_GRA)
                Exit Sub
            End If
        End If

        Dim VER As System.Diagnostics.FileVersionInfo
        Dim WTX As String
        VER = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)
        ' Example: file version 2.5.13 gives "Version 2.05.0013"; with build 0 it gives "Version
        ' 2.05".
        WTX = "Version " & Format(VER.FileMajorPart, "#0") & "." & Format(VER.FileMinorPart, "00")
        If VER.FileBuildPart > 0 Then WTX = WTX & "." & Format(VER.FileBuildPart, "0000")
        ME_TEXT = PROGRAM_GRA & " : " & WTX
        Dim fullpath As String = LUT_PATH & "OQS_Shikakuマニュアル.pdf"
        ' The help button is removed when the manual PDF is absent, so HelpButtonClicked only runs
        ' when the file was there at load.
        If FILEARU(fullpath) = False Then
            HelpButton = False
        End If

    End Sub

    Private Sub TOPFM_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        ' Runs once, on the first paint, so the window is on screen before ACFM's start-up save.
        ' In mode 2 the title is set at once; in modes 1 and 3 it keeps the preparing text until
        ' LOAD_CHK_FILE meets the fixed-name result file.
        If FMOK = 0 Then
            FMOK = 1
            If OQSFLG = 2 Then
                Me.Text = ME_TEXT
            Else
                RET = ACFM.XML_FIL_SAVE("初期", 0, "00000000", "", "", "", "", "", "H", "", "")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Restarts polling and runs one check straight away. This also works while XML_NAME holds
    ''' "$$$$" and ticks do nothing.
    ''' </summary>
    Private Sub KEY_UPDATE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KEY_UPDATE.Click
        Dim REQKAS As Integer
        Dim seqpath As String
        Dim seqdir() As String

        Timer1.Enabled = True
        LOAD_CHK_FILE()
        REQKAS = 0
        seqpath = OQS_LUT_REQ
        ' Pending request files in OQS_LUT_REQ are counted; a count of 1 or more shows MSGFM for
        ' two seconds.
        seqdir = System.IO.Directory.GetFiles(seqpath, "*req_*.XML", System.IO.SearchOption.TopDirectoryOnly)
        For Each FNAME As String In seqdir
            REQKAS = REQKAS + 1
        Next
        If REQKAS >= 1 Then
            MSGFM.Show()
            ' DoEvents lets MSGFM paint before Sleep blocks the UI thread. The form is disposed
            ' afterwards, so the next Show builds a new default instance.
            System.Windows.Forms.Application.DoEvents()
            System.Threading.Thread.Sleep(2000)
            MSGFM.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Runs one polling pass: it checks the host process, gathers result and error files, refreshes
    ''' the PDF list counts, then handles at most one result file. Timer1 stays off while a result's
    ''' dialog is open and is turned back on at the end.
    ''' </summary>
    Private Sub LOAD_CHK_FILE()
        Dim XMLERRFILE As String = ""

        TOKULST_KAS = 0
        YAKULST_KAS = 0

        ACFM.XMLFLST.Items.Clear()
        ' When no host process is found, SIKAKU_END is set before Close. If the user then declines
        ' in FormClosing, later passes do not ask again. Close does not leave this method, so the
        ' scan below still runs.
        If SIKAKU_END = 0 Then
            If NEXTPC = True Then
                If System.Diagnostics.Process.GetProcessesByName("NextDrCloud").Count = 0 And System.Diagnostics.Process.GetProcessesByName("NextDrCloud-sikaku").Count = 0 Then
                    SIKAKU_END = 1
                    Me.Close()
                End If
            Else
                If System.Diagnostics.Process.GetProcessesByName("MEDServer").Count = 0 Then
                    SIKAKU_END = 1
                    Me.Close()
                End If
            End If
        End If

        Dim seqpath As String
        Dim seqdir() As String

        ' Result XML files from OQS_LUT_RES enter ACFM.XMLFLST before those from OQS_LUT_KAO, and
        ' only the first entry is handled per pass.
        If System.IO.Directory.Exists(OQS_LUT_RES) Then
            If OQSFLG = 1 Or OQSFLG = 3 Then
                seqpath = OQS_LUT_RES
                seqdir = System.IO.Directory.GetFiles(seqpath, "OQSsiquc01res_*.XML", System.IO.SearchOption.TopDirectoryOnly)
                For Each FNAME As String In seqdir
                    ACFM.XMLFLST.Items.Add(FNAME)
                Next

                seqpath = OQS_LUT_RES
                ' Only the first .ERR file per folder is shown per pass. ERR_FILE_PRINT deletes
                ' it, so any others come on later passes. Setting XMLERRFILE stops result handling
                ' for this pass.
                seqdir = System.IO.Directory.GetFiles(seqpath, "OQSsiquc01req_*.ERR", System.IO.SearchOption.TopDirectoryOnly)
                For Each FNAME As String In seqdir
                    XML_NAME = FNAME
                    XMLERRFILE = FNAME
                    ERR_FILE_PRINT(FNAME)
                    Exit For
                Next

                seqpath = OQS_LUT_KAO
                seqdir = System.IO.Directory.GetFiles(seqpath, "OQSsiquc01res_*.XML", System.IO.SearchOption.TopDirectoryOnly)
                For Each FNAME As String In seqdir
                    ACFM.XMLFLST.Items.Add(FNAME)
                Next

                seqpath = OQS_LUT_KAO
                seqdir = System.IO.Directory.GetFiles(seqpath, "OQSsiquc01req_*.ERR", System.IO.SearchOption.TopDirectoryOnly)
                For Each FNAME As String In seqdir
                    XML_NAME = FNAME
                    XMLERRFILE = FNAME
                    ERR_FILE_PRINT(FNAME)
                    Exit For
                Next
            End If

            If OQSFLG = 2 Or OQSFLG = 3 Then
                ' Counting runs only when PDFSUB.FMOK is exactly 1. PDF files always count, and
                ' XML files also count while PDFCHK is unchecked.
                If PDFSUB.FMOK = 1 Then
                    seqpath = OQS_LUT_RES
                    seqdir = System.IO.Directory.GetFiles(seqpath, "TKKsiquc01res_*.pdf", System.IO.SearchOption.TopDirectoryOnly)
                    For Each FNAME As String In seqdir
                        TOKULST_KAS = TOKULST_KAS + 1
                    Next

                    seqpath = OQS_LUT_RES
                    seqdir = System.IO.Directory.GetFiles(seqpath, "YZKsiquc01res_*.pdf", System.IO.SearchOption.TopDirectoryOnly)
                    For Each FNAME As String In seqdir
                        YAKULST_KAS = YAKULST_KAS + 1
                    Next

                    seqpath = OQS_LUT_KAO
                    seqdir = System.IO.Directory.GetFiles(seqpath, "TKKsiquc01res_*.pdf", System.IO.SearchOption.TopDirectoryOnly)
                    For Each FNAME As String In seqdir
                        TOKULST_KAS = TOKULST_KAS + 1
                    Next

                    seqpath = OQS_LUT_KAO
                    seqdir = System.IO.Directory.GetFiles(seqpath, "YZKsiquc01res_*.pdf", System.IO.SearchOption.TopDirectoryOnly)
                    For Each FNAME As String In seqdir
                        YAKULST_KAS = YAKULST_KAS + 1
                    Next

                    If PDFSUB.PDFCHK.Checked = False Then
                        seqpath = OQS_LUT_RES
                        seqdir = System.IO.Directory.GetFiles(seqpath, "TKKsiquc01res_*.xml", System.IO.SearchOption.TopDirectoryOnly)
                        For Each FNAME As String In seqdir
                                TOKULST_KAS = TOKULST_KAS + 1
                        Next

                        seqpath = OQS_LUT_RES
                        seqdir = System.IO.Directory.GetFiles(seqpath, "YZKsiquc01res_*.xml", System.IO.SearchOption.TopDirectoryOnly)
                        For Each FNAME As String In seqdir
                                YAKULST_KAS = YAKULST_KAS + 1
                        Next

                        seqpath = OQS_LUT_KAO
                        seqdir = System.IO.Directory.GetFiles(seqpath, "TKKsiquc01res_*.xml", System.IO.SearchOption.TopDirectoryOnly)
                        For Each FNAME As String In seqdir
                                TOKULST_KAS = TOKULST_KAS + 1
                        Next

                        seqpath = OQS_LUT_KAO
                        seqdir = System.IO.Directory.GetFiles(seqpath, "YZKsiquc01res_*.xml", System.IO.SearchOption.TopDirectoryOnly)
                        For Each FNAME As String In seqdir
                                YAKULST_KAS = YAKULST_KAS + 1
                        Next

                    End If
                End If
            End If
            ' This comparison runs for any FMOK of 1 or more, so when FMOK is above 1 the counts
            ' are still 0 here. LIST_CHK rebuilds a list only when its count differs, for example
            ' 3 TKK files against 2 FXTLST items.
            If PDFSUB.FMOK >= 1 Then
                If TOKULST_KAS <> ACFM.FXTLST.Items.Count Then
                    PDFSUB.LIST_CHK("健")
                End If
                If YAKULST_KAS <> ACFM.FXYLST.Items.Count Then
                    PDFSUB.LIST_CHK("薬")
                End If
            End If

        Else
            ' Same stop as in Load: while XML_NAME is "$$$$", only KEY_UPDATE_Click calls this
            ' method again.
            Timer1.Enabled = False
            XML_NAME = "$$$$"
            MsgBox("フォルダが見つかりません。" & vbCrLf & vbCrLf & OQS_LUT_RES & vbCrLf & vbCrLf & "オンライン資格確認ＰＣを確認して下さい", MsgBoxStyle.Critical, PROGRAM_GRA)
            Exit Sub
        End If

        ' Mode 2 handles no result XML, and a pass that showed an error file leaves results for
        ' the next pass.
        If OQSFLG = 2 Or XMLERRFILE <> "" Then
        Else

            ' Any error jumps to L0, which renames the result as a shown one is renamed, so it is kept
            ' in 履歴 and not read again, then empties XML_NAME so that ticks poll again.
            On Error GoTo L0
            Dim I As Integer = 0

            If ACFM.XMLFLST.Items.Count >= 1 Then
                Timer1.Enabled = False
                XML_NAME = ACFM.XMLFLST.Items(0).ToString
                ' The last 38 characters are the file name: "OQSsiquc01res_" (14 characters), 20
                ' digits, then ".XML" (4). Its first 34 characters are compared with a fixed name;
                ' a match is deleted unread and switches the title from the preparing text to
                ' ME_TEXT.
                MBUF = Microsoft.VisualBasic.Right(XML_NAME, 38)
                If Microsoft.VisualBasic.Left(MBUF, 34) = "OQSsiquc01res_20000000000000000000" Then
                    If FILEARU(XML_NAME) = True Then
                        System.IO.File.Delete(XML_NAME)
                        XML_NAME = ""
                    End If
                    Me.Text = ME_TEXT
                Else
                    ' XML_FIL_LOAD reads the file into ACFM, and XML_FIL_PRINT fills ACFM's
                    ' fields, which every step below reads.
                    RET = ACFM.XML_FIL_LOAD(0, XML_NAME)
                    I = 0
                    If RET = "0 成功" Then
                        ACFM.XML_FIL_PRINT("")
                    Else
                        I = -1
                    End If
                    If I >= 0 Then
                        ' Val gives 0 when the chart field is empty or not numeric after the
                        ' prefix is removed, and 0 means no chart is linked to this result.
                        PMC_KART_ID = Val(Replace(ACFM.TX_KART.Text, "MEDSV_", ""))
                        HOKEN_CRT = ACFM.PT_RETOK.Text

                        ' Val takes the leading number: PT_RETOK "1 ABC" gives HOKEN_COD 1, and
                        ' the Right call below then leaves HOKEN_CRT as "ABC".
                        HOKEN_COD = Val(HOKEN_CRT)

                        ERR_COD = Val(ACFM.PT_ENDOK.Text)
                        ERR_CRT = ACFM.PT_ERRSTR.Text

                        ' A result code of 0 or an end code of 2 is shown in ERRSB, and the file
                        ' is deleted rather than renamed.
                        If HOKEN_COD = 0 Or ERR_COD = 2 Then
                            ERRSB.ShowDialog()
                            ERRSB.Dispose()
                            If FILEARU(XML_NAME) = True Then
                                System.IO.File.Delete(XML_NAME)
                                XML_NAME = ""
                            End If

                        Else
                            HOKEN_CRT = Microsoft.VisualBasic.Right(HOKEN_CRT, Len(HOKEN_CRT) - 2)

                            ' With no linked chart and code 1, up to three lookups run, each only
                            ' while the previous one returned 0. The first checks the patient's
                            ' current insurance, the second any of the patient's insurances, and
                            ' the third matches the patient by birth date, name and sex, then adds
                            ' a new insurance. The name is the family and given names joined by a
                            ' full-width space.
                            If PMC_KART_ID = 0 And HOKEN_COD = 1 Then
                                Dim REI_KARUT As Integer = XML_FIL_MEIBO(ACFM.KD_BCOD.Text, ACFM.KD_KIGOCB.Text, ACFM.KD_KIGOBAN.Text, ACFM.KD_EDABAN.Text, ACFM.TX_BASDEY.Text, ACFM.TX_NAME00.Text & "　" & ACFM.TX_NAME01.Text)
                                If REI_KARUT = 0 Then
                                    REI_KARUT = XML_FIL_KARUT(ACFM.KD_BCOD.Text, ACFM.KD_KIGOCB.Text, ACFM.KD_KIGOBAN.Text, ACFM.KD_EDABAN.Text, ACFM.TX_BASDEY.Text, ACFM.TX_NAME00.Text & "　" & ACFM.TX_NAME01.Text)
                                End If
                                If REI_KARUT = 0 Then
                                    REI_KARUT = XML_FIL_MEIBO_FUK(ACFM.KD_BCOD.Text, ACFM.KD_KIGOCB.Text, ACFM.KD_KIGOBAN.Text, ACFM.KD_EDABAN.Text, ACFM.TX_BASDEY.Text, ACFM.TX_NAME00.Text & "　" & ACFM.TX_NAME01.Text, ACFM.TX_OMCB.Text)
                                    If REI_KARUT > 100000 Then
                                        ACFM.PT_ERRSTR.Text = "* 複数保険登録しました。名簿の確認をお願いします。  * " & ACFM.PT_ERRSTR.Text
                                    End If
                                End If

                                ' A chart number above 100000 counts as found. A chart number is
                                ' the patient number × 100 plus the sheet, so 123402 gives patient
                                ' 1234, and UKETUKE_RET stamps that patient's reception time.
                                If REI_KARUT > 100000 Then
                                    PMC_KART_ID = REI_KARUT
                                    PMC_MOTO_ID = PMC_KART_ID \ 100
                                    CHK = UKETUKE_RET("受付", PMC_MOTO_ID)
                                End If
                            End If

                            ' Still no chart: the data is saved through ACFM and RETFM is shown.
                            ' The file is then renamed with the patient's name, so it no longer
                            ' starts with "OQSsiquc01res_" and later scans skip it.
                            If PMC_KART_ID = 0 And HOKEN_COD = 1 Then
                                RET = ACFM.OQS_DAT_FILE_SAVE("")
                                RETFM.ShowDialog()
                                RETFM.Dispose()
                                If FILEARU(XML_NAME) = True Then
                                    NAME_HEN("TXT", XML_NAME, ACFM.TX_NAME00.Text & "　" & ACFM.TX_NAME01.Text)
                                    XML_NAME = ""
                                End If

                            Else
                                ' Charts from 100100 up (patient 1001 and above) load the
                                ' patient's data into the PMC_ fields before GRAFM opens. Lower
                                ' chart numbers and other codes go on to the branches below.
                                If PMC_KART_ID >= 100100 And HOKEN_COD = 1 Then
                                    PMC_MOTO_ID = PMC_KART_ID \ 100
                                    LOAD_MEIBO(PMC_MOTO_ID, PMC_KART_ID)
                                    GRAFM.ShowDialog()
                                    GRAFM.Dispose()
                                    If FILEARU(XML_NAME) = True Then
                                        NAME_HEN("TXT", XML_NAME, ACFM.TX_NAME00.Text & "　" & ACFM.TX_NAME01.Text)
                                        XML_NAME = ""
                                    End If
                                Else
                                    ' Code 5 shows FUTAGO and deletes the file; any other case
                                    ' shows ERRFM and renames the file.
                                    If HOKEN_COD = 5 Then
                                        FUTAGO.ShowDialog()
                                        FUTAGO.Dispose()
                                        If FILEARU(XML_NAME) = True Then
                                            System.IO.File.Delete(XML_NAME)
                                            XML_NAME = ""
                                        End If
                                    Else
                                        ERRFM.ShowDialog()
                                        ERRFM.Dispose()
                                        If FILEARU(XML_NAME) = True Then
                                            NAME_HEN("TXT", XML_NAME, ACFM.TX_NAME00.Text & "　" & ACFM.TX_NAME01.Text)
                                            XML_NAME = ""
                                        End If
                                    End If
                                End If

                            End If
                        End If
                    End If
                End If
            End If

            ' Polling resumes after the result is handled, but ticks only act again once XML_NAME
            ' is empty.
            Timer1.Enabled = True

            Exit Sub
L0:
            If FILEARU(XML_NAME) = True Then NAME_HEN("TXT", XML_NAME, ACFM.TX_NAME00.Text & "　" & ACFM.TX_NAME01.Text)
            XML_NAME = ""

            Timer1.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Skips the pass while a result is in hand or while polling is stopped with "$$$$".
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If XML_NAME = "" Then
            LOAD_CHK_FILE()
        End If
    End Sub

    ''' <summary>
    ''' Reads one 名簿 row by patient number and one 保険 row by chart number, then copies fields into
    ''' the PMC_ members by column position. Both rows must exist: Rows(0) on an empty table raises
    ''' an error, which LOAD_CHK_FILE's On Error sends to its L0 branch.
    ''' </summary>
    Private Sub LOAD_MEIBO(MOTOID As Integer, KARUID As Integer)

        ' The symmetric key is opened and closed within the same batch, so DecryptByKey in the
        ' SELECT can read the encrypted columns; Fill stores the SELECT's result.
        SQLBUF = "OPEN SYMMETRIC KEY Record_Key DECRYPTION BY PASSWORD = '<KEN-Password>'"
        SQLBUF = SQLBUF & " SELECT 患者番号,保険枚数,カルテ番号,患者ＩＤ,氏名,フリガナ,生年月日,性別"
        SQLBUF = SQLBUF & ",CONVERT( nvarchar, DecryptByKey(郵便) ) AS 郵便"
        SQLBUF = SQLBUF & ",CONVERT( nvarchar, DecryptByKey(住所１) ) AS 住所１"
        SQLBUF = SQLBUF & ",CONVERT( nvarchar, DecryptByKey(住所２) ) AS 住所２"
        SQLBUF = SQLBUF & ",CONVERT( nvarchar, DecryptByKey(住所３) ) AS 住所３"
        SQLBUF = SQLBUF & ",CONVERT( nvarchar, DecryptByKey(住所４) ) AS 住所４"
        SQLBUF = SQLBUF & ",CONVERT( nvarchar, DecryptByKey(電話) ) AS 電話"
        SQLBUF = SQLBUF & ",CONVERT( nvarchar, DecryptByKey(携帯) ) AS 携帯"
        SQLBUF = SQLBUF & ",CONVERT( nvarchar, DecryptByKey(メール) ) AS メール"
        SQLBUF = SQLBUF & ",備考,担当,呼コード,初来院日,日報ＭＡＸ,最終番号,最終日,診察日,受付日時,診察日時,ＣＨＫ,アクセス,選択Ｃ,選択Ｓ,予備,作業,未収金,接続文字,接続番号"
        SQLBUF = SQLBUF & ",CONVERT( nvarchar, DecryptByKey(個人番号) ) AS 個人番号"
        SQLBUF = SQLBUF & ",主番号"
        SQLBUF = SQLBUF & " FROM 名簿 WHERE 患者番号 = " & MOTOID
        SQLBUF = SQLBUF & " CLOSE SYMMETRIC KEY Record_Key"

        MEIBOAC_dSet.Clear()

        MOTOAC_dAdp = New SqlDataAdapter(SQLBUF, MOTOAC)
        MOTOAC_dAdp.Fill(MEIBOAC_dSet, "名簿")

        SQLBUF = "SELECT * FROM 保険"
        SQLBUF = SQLBUF & " WHERE カルテ番号 = " & KARUID
        SQLBUF = SQLBUF & " ORDER BY カルテ番号 DESC;"
        KARUAC_dSet.Clear()
        MOTOAC_dAdp = New SqlDataAdapter(SQLBUF, MOTOAC)
        MOTOAC_dAdp.Fill(KARUAC_dSet, "保険")

        MOTOAC.Close()
        ' The 名簿 indexes follow this SELECT: 4 氏名, 5 フリガナ, 6 生年月日, 7 性別, 8 郵便, 9 住所１, 10 住所２.
        ' Reordering the column list shifts these fields.
        PMC_NAME_ID = MEIBOAC_dSet.Tables("名簿").Rows(0).Item(4).ToString
        PMC_FURI_ID = MEIBOAC_dSet.Tables("名簿").Rows(0).Item(5).ToString
        PMC_BASDEY = MEIBOAC_dSet.Tables("名簿").Rows(0).Item(6).ToString
        PMC_OMCB = MEIBOAC_dSet.Tables("名簿").Rows(0).Item(7).ToString
        PMC_UBIN = MEIBOAC_dSet.Tables("名簿").Rows(0).Item(8).ToString
        PMC_BASYO1 = MEIBOAC_dSet.Tables("名簿").Rows(0).Item(9).ToString
        PMC_BASYO2 = MEIBOAC_dSet.Tables("名簿").Rows(0).Item(10).ToString
        ' 保険 is read with SELECT *, so indexes follow the table's column order. In the order
        ' SQLTX_KART's INSERT lists the columns, 2, 4, 5 and 6 are 種別１, 使用人, 負担割合 and 最大負担; 8–11
        ' run from 保険者番号 to 市町村; 26 is 予備, 28 is 被保険者, and 29–32 are the four date columns.
        PMC_CDKGO_0 = KARUAC_dSet.Tables("保険").Rows(0).Item(8).ToString
        PMC_CDKGO_1 = KARUAC_dSet.Tables("保険").Rows(0).Item(9).ToString
        PMC_CDKGO_2 = KARUAC_dSet.Tables("保険").Rows(0).Item(10).ToString
        PMC_BNCDL_0 = KARUAC_dSet.Tables("保険").Rows(0).Item(11).ToString
        PMC_HOSYU1 = KARUAC_dSet.Tables("保険").Rows(0).Item(2).ToString
        PMC_HOSYU3 = KARUAC_dSet.Tables("保険").Rows(0).Item(4).ToString
        PMC_HOSYU4 = KARUAC_dSet.Tables("保険").Rows(0).Item("本人家族").ToString
        PMC_WARISMO = KARUAC_dSet.Tables("保険").Rows(0).Item(5).ToString
        PMC_WARIBIC = KARUAC_dSet.Tables("保険").Rows(0).Item(6).ToString
        PMC_HODEY0 = KARUAC_dSet.Tables("保険").Rows(0).Item(29).ToString
        PMC_HODEY1 = KARUAC_dSet.Tables("保険").Rows(0).Item(30).ToString
        PMC_HODEY2 = KARUAC_dSet.Tables("保険").Rows(0).Item(31).ToString
        PMC_HODEY3 = KARUAC_dSet.Tables("保険").Rows(0).Item(32).ToString
        PMC_FNAME = KARUAC_dSet.Tables("保険").Rows(0).Item(28).ToString
        PMC_YOBI = KARUAC_dSet.Tables("保険").Rows(0).Item(26).ToString
        PMC_WARI9TX = ""
        PMC_BOTTX = ""
        ' 予備 carries two optional parts: up to three characters after "/" become PMC_WARI9TX, and
        ' up to three after "|" become PMC_BOTTX. Example: "x/ 9 |12" gives "9" and "12", so
        ' PMC_BOTCB is 12; a missing mark leaves "" and 0.
        LFKAS = InStr(PMC_YOBI, "/")
        If LFKAS >= 1 Then PMC_WARI9TX = Trim(Mid(PMC_YOBI, LFKAS + 1, 3))
        LFKAS = InStr(PMC_YOBI, "|")
        If LFKAS >= 1 Then PMC_BOTTX = Trim(Mid(PMC_YOBI, LFKAS + 1, 3))
        PMC_BOTCB = Val(PMC_BOTTX)
    End Sub

    ''' <summary>
    ''' Saves the position and settings first, because End stops the process at once without running
    ''' FormClosing or FormClosed, so no closing prompt is shown.
    ''' </summary>
    Private Sub KEY_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KEY_END.Click
        ME_LEF = Me.Left
        ME_TOP = Me.Top
        CHK = START_FIL_SAVE(LUT_PATH & INI_FREE_LAN)
        End
    End Sub

    Private Sub KEY_HOSP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KEY_HOSP.Click

        HOSPFM.ShowDialog()
        HOSPFM.Dispose()

    End Sub

    ''' <summary>
    ''' Removes every occurrence of "0 " through "5 " and " ・ " anywhere in the text, not only at
    ''' the start. Example: "1 ABC ・ DEF" becomes "ABCDEF", and "10 X" becomes "1X".
    ''' </summary>
    Public Function MOJI_HEN(ByVal MJ As String) As String
        MJ = Replace(MJ, "0 ", "")
        MJ = Replace(MJ, "1 ", "")
        MJ = Replace(MJ, "2 ", "")
        MJ = Replace(MJ, "3 ", "")
        MJ = Replace(MJ, "4 ", "")
        MJ = Replace(MJ, "5 ", "")
        MJ = Replace(MJ, " ・ ", "")
        Return (MJ)
    End Function

    ''' <summary>
    ''' PDFSUB.FMOK 0 leads to Show; any other value only gives the open window focus.
    ''' </summary>
    Private Sub KEY_KEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KEY_KEN.Click
        If PDFSUB.FMOK = 0 Then
            PDFSUB.Show()
        Else
            PDFSUB.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shows the first line of an error file, read as UTF-8, through ERRSB via ACFM.PT_ERRSTR, then
    ''' deletes the file so it is shown once. Timer1 stays off while the dialog is open, so no pass
    ''' starts meanwhile.
    ''' </summary>
    Private Sub ERR_FILE_PRINT(ByVal FILNAME As String)
        Timer1.Enabled = False

        Dim MyReader As System.IO.StreamReader
        MyReader = New System.IO.StreamReader(FILNAME, System.Text.Encoding.UTF8)
        BUF = MyReader.ReadLine()
        MyReader.Close()
        ACFM.PT_ERRSTR.Text = BUF
        ERRSB.ShowDialog()
        ERRSB.Dispose()
        System.IO.File.Delete(FILNAME)
        XML_NAME = ""
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Timer1 is off while POPFM is open, so no result dialog opens over it.
    ''' </summary>
    Private Sub KEY_POP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KEY_POP.Click
        Timer1.Enabled = False

        POPFM.ShowDialog()
        POPFM.Dispose()

        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Renames a result file within its own folder. With "TXT", the name follows a hyphen:
    ''' "C:\R\OQSsiquc01res_ABC.XML" with name "N" becomes "OQSsiquc01res-N_ABC.XML". Any other
    ''' STAIL keeps the underscore form, and uses a 20-digit time stamp as the tail when the path
    ''' has no "_".
    ''' </summary>
    Public Sub NAME_HEN(ByVal STAIL As String, ByVal MNAME As String, ByVal HNAME As String)
        Dim HENMEI As String = "OQSsiquc01res"
        Dim CCNM As Integer
        Dim TXNM As String
        Dim HNPATH As String
        CCNM = InStr(MNAME, "_")
        TXNM = Microsoft.VisualBasic.Right(MNAME, Len(MNAME) - CCNM)
        ' Characters not allowed in a file name become their full-width forms, as file-name fields
        ' type them; otherwise the rename fails and the result would be shown again at each tick.
        For Each C As Char In HNAME
            HNAME = Replace(HNAME, C, TEXT_KeyPress(C, "NAM", 0, ""))
        Next
        If STAIL = "TXT" Then
            HENMEI = HENMEI & "-" & HNAME & "_" & TXNM
        Else
            If CCNM = 0 Then
                ' Now, formatted to 17 digits, is cut to 16 (down to hundredths of a second), and
                ' "0100" then makes 20 digits, the same length as the digits in result names.
                TXNM = Microsoft.VisualBasic.Left(Now.ToString("yyyyMMddHHmmssfff"), 16) & "0100" & ".XML"
            End If
            HENMEI = HENMEI & "_" & TXNM

        End If
        ' HNPATH is the folder with its trailing backslash. It is used only to check for and
        ' delete an existing target, because RenameFile takes the new name without a folder and
        ' fails when that name already exists.
        LFKAS = InStrRev(MNAME, "\")
        HNPATH = Microsoft.VisualBasic.Left(MNAME, LFKAS)

        ' Any rename error jumps to L0 and is ignored, so the file keeps its old name.
        On Error GoTo L0
        If FILEARU(MNAME) = True Then
            If FILEARU(HNPATH & HENMEI) = True Then System.IO.File.Delete(HNPATH & HENMEI)
            My.Computer.FileSystem.RenameFile(MNAME, HENMEI)
        End If
L0:

    End Sub

    ''' <summary>
    ''' Doubles single quotes for use inside '…' literals: O'Hara becomes O''Hara.
    ''' </summary>
    Private Function SQL_ESC(ByVal TX As String) As String
        Return Replace(TX, "'", "''")
    End Function

    ''' <summary>
    ''' Finds the patient whose current insurance (名簿.カルテ番号 joined to 保険) matches the birth date,
    ''' insurer number, symbol, number and name. A chart number is returned only when exactly one
    ''' row matches; no match, several matches or a database error give 0. An empty symbol drops
    ''' that condition, so any symbol matches.
    ''' </summary>
    Public Function XML_FIL_MEIBO(ByVal C_CDKGO_0 As String, ByVal C_CDKGO_1 As String, ByVal C_CDKGO_2 As String, ByVal C_BNCDL_0 As String, ByVal C_BASDEY As String, ByVal NAM As String) As Integer
        Dim RET_ID As Integer = 0

        SQLBUF = "SELECT 名簿.患者番号,名簿.カルテ番号,名簿.患者ＩＤ,名簿.保険枚数,氏名,フリガナ,生年月日, LEFT(性別,3) AS 性別"
        SQLBUF = SQLBUF & ",CONVERT( nvarchar, DecryptByKey(電話) ) AS 電話"
        SQLBUF = SQLBUF & ",CONVERT( nvarchar, DecryptByKey(住所１) ) AS 住所"
        SQLBUF = SQLBUF & ",( CONVERT( nvarchar, DecryptByKey(住所２) ) + ' ' + CONVERT( nvarchar, DecryptByKey(住所３) ) ) AS 町名"
        SQLBUF = SQLBUF & ",保険.市町村"
        SQLBUF = SQLBUF & " FROM 名簿,保険"
        SQLBUF = SQLBUF & " WHERE 名簿.カルテ番号 = 保険.カルテ番号"
        SQLBUF = SQLBUF & " AND 名簿.生年月日 LIKE '" & SQL_ESC(C_BASDEY) & "'"
        SQLBUF = SQLBUF & " AND 保険.保険者番号 LIKE '" & SQL_ESC(C_CDKGO_0) & "'"
        If C_CDKGO_1 <> "" Then
            SQLBUF = SQLBUF & " AND 保険.保険記号 LIKE '" & SQL_ESC(C_CDKGO_1) & "'"
        End If
        SQLBUF = SQLBUF & " AND 保険.保険番号 LIKE '" & SQL_ESC(C_CDKGO_2) & "'"
        SQLBUF = SQLBUF & " AND 氏名 LIKE '" & SQL_ESC(NAM) & "'"

        ' The key statements wrap the SELECT in a single batch, so its decrypted columns can be
        ' read.
        SQLBUF = "OPEN SYMMETRIC KEY Record_Key DECRYPTION BY PASSWORD = '<KEN-Password>' " & SQLBUF
        SQLBUF = SQLBUF & " CLOSE SYMMETRIC KEY Record_Key"

        On Error GoTo L0
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        MOTOAC.Open()
        Dim M_dAdp As New SqlDataAdapter(SQLBUF, MOTOAC)
        DATEAC_dSet.Clear()
        M_dAdp.Fill(DATEAC_dSet, "名簿")

        MOTOAC.Close()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        If DATEAC_dSet.Tables("名簿").Rows.Count <> 1 Then
            Return (RET_ID)
        End If

        ' Assigning to the function name keeps the value across Exit Function, and the text is
        ' converted to Integer.
        XML_FIL_MEIBO = DATEAC_dSet.Tables("名簿").Rows(0).Item(1).ToString

        Exit Function
L0:

        MOTOAC.Close()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Return (RET_ID)

    End Function
    ''' <summary>
    ''' Joins on 患者番号, so any of the patient's insurances can match, not only the current one. The
    ''' first matching row's chart number becomes the patient's current chart through
    ''' ACFM.AC_SAVE_MOTOAC_SQL. That number is returned only when the save reports success; no row,
    ''' a failed save or an error gives 0.
    ''' </summary>
    Public Function XML_FIL_KARUT(ByVal C_CDKGO_0 As String, ByVal C_CDKGO_1 As String, ByVal C_CDKGO_2 As String, ByVal C_BNCDL_0 As String, ByVal C_BASDEY As String, ByVal NAM As String) As Integer
        Dim RET_ID As Integer = 0

        SQLBUF = "SELECT 保険.患者番号,保険.カルテ番号,保険者番号,保険記号,保険番号,市町村"
        SQLBUF = SQLBUF & " FROM 名簿,保険"
        SQLBUF = SQLBUF & " WHERE 名簿.患者番号 = 保険.患者番号"
        SQLBUF = SQLBUF & " AND 名簿.生年月日 LIKE '" & SQL_ESC(C_BASDEY) & "'"
        SQLBUF = SQLBUF & " AND 保険者番号 LIKE '" & SQL_ESC(C_CDKGO_0) & "'"
        If C_CDKGO_1 <> "" Then
            SQLBUF = SQLBUF & " AND 保険記号 LIKE '" & SQL_ESC(C_CDKGO_1) & "'"
        End If
        SQLBUF = SQLBUF & " AND 保険番号 LIKE '" & SQL_ESC(C_CDKGO_2) & "'"
        SQLBUF = SQLBUF & " AND 氏名 LIKE '" & SQL_ESC(NAM) & "'"

        On Error GoTo L0
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        MOTOAC.Open()
        Dim M_dAdp As New SqlDataAdapter(SQLBUF, MOTOAC)
        DATEAC_dSet.Clear()
        M_dAdp.Fill(DATEAC_dSet, "名簿")

        MOTOAC.Close()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' The query sets no order, so with several matches the first row the server returns is
        ' used.
        If DATEAC_dSet.Tables("名簿").Rows.Count < 1 Then
            Return RET_ID
        End If
        XML_FIL_KARUT = DATEAC_dSet.Tables("名簿").Rows(0).Item(1).ToString

        SQLBUF = "UPDATE 名簿 SET"
        SQLBUF = SQLBUF & " カルテ番号 = " & XML_FIL_KARUT
        SQLBUF = SQLBUF & " WHERE  患者番号 = " & DATEAC_dSet.Tables("名簿").Rows(0).Item(0).ToString

        RET = ACFM.AC_SAVE_MOTOAC_SQL(SQLBUF, "*")
        If RET = "0 成功" Then
            Exit Function
        End If

        Return RET_ID
L0:

        MOTOAC.Close()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Return (RET_ID)

    End Function

    ''' <summary>
    ''' Matches a patient by birth date, name and sex only, and needs exactly one row, or it returns
    ''' 0. For that patient it builds a new insurance row with the next sheet number and passes it
    ''' to SQLTX_FUKU_ADD, whose result (the new chart number or 0) is returned.
    ''' </summary>
    Public Function XML_FIL_MEIBO_FUK(ByVal C_CDKGO_0 As String, ByVal C_CDKGO_1 As String, ByVal C_CDKGO_2 As String, ByVal C_BNCDL_0 As String, ByVal C_BASDEY As String, ByVal NAM As String, ByVal OME As String) As Integer
        Dim RET_ID As Integer = 0

        SQLBUF = "SELECT 名簿.患者番号,名簿.カルテ番号,名簿.患者ＩＤ,名簿.保険枚数,氏名,フリガナ,生年月日, LEFT(性別,3) AS 性別"
        SQLBUF = SQLBUF & " FROM 名簿"
        SQLBUF = SQLBUF & " WHERE 名簿.生年月日 LIKE '" & SQL_ESC(C_BASDEY) & "'"
        SQLBUF = SQLBUF & " AND 氏名 LIKE '" & SQL_ESC(NAM) & "'"
        SQLBUF = SQLBUF & " AND 性別 LIKE '" & SQL_ESC(OME) & "'"

        On Error GoTo L0
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        MOTOAC.Open()
        Dim M_dAdp As New SqlDataAdapter(SQLBUF, MOTOAC)
        DATEAC_dSet.Clear()
        M_dAdp.Fill(DATEAC_dSet, "名簿")

        MOTOAC.Close()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        If DATEAC_dSet.Tables("名簿").Rows.Count <> 1 Then
            Return (RET_ID)
        End If

        Dim MTID As Integer = DATEAC_dSet.Tables("名簿").Rows(0).Item(0).ToString
        Dim KTID As Integer = DATEAC_dSet.Tables("名簿").Rows(0).Item(1).ToString
        Dim KRIMA As Integer = DATEAC_dSet.Tables("名簿").Rows(0).Item(3).ToString
        ' The current insurance row is loaded into KARUAC_dSet because SQLTX_KART copies its 受診科
        ' into the new row. The connection is closed again before SQLTX_FUKU_ADD opens it.
        MOTOAC.Open()
        SQLBUF = "SELECT * FROM 保険"
        SQLBUF = SQLBUF & " WHERE カルテ番号 = " & KTID
        SQLBUF = SQLBUF & " ORDER BY カルテ番号 DESC;"
        KARUAC_dSet.Clear()
        MOTOAC_dAdp = New SqlDataAdapter(SQLBUF, MOTOAC)
        MOTOAC_dAdp.Fill(KARUAC_dSet, "保険")
        MOTOAC.Close()
        ' Example: patient 1234 with 保険枚数 2 gets sheet 3 and chart 123403.
        KRIMA = KRIMA + 1
        KTID = MTID * 100 + KRIMA

        ' SQLTX_KART and SQLTX_MEIBO both write SQLBUF, so their results are kept in KTX and MTX
        ' before the next call.
        Dim KTX As String = SQLTX_KART("", MTID, KTID, KRIMA, C_CDKGO_0, C_CDKGO_1, C_CDKGO_2, C_BNCDL_0)

        Dim MTX As String = SQLTX_MEIBO("", MTID, KTID, KRIMA)

        Dim FBYO As String = "SELECT * FROM 傷病名 WHERE 患者番号 = " & MTID

        Return (SQLTX_FUKU_ADD("", MTID, KTID, KRIMA, KTX, MTX, FBYO))
L0:

        MOTOAC.Close()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Return (RET_ID)

    End Function

    ''' <summary>
    ''' Builds the INSERT text for a new 保険 row. It takes ACFM's fields filled from the result XML,
    ''' the caller's insurer values, and 受診科 from KARUAC_dSet's first row, which must be loaded
    ''' first. Text values go through SQL_ESC into N'…' literals, and the VALUES list must keep the
    ''' same count and order as the column list: 52 each.
    ''' </summary>
    Public Function SQLTX_KART(ByVal STAIL As String, ByVal MC_MOTO_ID As Integer, ByVal MC_KART_ID As Integer, ByVal KARUTE_MAI As Integer, ByVal C_CDKGO_0 As String, ByVal C_CDKGO_1 As String, ByVal C_CDKGO_2 As String, ByVal C_BNCDL_0 As String) As String

        Dim HC_HOCB1 As String = SQL_ESC(ACFM.KD_HOCB1.Text)
        Dim HC_HOCB2 As String = SQL_ESC(ACFM.KD_HOCB2.Text)
        Dim HC_HOCB3 As String = SQL_ESC(ACFM.KD_HOCB3.Text)
        Dim HC_HOCB4 As String = SQL_ESC(ACFM.KD_HOCB4.Text)

        Dim HC_WARI9TX As String = SQL_ESC(ACFM.WARI9TX.Text)

        Dim HC_WARISMO As String = SQL_ESC(ACFM.KD_WARISMOTX.Text)
        Dim HC_WARIBIC As String = SQL_ESC(ACFM.KD_WARIBICTX.Text)
        ' 負担 is stored as ten times KD_WARI, so "3" gives 30.
        Dim HC_WARIX As Integer = CInt(Val(ACFM.KD_WARI.Text)) * 10
        Dim HC_HODEY0 As String = SQL_ESC(ACFM.KD_HODEY00.Text)
        Dim HC_HODEY1 As String = SQL_ESC(ACFM.KD_HODEY01.Text)
        Dim HC_HODEY2 As String = SQL_ESC(ACFM.KD_HODEY02.Text)
        Dim HC_HODEY3 As String = SQL_ESC(ACFM.KD_HODEY03.Text)
        Dim HC_FNAME As String = SQL_ESC(ACFM.KD_FNAME.Text)
        Dim HC_YOBIBY As String = SQL_ESC(KARUAC_dSet.Tables("保険").Rows(0).Item("受診科").ToString)

        SQLBUF = "INSERT INTO 保険"
        SQLBUF = SQLBUF & " (患者番号,カルテ番号,種別１,種別２,使用人,負担割合,最大負担,公費助成,保険者番号,保険記号,保険番号,市町村,老人受,公負１,公受１,公負２,公受２,公負３,公受３,助成１,助成２,助成３,職務上の事由,特記事項,ＭＥＭＯ,ＳＵＢ,予備,続柄,被保険者,有効期限,資格取得,前期期限,前期取得,有効期限１,資格取得１,有効期限２,資格取得２,有効期限３,資格取得３,受診科,見出し,自由,本人家族,給付,負担,入院日,退院日,入院備考,入院予備,予備列,予備数値,レセ摘要)"
        SQLBUF = SQLBUF & " VALUES "
        ' 見出し gets the sheet number followed by " 無題", for example "3 無題".
        SQLBUF = SQLBUF & "(" & MC_MOTO_ID & "," & MC_KART_ID & ",N'" & HC_HOCB1 & "',N'" & HC_HOCB2 & "',N'" & HC_HOCB3 _
        & "',N'" & HC_WARISMO & "',N'" & HC_WARIBIC _
        & "',N''" & ",N'" & SQL_ESC(C_CDKGO_0) & "',N'" & SQL_ESC(C_CDKGO_1) & "',N'" & SQL_ESC(C_CDKGO_2) & "',N'" & SQL_ESC(C_BNCDL_0) _
        & "',N''" & ",N''" & ",N''" & ",N''" & ",N''" & ",N''" & ",N''" & ",N''" & ",N''" & ",N''" & ",N''" & ",N''" & ",N''" & "," & 0 & ",N''" & ",N''" _
        & ",N'" & HC_FNAME & "',N'" & HC_HODEY0 & "',N'" & HC_HODEY1 & "',N'" & HC_HODEY2 & "',N'" & HC_HODEY3 _
        & "',N''" & ",N''" & ",N''" & ",N''" & ",N''" & ",N''" & ",N'" & HC_YOBIBY & "',N'" & KARUTE_MAI & " 無題'" & ",N''" & ",N'" & HC_HOCB4 & "',N'" & HC_WARI9TX _
        & "'," & HC_WARIX & ",N''" & ",N''" & ",N''" & ",N''" & ",N''" & "," & 0 & ",N''"

        SQLBUF = SQLBUF & ")"
        Return (SQLBUF)

    End Function

    ''' <summary>
    ''' Builds the UPDATE that records the new sheet count and makes the new chart the patient's
    ''' current one.
    ''' </summary>
    Public Function SQLTX_MEIBO(ByVal STAIL As String, ByVal MC_MOTO_ID As Integer, ByVal MC_KART_ID As Integer, ByVal KARUTE_MAI As Integer) As String
        SQLBUF = "UPDATE 名簿 SET"
        SQLBUF = SQLBUF & " 保険枚数 = " & KARUTE_MAI
        SQLBUF = SQLBUF & ",カルテ番号 = " & MC_KART_ID
        SQLBUF = SQLBUF & " WHERE  患者番号 = " & MC_MOTO_ID
        Return (SQLBUF)
    End Function
    ''' <summary>
    ''' The INSERT (SQLTX1) and the 名簿 UPDATE (SQLTX2) share one transaction. The 傷病名 update runs
    ''' after Commit, so those two changes stay even if it fails, and the new カルテ番号 is returned.
    ''' </summary>
    Public Function SQLTX_FUKU_ADD(ByVal STAIL As String, ByVal MC_MOTO_ID As Integer, ByVal MC_KART_ID As Integer, ByVal KARUTE_MAI As Integer, ByVal SQLTX1 As String, ByVal SQLTX2 As String, ByVal SQLBYO As String) As Integer
        ' The 傷病名 SELECT must return the table's key columns for SqlCommandBuilder to produce an
        ' UPDATE. Update then writes only the rows whose 保険頁 changed.
        Dim DPSet As New DataSet("傷病名")
        Dim KDA As SqlDataAdapter

        MOTOAC.Open()
        MCMND = MOTOAC.CreateCommand
        MCMND.Transaction = MOTOAC.BeginTransaction
        Try
            MCMND.CommandText = SQLTX1
            CHK = MCMND.ExecuteNonQuery()

            MCMND.CommandText = SQLTX2
            CHK = MCMND.ExecuteNonQuery()

            MCMND.Transaction.Commit()

            DPSet.Clear()
            KDA = New SqlDataAdapter(SQLBYO, MOTOAC)
            KDA.Fill(DPSet, "傷病名")

            ' The sheet number becomes a two-character tag: its tens digit as a letter counted
            ' from A, then its units digit. Example: 3 gives "03" and then "A3", and 12 gives
            ' "B2". This tag is appended to every 保険頁 row of the patient.
            BUF = Format(KARUTE_MAI, "00")
            CHK = Val(Microsoft.VisualBasic.Left(BUF, 1))
            SBUF = Chr(CHK + 65) & Microsoft.VisualBasic.Right(BUF, 1)
            Dim CBMD As New SqlCommandBuilder(KDA)

            For i As Integer = 0 To DPSet.Tables("傷病名").Rows.Count - 1
                DPSet.Tables("傷病名").Rows(i).Item("保険頁") = DPSet.Tables("傷病名").Rows(i).Item("保険頁").ToString & SBUF
            Next
            CBMD.GetUpdateCommand()
            KDA.Update(DPSet, "傷病名")

            Return MC_KART_ID

        Catch ex As Exception

            ' The command drops its transaction at Commit.
            If MCMND.Transaction Is Nothing Then Return MC_KART_ID
            ' Before Commit, the INSERT and UPDATE are rolled back together and 0 is returned, so
            ' callers see no new chart.
            MCMND.Transaction.Rollback()
            Return 0

        Finally
            ' Closing on every path leaves MOTOAC closed for the next MOTOAC.Open call in the
            ' lookups.
            MOTOAC.Close()
            MCMND.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Stamps the patient's 受付日時 with the current time (yyyy/MM/dd HH:mm) and this PC's ＬＡＮ 操作日時,
    ''' both in one ACFM.AC_SAVE_MOTOAC_SQL_W call. Returns 0 on "0 成功" and -1 otherwise; the local
    ''' CHK hides the field of the same name.
    ''' </summary>
    Public Function UKETUKE_RET(ByVal STAIL As String, ByVal MOTO_ID As Integer) As Integer
        Dim CHK As Integer = -1
        Dim SQLs As String = ""
        Dim SQLi As String = ""
        Dim UKEDAY As String = Format(Now, "yyyy/MM/dd")
        Dim UKETIM As String = Format(Now, "HH:mm")
        SQLs = "UPDATE 名簿 SET 受付日時 = '" & UKEDAY & " " & UKETIM & "'"
        SQLs = SQLs & " WHERE 患者番号 = " & MOTO_ID

        Dim timestmp As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
        SQLi = "UPDATE ＬＡＮ SET"
        SQLi = SQLi & " 操作日時 = '" & timestmp & "'"
        SQLi = SQLi & " WHERE ＰＣ名 LIKE N'" & SQL_ESC(PCNAME) & "'"

        RET = ACFM.AC_SAVE_MOTOAC_SQL_W(SQLs, SQLi, "", "*")
        If RET = "0 成功" Then
            CHK = 0
        End If
        Return CHK

    End Function

    ''' <summary>
    ''' Cancel stops the default help mode, so the click only opens the manual with the program
    ''' associated with PDF files.
    ''' </summary>
    Private Sub TOPFM_HelpButtonClicked(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        Dim fullpath As String = LUT_PATH & "OQS_Shikakuマニュアル.pdf"
        e.Cancel = True
        System.Diagnostics.Process.Start(fullpath)

    End Sub

    ''' <summary>
    ''' Asks only when SIKAKU_END is 1, that is, in KEN mode or after the host process was found
    ''' gone. Other closes go through without a prompt.
    ''' </summary>
    Private Sub TOPFM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If SIKAKU_END = 1 Then
            If NEXTPC = True Then
                BUF = "NextDrCloud"
            Else
                BUF = "MED-Serve が終了しました"
            End If
            CHK = MsgBox(BUF & vbNewLine + vbNewLine + "[ SHIKAKU ] も終了しますか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, PROGRAM_GRA)
            ' Any other answer keeps the form open.
            If CHK <> MsgBoxResult.Yes Then e.Cancel = True
        End If

    End Sub
End Class
