<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ACFM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Designer-maintained partial form. This part declares only fields. The components container
    ''' holds non-control components the designer adds, and disposing the container disposes each
    ''' one in it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents TK_EN3 As System.Windows.Forms.TextBox
    Friend WithEvents TK_KIN2 As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents TK_ST3 As System.Windows.Forms.TextBox
    Friend WithEvents TK_KIN1 As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TK_EN2 As System.Windows.Forms.TextBox
    Friend WithEvents TK_KUBUN3 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents TK_EN1 As System.Windows.Forms.TextBox
    Friend WithEvents TK_ST2 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TK_ST1 As System.Windows.Forms.TextBox
    Friend WithEvents TK_KUBUN2 As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents TK_KUBUN1 As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents FLG_TOK1 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents PX_ERRMOJ As System.Windows.Forms.TextBox
    Friend WithEvents NAMELST As System.Windows.Forms.ListBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents PT_CODO As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents PT_DEY As System.Windows.Forms.TextBox
    Friend WithEvents YAKULST3 As System.Windows.Forms.ListBox
    Friend WithEvents TOKULST3 As System.Windows.Forms.ListBox
    Friend WithEvents FXYLST As System.Windows.Forms.ListBox
    Friend WithEvents FXTLST As System.Windows.Forms.ListBox
    Friend WithEvents KD_BCOD2 As System.Windows.Forms.TextBox
    Friend WithEvents TYLST As System.Windows.Forms.ListBox
    Friend WithEvents SATI_DEY00 As System.Windows.Forms.TextBox
    Friend WithEvents SATI_DEY01 As System.Windows.Forms.TextBox
    Friend WithEvents KD_HOCB4 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents WARI9TX As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents FLG_SIN As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Working state for one form instance. Unassigned String fields here are Nothing rather than
    ''' empty, so calling a member such as Length on one before it is set throws
    ''' NullReferenceException. Integer fields start at 0.
    ''' </summary>
    Private RET As String
    Private KARIMOJI As String
    Private BUF As String
    Private MBUF As String
    Private SBUF As String
    Private FILNAME As String
    Private INDX As Integer
    Private CHK As Integer
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is assigned or ReDim'd. Reading an
    ''' element or UBound before that throws.
    ''' </summary>
    Private STRCEL() As String
    Private OQS_TXT_NAME As String
    ''' <summary>
    ''' These counters are Public and start at 0 on each new form, the same as TOK_LST_XML. Renaming
    ''' or retyping any of them changes the form's surface for other code in the project, not only
    ''' for this class.
    ''' </summary>
    Public PT_SYU As Integer
    Public PT_SYU_KEN As Integer
    Public PT_SYU_YAK As Integer
    Public PT_SYU_SIN As Integer
    ''' <summary>
    ''' Private strings that start as Nothing until something assigns them.
    ''' </summary>
    Private KT_CDKGO_0 As String
    Private KT_CDKGO_1 As String
    Private KT_CDKGO_2 As String
    Private KT_BNCDL_0 As String

End Class
