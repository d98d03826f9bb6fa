Imports System ' 基本機能をインポート
Imports System.Xml
Imports System.Text
Imports System.Xml.XPath
Imports System.Text.RegularExpressions ' 正規表現

Partial Public Class ACFM
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。

    Private MOT_PATH As String = "C:\ダウンロード\保険資格情報\p00-抜出\OQSsiquc01res-u\"

    Dim INI_NAME As String = "OQSsiquc01res_0001_20210405093000.xml"


    Public TOK_LST_XML As Integer = 0
    Private FUTAGO_LST_XML As Integer = 0

    ''' <summary>
    ''' Index 0 is left empty so that codes 1 to 4 pick their own labels directly.
    ''' </summary>
    Private PB_HOCB1() As String = New String() {"", "1 社国", "2 公費", "3 後期", "4 退職"}
    Private PB_FTNWARI() As String = New String() {"3", "高１", "高３", "六歳", "高二"}

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form は dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes the base Dispose run even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
