' Startup module for a Windows Forms program. Main finds the executable folder and allows one
' instance through a named mutex. It reads command-line arguments, classifies the PC by the path
' it was launched from, and loads a hospital INI that decides whether this PC may run. It then
' loads connection settings, builds the connection strings, restores window positions from a
' per-PC INI, checks the exchange folders and shows TOPFM modally. Everything passes through
' public module fields set in a fixed order: PC_KATA and NEXTPC before HOSP_FIL_LOAD, LAN_PCNAME
' before START_FIL_LOAD, and LANLUT before LAN_PATH.
Option Strict Off
Option Explicit On

Imports System.DateTime
Imports System.IO
Imports System.Text
Imports System.Data.SqlClient
Imports System.Threading
Imports System.ComponentModel


Module START

    ''' <summary>
    ''' Main sets its connection string to SQL_Server followed by the main .mdf path; nothing in
    ''' this module opens it.
    ''' </summary>
    Public MOTOAC As New SqlConnection
    Public MOTOAC_CND As New SqlCommand
    Public MOTOAC_RED As SqlDataReader
    Public MOTOAC_Adp As SqlDataAdapter
    ''' <summary>
    ''' Main sets its connection string the same way as MOTOAC, but with FIL_UBIN in place of the
    ''' main file.
    ''' </summary>
    Public UBINAC As New SqlConnection

    ''' <summary>
    ''' Kept in a module field for the whole process; a second instance finds the mutex held and
    ''' fails WaitOne in Main.
    ''' </summary>
    Private OBJMUTEX As System.Threading.Mutex
    Public INTEQ_DB_PATH As String


    Public Const SQL_Server_KILL As String = "Pooling=False;"

    Public PC_INTNET As Boolean = False

    'Cloud 用
    Public CLOUDPC As Boolean = False

    'NEXT-Dr_Cloud 用
    Public NEXTPC As Boolean = False

    '   現在のＰＣ名
    Public PCNAME As String
    ''' <summary>
    ''' Main sets this from LUT_PATH: "親" for a drive-letter path, "親戚" for a UNC path whose host is
    ''' this computer's own name, and "子" for any other UNC path.
    ''' </summary>
    Public PC_KATA As String
    '   PC管理者権限
    Public PCACSES As Boolean

    '   ＰＧ起動ディレクトリーパス
    Public LUT_PATH As String
    ''' <summary>
    ''' UNC host prefix used by LAN_PATH, for example "\\SRV\"; it is empty when the program runs
    ''' from a local drive.
    ''' </summary>
    Public LANLUT As String
    Public INI_HOSP As String = "OQS_Shikaku.INI"
    Public INI_HOSPLAN As String
    Public INI_FREE As String = "OQS_Shikaku"
    ''' <summary>
    ''' Set by LAN_PCNAME to "OQS_Shikaku_&lt;computer name&gt;.INI", so each PC keeps its own
    ''' window-position file in the executable folder.
    ''' </summary>
    Public INI_FREE_LAN As String
    '   初期ファイルデーター
    Public COM_LINE As String = ""
    Public COM_PASS As String = ""
    Public COM_TAGFM As String = ""

    Public Server_ATATI_WIN As String
    Public Server_ATATI_SQL As String
    Public SERVER_NAME As String
    Public SERVER_LOGU As String
    Public SERVER_PASS As String
    Public SERVER_PUSH As Boolean

    ''' <summary>
    ''' Main replaces this default when the alternate config INI sits next to the executable; it
    ''' also feeds INTEQ_DB_PATH.
    ''' </summary>
    Public SERVER_DB_PATH As String = "C:\MED_Server\Db\"
    Public SERVER_DB_PASS As String

    Public FIL_MAIN As String = "MEDServerMain.mdf"
    Public FIL_UBIN As String = "POSTID.mdf"
    Public INI_CONFIG As String = "MEDServer_CONFIG.INI"


    Public SERVER_GO_TYPE As String
    Public SQL_Server As String

    ''' <summary>
    ''' HOSP_FIL_LOAD sums this value: +1 for each matching PCHOK line and +2 for each PCTOK line,
    ''' so duplicate lines keep adding. It is -1 when the INI is missing, and 0 blocks startup.
    ''' </summary>
    Public OQSFLG As Integer = 0
    Public OQS_LUT_DAT As String
    Public OQS_LUT_REQ As String
    Public OQS_LUT_RES As String
    Public OQS_LUT_KAO As String

    Public PROGRAM_GRA As String = "ＳＨＩＫＡＫＵ"
    Public MAIN_MDBFILE As String = ""

    Public VER_EXEDEY As String = My.Application.Info.Description

    Private BUF As String
    Public DMTOSI_BAS As Double
    Public TOSI_BAS As Double
    Public TOSI_COD As Integer

    Public Function IsAdministrator() As Boolean

        'Windows7からはUACで管理者権限の昇格状態を調べて、
        '昇格している場合、Trueが返る
        Dim wi As System.Security.Principal.WindowsIdentity
        wi = System.Security.Principal.WindowsIdentity.GetCurrent()
        Dim wp As New System.Security.Principal.WindowsPrincipal(wi)
        Return wp.IsInRole(System.Security.Principal.WindowsBuiltInRole.Administrator)

    End Function
    Public Sub Main()

        Dim CPOS As Integer

        Dim AP_NAME As String

        AP_NAME = "OQS_Shikaku"

        '''''EXE パスの取得
        LUT_PATH = My.Application.Info.DirectoryPath.Replace("\bin\Debug", "").Replace("\bin\Release", "")
        If Right(LUT_PATH, 1) <> "\" Then LUT_PATH = LUT_PATH & "\"


        ' This must run before HOSP_FIL_LOAD, which reads NEXTPC to choose the default
        ' OQS_LUT_DAT.
        If FILEARU(LUT_PATH + "NextDrCloud_CONFIG.INI") Then

            NEXTPC = True
            SERVER_DB_PATH = "C:\NEXT-Dr_Cloud\Db\"
            FIL_MAIN = "NextDrCloudMain.mdf"
            INI_CONFIG = "NextDrCloud_CONFIG.INI"

        End If


        OBJMUTEX = New System.Threading.Mutex(False, AP_NAME)

        ' WaitOne(0) tests the mutex without blocking; if another process already holds it, the
        ' program shows a message and ends.
        If OBJMUTEX.WaitOne(0, False) = False Then
            MsgBox("すでにアプリケーションが起動しています。",
                       MsgBoxStyle.Information, PROGRAM_GRA)
            End
        End If

        PCNAME = System.Windows.Forms.SystemInformation.ComputerName
        PCACSES = IsAdministrator()

        ' "KEN" is kept in COM_LINE. For "SQL=Data Source=X|User ID=a;", Mid(CMD, 5, Len - 5)
        ' drops the "SQL=" prefix and the final ";", then "|" becomes ";", giving "Data
        ' Source=X;User ID=a". Full-width spaces become ASCII spaces.
        For Each CMD As String In My.Application.CommandLineArgs
            If CMD = "KEN" Then
                COM_LINE = CMD
            ElseIf Left(CMD, 4) = "SQL=" And Right(CMD, 1) = ";" Then
                SQL_Server = Mid(CMD, 5, Len(CMD) - 5)
                SQL_Server = Replace(SQL_Server, "|", ";")
                SQL_Server = Replace(SQL_Server, "　", " ")
            End If
        Next


        ''''---ドライブ名の取得

        If Mid(LUT_PATH, 2, 2) = ":\" Then
            ' UCase on both sides makes the host-name match case-insensitive; only a drive-letter
            ' path counts as "親".
            PC_KATA = "親"
        ElseIf Left(LUT_PATH, 2) = "\\" And (UCase(LUT_PATH) Like "\\" & UCase(PCNAME) & "\*") Then
            PC_KATA = "親戚"
        Else
            PC_KATA = "子"
        End If

        ' Relies on PC_KATA and NEXTPC being set above.
        Call HOSP_FIL_LOAD(LUT_PATH & INI_HOSP)

        ' -1 means the hospital INI is missing and the program ends silently. 0 means this PC is
        ' not listed and is not the server side. Any positive value continues.
        If OQSFLG < 0 Then
            End
        ElseIf OQSFLG = 0 Then
            MsgBox("オンライン資格確認" & vbCrLf & vbCrLf & "[ " & PCNAME & " ] 使用するＰＣが違います" & vbCrLf & vbCrLf & LUT_PATH & INI_HOSP & vbCrLf & " ファイルを修正して下さい。",
                   MsgBoxStyle.Critical, PROGRAM_GRA)
            Exit Sub
        End If

        ' Runs after HOSP_FIL_LOAD, so the PCHOK/PCTOK comparison saw the unmodified computer
        ' name.
        Call LAN_PCNAME()
        Call CONFIG_INI_LOAD(LUT_PATH & INI_CONFIG)

        If PC_KATA <> "親" Then
            ' For "\\SRV\share\app\", searching from position 3 finds the backslash at 6, so
            ' LANLUT becomes "\\SRV\".
            CPOS = InStr(3, LUT_PATH, "\")
            LANLUT = Left(LUT_PATH, CPOS)

            'Oqs_input
            INTEQ_DB_PATH = LAN_PATH(SERVER_DB_PATH)
            ' Only the data folder is mapped; the REQ, RES and FACE folders are used exactly as
            ' configured.
            OQS_LUT_DAT = LAN_PATH(OQS_LUT_DAT)
        Else
            LANLUT = ""

            'Oqs_input
            INTEQ_DB_PATH = SERVER_DB_PATH
        End If


        ' A SQL= argument skips the dialog entirely.
        If SQL_Server = "" Then
            Call PASSWORD.ShowDialog()
            Call PASSWORD.Dispose()
            ' An empty SERVER_GO_TYPE ends the program, and "アタッチ不良" shows a message and ends it;
            ' any other value falls through to the connection setup.
            Select Case SERVER_GO_TYPE
                Case ""
                    End

                Case "アタッチ不良"
                    BUF = "サーバーにデータベースがアタッチされていません。"
                    MsgBox(BUF,
                               MsgBoxStyle.Critical, PROGRAM_GRA)
                    End
            End Select
        End If

        ''''----------------------------------------------------------------------------------------
        ''''   データベース　アタッチ処理　ＯＲ　コネクト処理
        ''''----------------------------------------------------------------------------------------

        MAIN_MDBFILE = SERVER_DB_PATH & FIL_MAIN
        ' The strings are joined with no separator, so SQL_Server must end exactly where a file
        ' path belongs.
        MOTOAC.ConnectionString = SQL_Server & MAIN_MDBFILE

        UBINAC.ConnectionString = SQL_Server & SERVER_DB_PATH & FIL_UBIN


        '----------------------------------------------------------------------------
        Call START_FIL_LOAD(LUT_PATH & INI_FREE_LAN)
        ' DoEvents lets the form paint before the directory checks, which can block on network
        ' paths.
        IPFM2.Show()
        Application.DoEvents()

        ' Each NET_DIR_CHK ends the process if its folder is missing, so TOPFM opens only when all
        ' three exist.
        Call NET_DIR_CHK(OQS_LUT_KAO)

        Call NET_DIR_CHK(OQS_LUT_REQ)

        Call NET_DIR_CHK(OQS_LUT_RES)

        IPFM2.Dispose()

        ' Main returns, and the program exits, when this modal form closes.
        TOPFM.ShowDialog()
    End Sub


    ''' <summary>
    ''' Maps a drive path to the same relative path on the host: with LANLUT "\\SRV\",
    ''' "C:\MED_Server\Db\" drops "C:\" and becomes "\\SRV\MED_Server\Db\". Paths without a drive
    ''' letter come back unchanged.
    ''' </summary>
    Public Function LAN_PATH(ByVal CPATH As String) As String
        If Mid(CPATH, 2, 2) = ":\" Then
            LAN_PATH = LANLUT & Right(CPATH, Len(CPATH) - 3)
        Else
            LAN_PATH = CPATH
        End If
    End Function
    Private Sub LAN_PCNAME()

        ' Uses the raw computer name, because the next line replaces PCNAME with the MOJI_KAS_CHNG
        ' result.
        INI_FREE_LAN = INI_FREE & "_" & PCNAME & ".INI"
        PCNAME = MOJI_KAS_CHNG(PCNAME, 100)
    End Sub
    Private Sub HOSP_FIL_LOAD(ByVal FILNAME As String)


        ' Defaults come first, so any key missing from the file keeps them; a key that appears
        ' more than once ends with its last value.
        OQS_LUT_DAT = "C:\MED_Server\OQS\"

        If NEXTPC Then
            OQS_LUT_DAT = "C:\NEXT-Dr_Cloud\OQS\"
        End If


        OQS_LUT_REQ = "C:\OQS\REQ\"
        OQS_LUT_RES = "C:\OQS\RES\"
        OQS_LUT_KAO = "C:\OQS\FACE\"

        If FILEARU(FILNAME) Then

            On Error GoTo VBERR1

            Dim LINBUF As String
            Dim LINBUFS As String
            Dim CPOS As Integer

            Dim SR As New StreamReader(FILNAME, Encoding.Default)

            Do While SR.Peek() <> -1
                LINBUF = SR.ReadLine
                LINBUFS = UCase(LINBUF)

                ' Keys match case-insensitively because LINBUFS is upper-cased, but values are cut
                ' from the original line.
                If LINBUFS Like "PCHOK=*" Then
                    CPOS = InStr(LINBUF, "=")
                    If CPOS >= 1 Then
                        ' Right(LINBUF, Len - CPOS) is the text after the first "=": "PCHOK=PC01"
                        ' gives CPOS 6 and Len 10, so the value is "PC01". The comparison is exact
                        ' and untrimmed.
                        If Right(LINBUF, Len(LINBUF) - CPOS) <> "" Then
                            If Right(LINBUF, Len(LINBUF) - CPOS) = PCNAME Then
                                OQSFLG = OQSFLG + 1
                            End If
                        End If
                    End If
                ElseIf LINBUFS Like "PCTOK=*" Then
                    CPOS = InStr(LINBUF, "=")
                    If CPOS >= 1 Then
                        If Right(LINBUF, Len(LINBUF) - CPOS) <> "" Then
                            If Right(LINBUF, Len(LINBUF) - CPOS) = PCNAME Then
                                OQSFLG = OQSFLG + 2
                            End If
                        End If
                    End If
                ElseIf LINBUFS Like "OQSLST=*" Then
                    CPOS = InStr(LINBUF, "=")
                    If CPOS >= 1 Then
                        ' Path values are trimmed and given a trailing backslash, so "OQSLST= D:\X
                        ' " becomes "D:\X\".
                        OQS_LUT_DAT = Trim(Right(LINBUF, Len(LINBUF) - CPOS))
                        If Right(OQS_LUT_DAT, 1) <> "\" Then OQS_LUT_DAT = OQS_LUT_DAT & "\"
                    End If
                ElseIf LINBUFS Like "INPUT=*" Then
                    CPOS = InStr(LINBUF, "=")
                    If CPOS >= 1 Then
                        OQS_LUT_REQ = Trim(Right(LINBUF, Len(LINBUF) - CPOS))
                        If Right(OQS_LUT_REQ, 1) <> "\" Then OQS_LUT_REQ = OQS_LUT_REQ & "\"
                    End If
                ElseIf LINBUFS Like "OUTPUT=*" Then
                    CPOS = InStr(LINBUF, "=")
                    If CPOS >= 1 Then
                        OQS_LUT_RES = Trim(Right(LINBUF, Len(LINBUF) - CPOS))
                        If Right(OQS_LUT_RES, 1) <> "\" Then OQS_LUT_RES = OQS_LUT_RES & "\"
                    End If
                ElseIf LINBUFS Like "OUTKAO=*" Then
                    CPOS = InStr(LINBUF, "=")
                    If CPOS >= 1 Then
                        OQS_LUT_KAO = Trim(Right(LINBUF, Len(LINBUF) - CPOS))
                        If Right(OQS_LUT_KAO, 1) <> "\" Then OQS_LUT_KAO = OQS_LUT_KAO & "\"
                    End If
                End If
            Loop
            SR.Close()

            ' On the server side an unlisted PC gets 3, so a server-side PC with the file present
            ' is never refused.
            If (PC_KATA = "親" Or PC_KATA = "親戚") And OQSFLG = 0 Then OQSFLG = 3
            ' The data folder is created only for flags 1 or 3; a PC matched only by PCTOK (flag
            ' 2) does not create it.
            If (PC_KATA = "親" Or PC_KATA = "親戚") And (OQSFLG = 1 Or OQSFLG = 3) Then
                If FILEARU_DIR(OQS_LUT_DAT) = False Then
                    Call System.IO.Directory.CreateDirectory(OQS_LUT_DAT)
                End If
            End If
            Exit Sub

' OQSFLG keeps whatever had accumulated, so a read error can still be followed by the PC-mismatch
' message in Main.
VBERR1:
            ' SR is Nothing when the file could not be opened.
            If SR IsNot Nothing Then SR.Close()
            MsgBox("設定ファイル　" & FILNAME & vbCrLf &
                   "が壊れている可能性があります。　削除した方が安全です。",
                   MsgBoxStyle.Critical, PROGRAM_GRA)
        Else
            ' A missing file makes Main end without any message.
            OQSFLG = -1
        End If

    End Sub

    ''' <summary>
    ''' 開始／終了位置
    ''' </summary>
    ''' <param name="FILNAME">.iniファイル</param>
    Private Sub START_FIL_LOAD(ByVal FILNAME As String)

        ' Lines are read by fixed position and must match the layout START_FIL_SAVE writes. A
        ' missing file loads nothing, and the forms keep their own values.
        If FILEARU(FILNAME) Then

            On Error GoTo VBERR1

            Dim LINBUF As String

            Dim SR As New StreamReader(FILNAME, Encoding.Default)

            LINBUF = SR.ReadLine
            SR.ReadLine()
            HOSPFM.YAKU_MUN = Val(SR.ReadLine)

            SR.ReadLine()
            SR.ReadLine()
            TOPFM.ME_LEF = Val(SR.ReadLine)
            TOPFM.ME_TOP = Val(SR.ReadLine)

            SR.ReadLine()
            SR.ReadLine()
            PDFSUB.ME_LEF = Val(SR.ReadLine)
            PDFSUB.ME_TOP = Val(SR.ReadLine)
            PDFSUB.ME_YOKO = Val(SR.ReadLine)
            PDFSUB.ME_TATE = Val(SR.ReadLine)

            SR.ReadLine()
            PDFSUB.PDFCHKD = CBool(Val(SR.ReadLine))

            SR.ReadLine()
            SR.ReadLine()
            ' The last four characters of the header line give the version. "… Version 2.01" gives
            ' 2.01, so the POPFM lines are read; an older header stops before them.
            If Val(Right(LINBUF, 4)) >= 2 Then
                POPFM.ME_LEF = Val(SR.ReadLine)
                POPFM.ME_TOP = Val(SR.ReadLine)
                POPFM.ME_YOKO = Val(SR.ReadLine)
                POPFM.ME_TATE = Val(SR.ReadLine)
            End If


            Call SR.Close()

            ' Any count outside 1 to 50, such as 0 or 60, resets to 3.
            If Val(HOSPFM.YAKU_MUN) <= 0 Or Val(HOSPFM.YAKU_MUN) > 50 Then
                HOSPFM.YAKU_MUN = 3
            End If

            Exit Sub

VBERR1:
            MsgBox("設定ファイル　" & FILNAME & vbCrLf &
                   "が壊れている可能性があります。",
                   MsgBoxStyle.Critical, PROGRAM_GRA)
        End If

    End Sub


    ''' <summary>
    ''' 開始／終了位置　更新
    ''' </summary>
    ''' <param name="FILNAME">.iniファイル</param>

    Public Function START_FIL_SAVE(ByVal FILNAME As String) As Integer

        ' Returns 0 on success and -1 after showing an error.
        On Error GoTo VBERR1

        START_FIL_SAVE = 0

        If FILEARU(FILNAME) Then
            ' GetAttr returns the full flag set, so any combination other than exactly Archive
            ' (for example Archive plus ReadOnly) is reset to Archive alone before overwriting.
            If FileSystem.GetAttr(FILNAME) <> FileAttribute.Archive Then
                FileSystem.SetAttr(FILNAME, FileAttribute.Archive)
            End If
        End If

        ' With file version 1.5 the header is "<AssemblyName> Version 1.05"; START_FIL_LOAD reads
        ' its last four characters to decide whether the POPFM lines exist.
        Dim ReaderVersionInfo As FileVersionInfo =
            FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)
        Dim DataVer As String = My.Application.Info.AssemblyName & " Version " &
                Format(ReaderVersionInfo.FileMajorPart, "#0") & "." &
                Format(ReaderVersionInfo.FileMinorPart, "00")
        Dim LINBUF As String = ""
        Dim SW As New StreamWriter(FILNAME, False, Encoding.Default)

        With SW
            .WriteLine(DataVer)
            ' The blank lines hold positions so each value lands on the line START_FIL_LOAD reads
            ' it from; the blanks after POPFM are padding.
            .WriteLine(LINBUF)
            .WriteLine(HOSPFM.YAKU_MUN)

            .WriteLine(LINBUF)
            .WriteLine(LINBUF)
            .WriteLine(TOPFM.ME_LEF)
            .WriteLine(TOPFM.ME_TOP)

            .WriteLine(LINBUF)
            .WriteLine(LINBUF)
            .WriteLine(PDFSUB.ME_LEF)
            .WriteLine(PDFSUB.ME_TOP)
            .WriteLine(PDFSUB.ME_YOKO)
            .WriteLine(PDFSUB.ME_TATE)

            .WriteLine(LINBUF)
            .WriteLine(Val(PDFSUB.PDFCHKD))

            .WriteLine(LINBUF)
            .WriteLine(LINBUF)
            .WriteLine(POPFM.ME_LEF)
            .WriteLine(POPFM.ME_TOP)
            .WriteLine(POPFM.ME_YOKO)
            .WriteLine(POPFM.ME_TATE)
            .WriteLine(LINBUF)
            .WriteLine(LINBUF)
            .WriteLine(LINBUF)
            .WriteLine(LINBUF)
            .WriteLine(LINBUF)
            .WriteLine(LINBUF)
            .WriteLine(LINBUF)
            .WriteLine(LINBUF)
            .WriteLine(LINBUF)

            .WriteLine(LINBUF)
            .WriteLine(LINBUF)
            .WriteLine(LINBUF)
            .WriteLine(LINBUF)
            .WriteLine(LINBUF)
            .WriteLine(LINBUF)
            .WriteLine(LINBUF)
            .WriteLine(LINBUF)
            .WriteLine(LINBUF)
            .WriteLine(LINBUF)
            .WriteLine(LINBUF)

            .Close()
        End With

        Exit Function

