' Lists response XML files found in two folders as numbered rows showing a name and a write time,
' and passes the chosen file's path to TOPFM.NAME_HEN before closing. Load fills the hidden FXLST
' with "time|path" strings, then builds TOKUVEW from it in reverse order, so row i maps to FXLST
' index Count-i-1. The load button applies that same mapping to find the path. The window's place
' and size are stored in shared fields on close and reapplied on the next load.
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Data.SqlClient
Public Class POPFM

    '---------------------------------------------------------------------------------------------------------------------
    '   変数の定義
    '---------------------------------------------------------------------------------------------------------------------
    Public Shared FMOK As Integer                       '//[FMOK]初期設定（ＯＫ／Ｃａｎｃｅｌ処理）
    Public Shared TAGFM As String                       '//[TAGFM]

    Private BUF As String                               '//[BUF]ワークバッファ

    Private MBUF As String                               '//[MBUF]ワークバッファ
    Private SBUF As String                             '//[SBUF]ワークバッファ
    Private TBUF As String                               '//[TBUF]ワークバッファ
    Private FBUF As String                               '//[FBUF]ワークバッファ

    Private KARIMOJI As String

    Private LFKAS As Integer
    Private INDX  As Integer
    Private CHK   As Integer
    Private PBUF As String = ""

    ''' <summary>
    ''' These are shared, so the geometry outlives each instance of the form: it is written on close
    ''' and read on load.
    ''' </summary>
    Public Shared ME_LEF As Integer
    Public Shared ME_TOP As Integer
    Public Shared ME_YOKO As Integer
    Public Shared ME_TATE As Integer

    Public Shared PDFCHKD As Boolean              '//[PDFCHKD] PDF表示

    Private Sub POPFM_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ME_LEF = Me.Left
        ME_TOP = Me.Top
        ME_YOKO = Me.Width
        ME_TATE = Me.Height

    End Sub

    Private Sub POPFM_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '---------------------------------------------------------------------------------------------------------------------
        '   一覧ＬＩＳＴに初期データ設定
        '---------------------------------------------------------------------------------------------------------------------
        TOKUVEW.View = View.Details
        TOKUVEW.MultiSelect = False
        TOKUVEW.HideSelection = False
        TOKUVEW.FullRowSelect = True

        TOKUVEW.Clear()

        TOKUVEW.Columns.Add("No.", 40, HorizontalAlignment.Right)
        TOKUVEW.Columns.Add("氏名", 130)
        TOKUVEW.Columns.Add("呼出時間", 160)

        TOKUVEW.GridLines = True

        ' Before the first close these are zero: the window then keeps the designer's centre-screen
        ' place, and a zero size is raised to MinimumSize (240x400) here, since Mono does not raise
        ' it and the anchored list would get a negative size.
        If ME_LEF <> 0 Or ME_TOP <> 0 Then
            Me.Left = ME_LEF
            Me.Top = ME_TOP
        End If
        Me.Width = Math.Max(ME_YOKO, MinimumSize.Width)
        Me.Height = Math.Max(ME_TATE, MinimumSize.Height)

        '------------------------------------------------------------------------------
        '   ＸＭＬを一覧表示
        '------------------------------------------------------------------------------
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        FXLST.Items.Clear()

        ' Each entry is a 19-character write time, a "|" and then the full path. Later code cuts
        ' at these fixed positions, so the time format must stay 19 characters long.
        For Each strFile As String In Directory.GetFiles(OQS_LUT_KAO, "OQSsiquc01res-*.XML", SearchOption.TopDirectoryOnly)
            Dim refDate As DateTime = File.GetLastWriteTime(strFile)
            SBUF = refDate.ToString("yyyy/MM/dd HH:mm:ss")
            FXLST.Items.Add(SBUF & "|" & strFile)
        Next

        ' Files from this folder are appended after those from the first folder, and the list is
        ' never sorted by time.
        For Each strFile As String In Directory.GetFiles(OQS_LUT_RES, "OQSsiquc01res-*.XML", SearchOption.TopDirectoryOnly)
            Dim refDate As DateTime = File.GetLastWriteTime(strFile)
            SBUF = refDate.ToString("yyyy/MM/dd HH:mm:ss")
            FXLST.Items.Add(SBUF & "|" & strFile)
        Next

        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        TOKUVEW.Items.Clear()
        ' Rows are built from the end of FXLST. With 3 entries, row 0 shows " 003" and takes FXLST
        ' index 2, while row 2 shows " 001" and takes index 0.
        For i As Integer = 0 To FXLST.Items.Count - 1

            PBUF = Format(i, "000")
            MBUF = " " & Format(FXLST.Items.Count - i, "000")

            KARIMOJI = FXLST.Items(FXLST.Items.Count - i - 1).ToString()
            ' Dropping the first 20 characters (the time plus the "|") leaves the path, and Left
            ' 19 keeps only the time.
            FBUF = Microsoft.VisualBasic.Right(KARIMOJI, Len(KARIMOJI) - 20)
            SBUF = Microsoft.VisualBasic.Left(KARIMOJI, 19)

            ' Takes the text after the last "-", drops ".XML", then cuts at the first "_", e.g.
            ' "res-ABC_2.XML" gives "ABC".
            LFKAS = InStrRev(FBUF, "-")
            TBUF = Microsoft.VisualBasic.Right(FBUF, Len(FBUF) - LFKAS)
            TBUF = Microsoft.VisualBasic.Left(TBUF, Len(TBUF) - 4)

            LFKAS = InStr(TBUF, "_")
            If LFKAS >= 1 Then
                TBUF = Microsoft.VisualBasic.Left(TBUF, LFKAS - 1)
            End If

            ' Row i is added at index i, so the two subitems below go onto the row just added.
            TOKUVEW.Items.Add(MBUF, PBUF)
            TOKUVEW.Items(i).SubItems.Add(TBUF)
            TOKUVEW.Items(i).SubItems.Add(SBUF)
        Next i

    End Sub

    Private Sub KEY_LOAD00_Click(sender As Object, e As EventArgs) Handles KEY_LOAD00.Click

        Dim INDX As Integer = 0
        Dim PBUF As String = ""

        ' With an empty list or no selection, the click does nothing and the form stays open.
        If (TOKUVEW.Items.Count = 0) Or (TOKUVEW.SelectedIndices.Count = 0) Then

        Else
            ' Inverts the reverse order used in Load to find the FXLST entry behind the selected
            ' row. For example, with 3 entries, row 0 gives index 2.
            INDX = FXLST.Items.Count - TOKUVEW.SelectedIndices(0) - 1
            KARIMOJI = FXLST.Items(INDX).ToString()
            ' The same fixed 20-character cut as in Load yields the full file path.
            PBUF = Microsoft.VisualBasic.Right(KARIMOJI, Len(KARIMOJI) - 20)

            TOPFM.NAME_HEN("XML", PBUF, "")

            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' Double-clicking a row acts like pressing the load button, including its check for a
    ''' selection.
    ''' </summary>
    Private Sub TOKUVEW_DoubleClick(sender As Object, e As EventArgs) Handles TOKUVEW.DoubleClick
        Call KEY_LOAD00_Click(KEY_LOAD00, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Closes without passing a file. The FormClosed handler still saves the window geometry.
    ''' </summary>
    Private Sub KEY_END_Click(sender As Object, e As EventArgs) Handles KEY_END.Click
        Me.Close()
    End Sub

End Class
