Imports System ' 基本機能をインポート
Imports System.Xml
Imports System.Text
Imports System.Xml.XPath
Imports System.Text.RegularExpressions ' 正規表現

Partial Public Class ACFM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Directory path that ends in a backslash, so a bare file name can be appended to it directly.
    ''' </summary>
    Private MOT_PATH As String = "C:\ダウンロード\保険資格情報\p00-抜出\OQSsiquc01res-u\"

    ''' <summary>
    ''' Holds only a file name, with no folder part.
    ''' </summary>
    Dim INI_NAME As String = "OQSsiquc01res_0001_20210405093000.xml"

    ''' <summary>
    ''' Starts at zero and is public, unlike FUTAGO_LST_XML below.
    ''' </summary>
    Public TOK_LST_XML As Integer = 0
    Private FUTAGO_LST_XML As Integer = 0

    ''' <summary>
    ''' Index 0 is left empty so that codes 1 to 4 pick their own labels directly.
    ''' </summary>
    Private PB_HOCB1() As String = New String() {"", "1 社国", "2 公費", "3 後期", "4 退職"}
    ''' <summary>
    ''' Five labels, like PB_HOCB1, but index 0 holds "3" rather than an empty entry.
    ''' </summary>
    Private PB_FTNWARI() As String = New String() {"3", "高１", "高３", "六歳", "高二"}

    Private RET As String
    Private KARIMOJI As String
    Private BUF As String
    Private MBUF As String
    Private SBUF As String
    Private FILNAME As String
    Private INDX As Integer
    Private CHK As Integer
    Private STRCEL() As String
    Private OQS_TXT_NAME As String
    Public PT_SYU As Integer
    Public PT_SYU_KEN As Integer
    Public PT_SYU_YAK As Integer
    Public PT_SYU_SIN As Integer
    Private KT_CDKGO_0 As String
    Private KT_CDKGO_1 As String
    Private KT_CDKGO_2 As String
    Private KT_BNCDL_0 As String

    ''' <summary>
    ''' InitializeComponent builds the form's controls, so it must run before anything uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