VBERR1:
        START_FIL_SAVE = -1
        MsgBox("[ " & FILNAME & " ] ファイル登録不良です。",
               MsgBoxStyle.Critical, PROGRAM_GRA)
        ' The writer is closed outside the handler, since closing a failed one can fail again.
        Resume VBERR2
' If the failure happened before SW was created, SW is Nothing and the error from Close is ignored
' here.
VBERR2:
        On Error Resume Next
        SW.Close()
        Exit Function

    End Function


    ''' <summary>
    ''' CONFIG_INI_LOAD
    ''' </summary>
    ''' <param name="FILNAME">.iniファイル</param>
    Private Sub CONFIG_INI_LOAD(ByVal FILNAME As String)

        ' Defaults are set first, so a missing file or key keeps these suffixes.
        Server_ATATI_WIN = ";Integrated Security=True;Connect Timeout=15;Encrypt=False;TrustServerCertificate=False;ApplicationIntent=ReadWrite;MultiSubnetFailover=False;"
        Server_ATATI_SQL = ";Integrated Security=False;Connect Timeout=15;Encrypt=False;TrustServerCertificate=False;ApplicationIntent=ReadWrite;MultiSubnetFailover=False;"

        If FILEARU(FILNAME) Then
            Dim LINBUFS As String
            Dim LINBUF As String
            Dim CPOS As Integer

            Dim SR As New StreamReader(FILNAME, Encoding.Default)
            Do While SR.Peek() <> -1
                LINBUF = SR.ReadLine
                LINBUFS = UCase(LINBUF)

                If LINBUFS Like "WINDOWS=*" Then
                    CPOS = InStr(LINBUF, "=")

                    If CPOS >= 1 Then
                        ' Only the first "=" splits the line and the value is not trimmed:
                        ' "WINDOWS=;Integrated Security=True;" gives ";Integrated Security=True;".
                        Server_ATATI_WIN = Right(LINBUF, Len(LINBUF) - CPOS)
                    End If
                ElseIf LINBUFS Like "SQLSERVER=*" Then
                    CPOS = InStr(LINBUF, "=")

                    If CPOS >= 1 Then
                        Server_ATATI_SQL = Right(LINBUF, Len(LINBUF) - CPOS)
                    End If

                ElseIf LINBUFS Like "DB_PATH_BAKUP=*" Then

                ElseIf LINBUFS Like "DB_PATH_BAKUPWD=*" Then

                ElseIf LINBUFS Like "DB_PATH_BAKFREE=*" Then

                End If
            Loop
            Call SR.Close()
        End If

    End Sub

    Private Sub NET_DIR_CHK(ByVal NPATH As String)

        ' IPFM2 is disposed before the message, and End then terminates the whole process, so Main
        ' never resumes.
        If System.IO.Directory.Exists(NPATH) = False Then
            Call IPFM2.Dispose()
            MsgBox("フォルダ ： " & NPATH & vbCrLf & vbCrLf & "ネットワークが不良またはフォルダが在りません",
                           MsgBoxStyle.Critical, PROGRAM_GRA)
            End
        End If
    End Sub

End Module
