<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ACFM
    Inherits System.Windows.Forms.Form

    'Form は dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.KD_FUTAN3 = New System.Windows.Forms.ListBox()
        Me.KD_FUTAN2 = New System.Windows.Forms.ListBox()
        Me.KOUHILST2 = New System.Windows.Forms.ListBox()
        Me.PR_KINLST = New System.Windows.Forms.ListBox()
        Me.KOUHILST = New System.Windows.Forms.ListBox()
        Me.KD_HOJCB = New System.Windows.Forms.ListBox()
        Me.KD_WARIBICX = New System.Windows.Forms.ListBox()
        Me.KD_WARISMOX = New System.Windows.Forms.ListBox()
        Me.KD_WARIBIC = New System.Windows.Forms.ListBox()
        Me.KD_WARISMO = New System.Windows.Forms.ListBox()
        Me.HOKENBSLST = New System.Windows.Forms.ListBox()
        Me.KD_WARICB = New System.Windows.Forms.ListBox()
        Me.PR_0KINLST02 = New System.Windows.Forms.ListBox()
        Me.PR_0KINLST01 = New System.Windows.Forms.ListBox()
        Me.PR_0KINLST00 = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.KD_FUTAN = New System.Windows.Forms.ListBox()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.LST_MXL3 = New System.Windows.Forms.ListBox()
        Me.LST_MXL2 = New System.Windows.Forms.ListBox()
        Me.LST_MXL = New System.Windows.Forms.ListBox()
        Me.LST_TAG = New System.Windows.Forms.ListBox()
        Me.LST_ID = New System.Windows.Forms.ListBox()
        Me.TX_BSYO = New System.Windows.Forms.TextBox()
        Me.TX_BSYO01 = New System.Windows.Forms.TextBox()
        Me.TX_BSYO00 = New System.Windows.Forms.TextBox()
        Me.TX_UBIN = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TYLST = New System.Windows.Forms.ListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.FXYLST = New System.Windows.Forms.ListBox()
        Me.FXTLST = New System.Windows.Forms.ListBox()
        Me.YAKULST3 = New System.Windows.Forms.ListBox()
        Me.TOKULST3 = New System.Windows.Forms.ListBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.WARI9TX = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.KD_HOCB4 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.KD_BCOD2 = New System.Windows.Forms.TextBox()
        Me.KD_WARI = New System.Windows.Forms.TextBox()
        Me.KD_TEKIKU = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.KD_BOTCB = New System.Windows.Forms.ComboBox()
        Me.KD_HOCB2 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.KD_FNAME = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.KD_HODEY01 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.KD_HODEY00 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.KD_HOCB1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.KD_WARIBICTX = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.KD_WARISMOTX = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.KO_FT70 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.KD_HOCB3 = New System.Windows.Forms.TextBox()
        Me.KD_HODEY02 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.KD_HODEY03 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.FT_6SAI = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.KO_FTAN = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.KD_EDABAN = New System.Windows.Forms.TextBox()
        Me.KD_KIGOBAN = New System.Windows.Forms.TextBox()
        Me.KD_KIGOCB = New System.Windows.Forms.TextBox()
        Me.KD_BCOD = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.KD_HOKBN = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PT_RETSTR = New System.Windows.Forms.TextBox()
        Me.TX_OMCB = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TX_BASDEY = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.PT_SYORI = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.PT_ERRSTR = New System.Windows.Forms.TextBox()
        Me.PT_ENDOK = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.PT_SYUBT = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.PT_RETOK = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.KN_BTDEY = New System.Windows.Forms.TextBox()
        Me.KN_KUNMEI = New System.Windows.Forms.TextBox()
        Me.KN_SYUMOJ = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.KN_EN = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.KN_ST = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.KN_KBN = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.KN_SYU = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.FLG_KIN = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.SK02 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.SK01 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.FLG_YAKU = New System.Windows.Forms.TextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.SATI_DEY00 = New System.Windows.Forms.TextBox()
        Me.SATI_DEY01 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.FLG_KEN = New System.Windows.Forms.TextBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.TX_FURI2 = New System.Windows.Forms.TextBox()
        Me.TX_NAME2 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TX_OMCB2 = New System.Windows.Forms.TextBox()
        Me.TX_OMCB1 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TX_FURI01 = New System.Windows.Forms.TextBox()
        Me.TX_FURI00 = New System.Windows.Forms.TextBox()
        Me.TX_NAME01 = New System.Windows.Forms.TextBox()
        Me.TX_NAME00 = New System.Windows.Forms.TextBox()
        Me.KEY_QUIT = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.PT_CODO = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.PT_DEY = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.PX_ERRMOJ = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TX_KART = New System.Windows.Forms.TextBox()
        Me.IMA_DATE = New System.Windows.Forms.TextBox()
        Me.RT_HONEI = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TX_STR = New System.Windows.Forms.TextBox()
        Me.XMLFLST = New System.Windows.Forms.ListBox()
        Me.OQSLST = New System.Windows.Forms.ListBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.TK_KUBSTR3 = New System.Windows.Forms.TextBox()
        Me.TK_KUBSTR2 = New System.Windows.Forms.TextBox()
        Me.TK_KUBSTR1 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TK_KIN3 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TK_EN3 = New System.Windows.Forms.TextBox()
        Me.TK_KIN2 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TK_ST3 = New System.Windows.Forms.TextBox()
        Me.TK_KIN1 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TK_EN2 = New System.Windows.Forms.TextBox()
        Me.TK_KUBUN3 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TK_EN1 = New System.Windows.Forms.TextBox()
        Me.TK_ST2 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TK_ST1 = New System.Windows.Forms.TextBox()
        Me.TK_KUBUN2 = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.TK_KUBUN1 = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.FLG_TOK1 = New System.Windows.Forms.TextBox()
        Me.NAMELST = New System.Windows.Forms.ListBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.FLG_SIN = New System.Windows.Forms.TextBox()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.KD_FUTAN3)
        Me.GroupBox2.Controls.Add(Me.KD_FUTAN2)
        Me.GroupBox2.Controls.Add(Me.KOUHILST2)
        Me.GroupBox2.Controls.Add(Me.PR_KINLST)
        Me.GroupBox2.Controls.Add(Me.KOUHILST)
        Me.GroupBox2.Controls.Add(Me.KD_HOJCB)
        Me.GroupBox2.Controls.Add(Me.KD_WARIBICX)
        Me.GroupBox2.Controls.Add(Me.KD_WARISMOX)
        Me.GroupBox2.Controls.Add(Me.KD_WARIBIC)
        Me.GroupBox2.Controls.Add(Me.KD_WARISMO)
        Me.GroupBox2.Controls.Add(Me.HOKENBSLST)
        Me.GroupBox2.Controls.Add(Me.KD_WARICB)
        Me.GroupBox2.Controls.Add(Me.PR_0KINLST02)
        Me.GroupBox2.Controls.Add(Me.PR_0KINLST01)
        Me.GroupBox2.Controls.Add(Me.PR_0KINLST00)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.KD_FUTAN)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(380, 464)
        Me.GroupBox2.TabIndex = 225
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "設定"
        '
        'KD_FUTAN3
        '
        Me.KD_FUTAN3.FormattingEnabled = True
        Me.KD_FUTAN3.Items.AddRange(New Object() {"10:現役|252600*1=842000", "18:一般|18000<=18000", "17:一般|57600<=57600", "19:現役|252600*1=842000", "30:現役|252600*1=842000", "38:一般|18000<=18000", "37:一般|57600<=57600", "39:現役|252600*1=842000"})
        Me.KD_FUTAN3.Location = New System.Drawing.Point(36, 216)
        Me.KD_FUTAN3.Name = "KD_FUTAN3"
        Me.KD_FUTAN3.Size = New System.Drawing.Size(152, 56)
        Me.KD_FUTAN3.TabIndex = 231
        '
        'KD_FUTAN2
        '
        Me.KD_FUTAN2.FormattingEnabled = True
        Me.KD_FUTAN2.Items.AddRange(New Object() {"10:現役|57600<=57600", "18:一般|14000<=14000", "17:一般|57600<=57600", "19:現役|80100*1=267000", "30:現役|57600<=57600", "38:一般|14000<=14000", "37:一般|57600<=57600", "39:現役|80100*1=267000"})
        Me.KD_FUTAN2.Location = New System.Drawing.Point(212, 216)
        Me.KD_FUTAN2.Name = "KD_FUTAN2"
        Me.KD_FUTAN2.Size = New System.Drawing.Size(152, 56)
        Me.KD_FUTAN2.TabIndex = 230
        '
        'KOUHILST2
        '
        Me.KOUHILST2.FormattingEnabled = True
        Me.KOUHILST2.Items.AddRange(New Object() {"13:0:::", "14:0:::", "18:0:::", "29:0:::", "30:0:::", "10:0.5:::", "11:0:::", "20:0:::", "21:1:::", "15:1:::", "16:1:::", "24:1:::", "22:0:::", "28:1:::", "17:1:::", "79:1:::", "19:0:::", "23:保険:::", "51:保険:::", "38:保険:::", "52:2:::", "54:2:::", "53:0:::", "66:0:::", "62:0:::", "25:0:::", "12:保険:::"})
        Me.KOUHILST2.Location = New System.Drawing.Point(252, 388)
        Me.KOUHILST2.Name = "KOUHILST2"
        Me.KOUHILST2.Size = New System.Drawing.Size(108, 56)
        Me.KOUHILST2.TabIndex = 229
        '
        'PR_KINLST
        '
        Me.PR_KINLST.FormattingEnabled = True
        Me.PR_KINLST.Location = New System.Drawing.Point(12, 388)
        Me.PR_KINLST.Name = "PR_KINLST"
        Me.PR_KINLST.Size = New System.Drawing.Size(116, 69)
        Me.PR_KINLST.TabIndex = 228
        '
        'KOUHILST
        '
        Me.KOUHILST.FormattingEnabled = True
        Me.KOUHILST.Location = New System.Drawing.Point(136, 388)
        Me.KOUHILST.Name = "KOUHILST"
        Me.KOUHILST.Size = New System.Drawing.Size(108, 56)
        Me.KOUHILST.TabIndex = 227
        '
        'KD_HOJCB
        '
        Me.KD_HOJCB.FormattingEnabled = True
        Me.KD_HOJCB.Location = New System.Drawing.Point(12, 144)
        Me.KD_HOJCB.Name = "KD_HOJCB"
        Me.KD_HOJCB.Size = New System.Drawing.Size(192, 43)
        Me.KD_HOJCB.TabIndex = 226
        '
        'KD_WARIBICX
        '
        Me.KD_WARIBICX.FormattingEnabled = True
        Me.KD_WARIBICX.Location = New System.Drawing.Point(200, 84)
        Me.KD_WARIBICX.Name = "KD_WARIBICX"
        Me.KD_WARIBICX.Size = New System.Drawing.Size(60, 43)
        Me.KD_WARIBICX.TabIndex = 225
        '
        'KD_WARISMOX
        '
        Me.KD_WARISMOX.FormattingEnabled = True
        Me.KD_WARISMOX.Location = New System.Drawing.Point(132, 88)
        Me.KD_WARISMOX.Name = "KD_WARISMOX"
        Me.KD_WARISMOX.Size = New System.Drawing.Size(60, 43)
        Me.KD_WARISMOX.TabIndex = 224
        '
        'KD_WARIBIC
        '
        Me.KD_WARIBIC.FormattingEnabled = True
        Me.KD_WARIBIC.Location = New System.Drawing.Point(200, 24)
        Me.KD_WARIBIC.Name = "KD_WARIBIC"
        Me.KD_WARIBIC.Size = New System.Drawing.Size(60, 56)
        Me.KD_WARIBIC.TabIndex = 223
        '
        'KD_WARISMO
        '
        Me.KD_WARISMO.FormattingEnabled = True
        Me.KD_WARISMO.Location = New System.Drawing.Point(132, 28)
        Me.KD_WARISMO.Name = "KD_WARISMO"
        Me.KD_WARISMO.Size = New System.Drawing.Size(60, 56)
        Me.KD_WARISMO.TabIndex = 222
        '
        'HOKENBSLST
        '
        Me.HOKENBSLST.FormattingEnabled = True
        Me.HOKENBSLST.Items.AddRange(New Object() {"････:01(協会)", "01:01(協会)", "02:02(船)", "03:03(日)", "04:04(日特)", "06:06(組)", "07:07(自)", "31:31～34(共)", "32:31～34(共)", "33:31～34(共)", "34:31～34(共)", "63:63・72～75(退)", "72:63・72～75(退)", "73:63・72～75(退)", "74:63・72～75(退)", "75:63・72～75(退)", "67:退職", "39:後期高齢", "･･:国保"})
        Me.HOKENBSLST.Location = New System.Drawing.Point(8, 28)
        Me.HOKENBSLST.Name = "HOKENBSLST"
        Me.HOKENBSLST.Size = New System.Drawing.Size(120, 56)
        Me.HOKENBSLST.TabIndex = 221
        '
        'KD_WARICB
        '
        Me.KD_WARICB.FormattingEnabled = True
        Me.KD_WARICB.Location = New System.Drawing.Point(268, 28)
        Me.KD_WARICB.Name = "KD_WARICB"
        Me.KD_WARICB.Size = New System.Drawing.Size(104, 56)
        Me.KD_WARICB.TabIndex = 220
        '
        'PR_0KINLST02
        '
        Me.PR_0KINLST02.FormattingEnabled = True
        Me.PR_0KINLST02.Location = New System.Drawing.Point(252, 304)
        Me.PR_0KINLST02.Name = "PR_0KINLST02"
        Me.PR_0KINLST02.Size = New System.Drawing.Size(116, 69)
        Me.PR_0KINLST02.TabIndex = 219
        '
        'PR_0KINLST01
        '
        Me.PR_0KINLST01.FormattingEnabled = True
        Me.PR_0KINLST01.Location = New System.Drawing.Point(132, 304)
        Me.PR_0KINLST01.Name = "PR_0KINLST01"
        Me.PR_0KINLST01.Size = New System.Drawing.Size(116, 69)
        Me.PR_0KINLST01.TabIndex = 218
        '
        'PR_0KINLST00
        '
        Me.PR_0KINLST00.FormattingEnabled = True
        Me.PR_0KINLST00.Location = New System.Drawing.Point(12, 304)
        Me.PR_0KINLST00.Name = "PR_0KINLST00"
        Me.PR_0KINLST00.Size = New System.Drawing.Size(116, 69)
        Me.PR_0KINLST00.TabIndex = 216
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 284)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 217
        Me.Label4.Text = "負担金「０」記入"
        '
        'KD_FUTAN
        '
        Me.KD_FUTAN.FormattingEnabled = True
        Me.KD_FUTAN.Items.AddRange(New Object() {"30:現役|44400<=44400", "38:一般|12000<=12000", "10:現役|44400<=44400", "18:一般|12000<=12000", "71:1低２|24600<=24600", "72:2低２|24600<=24600", "73:3低１|15000<=15000", "74:4低１|15000<=15000", "81:1低２|8000<=8000", "82:2低２|8000<=8000", "83:3低１|8000<=8000", "84:4低１|8000<=8000", "17:一般|44400<=44400", "19:現役|80100*1=267000", "37:一般|44400<=44400", "39:現役|80100*1=267000"})
        Me.KD_FUTAN.Location = New System.Drawing.Point(212, 132)
        Me.KD_FUTAN.Name = "KD_FUTAN"
        Me.KD_FUTAN.Size = New System.Drawing.Size(152, 69)
        Me.KD_FUTAN.TabIndex = 155
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(364, 668)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(404, 72)
        Me.TreeView1.TabIndex = 229
        '
        'LST_MXL3
        '
        Me.LST_MXL3.FormattingEnabled = True
        Me.LST_MXL3.Location = New System.Drawing.Point(208, 335)
        Me.LST_MXL3.Name = "LST_MXL3"
        Me.LST_MXL3.Size = New System.Drawing.Size(176, 56)
        Me.LST_MXL3.TabIndex = 232
        '
        'LST_MXL2
        '
        Me.LST_MXL2.FormattingEnabled = True
        Me.LST_MXL2.Location = New System.Drawing.Point(8, 335)
        Me.LST_MXL2.Name = "LST_MXL2"
        Me.LST_MXL2.Size = New System.Drawing.Size(188, 56)
        Me.LST_MXL2.TabIndex = 231
        '
        'LST_MXL
        '
        Me.LST_MXL.FormattingEnabled = True
        Me.LST_MXL.Location = New System.Drawing.Point(8, 203)
        Me.LST_MXL.Name = "LST_MXL"
        Me.LST_MXL.Size = New System.Drawing.Size(372, 121)
        Me.LST_MXL.TabIndex = 230
        '
        'LST_TAG
        '
        Me.LST_TAG.FormattingEnabled = True
        Me.LST_TAG.Items.AddRange(New Object() {"102|処理実行日時|ProcessExecutionTime", "103|資格確認日|QualificationConfirmationDate", "104|医療機関コード|MedicalInstitutionCode", "105|任意のファイル識別子（医療機関固有項目）|ArbitraryFileIdentifier", "106|照会区分|ReferenceClassification", "107|処理結果区分|SegmentOfResult", "108|エラーコード|ErrorCode", "109|エラーメッセージ|ErrorMessage", "110|文字コード識別|CharacterCodeIdentifier", "203|保険者番号|InsurerNumber", "204|被保険者証記号|InsuredCardSymbol", "205|被保険者証番号|InsuredIdentificationNumber", "206|被保険者証枝番|InsuredBranchNumber", "207|生年月日|Birthdate", "208|限度額適用認定証提供同意フラグ|LimitApplicationCertificateRelatedConsFlg", "209|任意の識別子（医療機関固有項目）|ArbitraryIdentifier", "210|処理結果状況|ProcessingResultStatus", "211|処理結果コード|ProcessingResultCode", "212|処理結果メッセージ|ProcessingResultMessage", "213|資格有効性|QualificationValidity", "216|被保険者証区分|InsuredCardClassification", "217|保険者番号|InsurerNumber", "218|被保険者証記号|InsuredCardSymbol", "219|被保険者証番号|InsuredIdentificationNumber", "220|被保険者証枝番|InsuredBranchNumber", "221|本人・家族の別|PersonalFamilyClassification", "222|被保険者氏名(世帯主氏名)|InsuredName", "223|氏名|Name", "224|氏名（その他）|NameOfOther", "225|氏名カナ|NameKana", "226|氏名カナ（その他）|NameOfOtherKana", "227|性別1|Sex1", "228|性別2|Sex2", "229|生年月日|Birthdate", "230|住所|Address", "231|郵便番号|PostNumber", "232|被保険者証交付年月日|InsuredCertificateIssuanceDate", "233|被保険者証有効開始年月日|InsuredCardValidDate", "234|被保険者証有効終了年月日|InsuredCardExpirationDate", "235|被保険者証一部負担金割合|InsuredPartialContributionRatio", "236|未就学区分|PreschoolClassification", "237|資格喪失事由|ReasonOfLoss", "238|保険者名称|InsurerName", "240|高齢受給者証交付年月日|ElderlyRecipientCertificateDate", "241|高齢受給者証有効開始年月日|ElderlyRecipientValidStartDate", "242|高齢受給者証有効終了年月日|ElderlyRecipientValidEndDate", "243|高齢受給者証一部負担金割合|ElderlyRecipientContributionRatio", "244|限度額適用認定証提供同意フラグ|LimitApplicationCertificateRelatedConsFlg", "245|限度額適用認定証提供同意日時|LimitApplicationCertificateRelatedConsTime", "247|限度額適用認定証区分|LimitApplicationCertificateClassification", "248|限度額適用認定証適用区分|LimitApplicationCertificateClassificationFlag", "249|限度額適用認定証交付年月日|LimitApplicationCertificateDate", "250|限度額適用認定証有効開始年月日|LimitApplicationCertificateValidStartDate", "251|限度額適用認定証有効終了年月日|LimitApplicationCertificateValidEndDate", "252|限度額適用認定証長期入院該当年月日|LimitApplicationCertificateLongTermDate", "253|特定疾病療養受療証提供同意フラグ|SpecificDiseasesCertificateRelatedConsFlg", "254|特定疾病療養受療証提供同意日時|SpecificDiseasesCertificateRelatedConsTime", "257|特定疾病療養受療証認定疾病区分|SpecificDiseasesDiseaseCategory", "258|特定疾病療養受療証交付年月日|SpecificDiseasesCertificateDate", "259|特定疾病療養受療証有効開始年月日|SpecificDiseasesValidStartDate", "260|特定疾病療養受療証有効終了年月日|SpecificDiseasesValidEndDate", "261|特定疾病療養受療証自己負担限度額|SpecificDiseasesSelfPay", "262|特定健診情報閲覧同意フラグ|SpecificHealthCheckupsInfoConsFlg", "263|特定健診情報閲覧同意日時|SpecificHealthCheckupsInfoConsTime", "264|特定健診情報閲覧有効期限|SpecificHealthCheckupsInfoAvailableTime", "265|薬剤情報閲覧同意フラグ|PharmacistsInfoConsFlg", "266|薬剤情報閲覧同意日時|PharmacistsInfoConsTime", "267|薬剤情報閲覧有効期限|PharmacistsInfoAvailableTime", "268|任意の識別子（医療機関固有項目）|ArbitraryIdentifier", "269|照会番号|ReferenceNumber", "270|診療情報閲覧同意フラグ|DiagnosisInfoConsFlg", "271|診療情報閲覧同意日時|DiagnosisInfoConsTime", "272|診療情報閲覧有効期限|DiagnosisInfoAvailableTime"})
        Me.LST_TAG.Location = New System.Drawing.Point(8, 8)
        Me.LST_TAG.Name = "LST_TAG"
        Me.LST_TAG.Size = New System.Drawing.Size(360, 186)
        Me.LST_TAG.TabIndex = 233
        '
        'LST_ID
        '
        Me.LST_ID.FormattingEnabled = True
        Me.LST_ID.Items.AddRange(New Object() {"OQSCD001|0|0 未同意", "OQSCD001|1|1 同意", "OQSCD002|1|マイナンバーカード", "OQSCD002|2|被保険者証情報", "OQSCD003|1|1 処理終了", "OQSCD003|2|2 処理中", "OQSCD003|9|3 処理異常終了", "OQSCD004|1|1 正常終了", "OQSCD004|2|2 エラー", "OQSCD005|0|UTF-8", "OQSCD005|1|Shift_JIS", "OQSCD006|1|1 有効", "OQSCD006|2|2 無効", "OQSCD006|3|3 無効（新しい資格あり）", "OQSCD006|4|4 システムに資格情報が登録されてません", "OQSCD006|5|5 複数該当", "OQSCD007|1|1 男性", "OQSCD007|2|2 女性", "OQSCD007|3|3 未設定", "OQSCD008|01| (死亡) ", "OQSCD008|02| (生活保護受給開始) ", "OQSCD008|99| (その他) ", "OQSCD009|0|1 本人", "OQSCD009|1|1 本人", "OQSCD009|2|2 家族", "OQSCD010|01|被保険者証（一般）", "OQSCD010|02|被保険者証（退職）", "OQSCD010|03|短期被保険者証（一般）", "OQSCD010|04|短期被保険者証（退職）", "OQSCD010|05|被保険者資格証明書", "OQSCD010|06|特例退職被保険者証", "OQSCD010|07|自衛官診療証", "OQSCD011|01| ・ 限度額適用区分認定証", "OQSCD011|02| ・ 限度額適用・標準負担額減額認定証", "OQSCD011|03| ・ 標準負担額減額認定証", "OQSCD012|A01|0 ア", "OQSCD012|A02|0 イ", "OQSCD012|A03|0 ウ", "OQSCD012|A04|0 エ", "OQSCD012|A05|1 オ", "OQSCD012|A06|1 オ（境）", "OQSCD012|B01|0 現役Ⅲ", "OQSCD012|B02|0 現役Ⅱ", "OQSCD012|B03|0 現役Ⅰ", "OQSCD012|B04|0 一般", "OQSCD012|B05|1 低所得Ⅱ", "OQSCD012|B06|3 低所得Ⅰ", "OQSCD012|B07|4 低所得Ⅰ（老福）", "OQSCD012|B08|3 低所得Ⅰ（境）", "OQSCD012|B09|一般Ⅱ", "OQSCD012|B10|一般Ⅰ", "OQSCD013|1|人工透析を必要とする慢性腎不全", "OQSCD013|2|先天性血液凝固因子障害（第VIII因子、第IX因子）", "OQSCD013|3|血液凝固因子製剤の投与に起因するHIV感染症", "OQSCD014|0|変更なし", "OQSCD014|1|変更あり　または　判定不能", "OQSCD015|1|未就学該当", "OQSCD016|0|0 同意なし", "OQSCD016|1|1 同意あり"})
        Me.LST_ID.Location = New System.Drawing.Point(8, 400)
        Me.LST_ID.Name = "LST_ID"
        Me.LST_ID.Size = New System.Drawing.Size(240, 264)
        Me.LST_ID.TabIndex = 234
        '
        'TX_BSYO
        '
        Me.TX_BSYO.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TX_BSYO.Location = New System.Drawing.Point(200, 48)
        Me.TX_BSYO.Name = "TX_BSYO"
        Me.TX_BSYO.Size = New System.Drawing.Size(212, 20)
        Me.TX_BSYO.TabIndex = 125
        '
        'TX_BSYO01
        '
        Me.TX_BSYO01.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TX_BSYO01.Location = New System.Drawing.Point(232, 96)
        Me.TX_BSYO01.Name = "TX_BSYO01"
        Me.TX_BSYO01.Size = New System.Drawing.Size(172, 20)
        Me.TX_BSYO01.TabIndex = 121
        '
        'TX_BSYO00
        '
        Me.TX_BSYO00.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TX_BSYO00.Location = New System.Drawing.Point(232, 72)
        Me.TX_BSYO00.Name = "TX_BSYO00"
        Me.TX_BSYO00.Size = New System.Drawing.Size(172, 20)
        Me.TX_BSYO00.TabIndex = 120
        '
        'TX_UBIN
        '
        Me.TX_UBIN.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TX_UBIN.Location = New System.Drawing.Point(232, 20)
        Me.TX_UBIN.Name = "TX_UBIN"
        Me.TX_UBIN.Size = New System.Drawing.Size(76, 20)
        Me.TX_UBIN.TabIndex = 119
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(184, 100)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(42, 13)
        Me.Label34.TabIndex = 124
        Me.Label34.Text = "住所２"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(184, 76)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(42, 13)
        Me.Label33.TabIndex = 123
        Me.Label33.Text = "住所１"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(192, 24)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(33, 13)
        Me.Label32.TabIndex = 122
        Me.Label32.Text = "郵便"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(828, 36)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(388, 700)
        Me.TabControl1.TabIndex = 236
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TYLST)
        Me.TabPage1.Controls.Add(Me.LST_MXL)
        Me.TabPage1.Controls.Add(Me.LST_MXL2)
        Me.TabPage1.Controls.Add(Me.LST_ID)
        Me.TabPage1.Controls.Add(Me.LST_MXL3)
        Me.TabPage1.Controls.Add(Me.LST_TAG)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(380, 673)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TYLST
        '
        Me.TYLST.FormattingEnabled = True
        Me.TYLST.Location = New System.Drawing.Point(248, 400)
        Me.TYLST.Name = "TYLST"
        Me.TYLST.Size = New System.Drawing.Size(128, 251)
        Me.TYLST.TabIndex = 236
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(380, 673)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.FXYLST)
        Me.TabPage3.Controls.Add(Me.FXTLST)
        Me.TabPage3.Controls.Add(Me.YAKULST3)
        Me.TabPage3.Controls.Add(Me.TOKULST3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(380, 673)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'FXYLST
        '
        Me.FXYLST.FormattingEnabled = True
        Me.FXYLST.Location = New System.Drawing.Point(20, 572)
        Me.FXYLST.Name = "FXYLST"
        Me.FXYLST.Size = New System.Drawing.Size(340, 82)
        Me.FXYLST.Sorted = True
        Me.FXYLST.TabIndex = 9
        '
        'FXTLST
        '
        Me.FXTLST.FormattingEnabled = True
        Me.FXTLST.Location = New System.Drawing.Point(20, 240)
        Me.FXTLST.Name = "FXTLST"
        Me.FXTLST.Size = New System.Drawing.Size(340, 82)
        Me.FXTLST.Sorted = True
        Me.FXTLST.TabIndex = 8
        '
        'YAKULST3
        '
        Me.YAKULST3.FormattingEnabled = True
        Me.YAKULST3.Location = New System.Drawing.Point(20, 524)
        Me.YAKULST3.Name = "YAKULST3"
        Me.YAKULST3.Size = New System.Drawing.Size(352, 43)
        Me.YAKULST3.TabIndex = 7
        '
        'TOKULST3
        '
        Me.TOKULST3.FormattingEnabled = True
        Me.TOKULST3.Location = New System.Drawing.Point(20, 192)
        Me.TOKULST3.Name = "TOKULST3"
        Me.TOKULST3.Size = New System.Drawing.Size(340, 43)
        Me.TOKULST3.TabIndex = 6
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.WARI9TX)
        Me.GroupBox3.Controls.Add(Me.Label61)
        Me.GroupBox3.Controls.Add(Me.KD_HOCB4)
        Me.GroupBox3.Controls.Add(Me.Label56)
        Me.GroupBox3.Controls.Add(Me.KD_BCOD2)
        Me.GroupBox3.Controls.Add(Me.KD_WARI)
        Me.GroupBox3.Controls.Add(Me.KD_TEKIKU)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.KD_BOTCB)
        Me.GroupBox3.Controls.Add(Me.KD_HOCB2)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.GroupBox1)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.KD_HOCB1)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.KD_WARIBICTX)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.KD_WARISMOTX)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.KO_FT70)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.KD_HOCB3)
        Me.GroupBox3.Controls.Add(Me.KD_HODEY02)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.KD_HODEY03)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.FT_6SAI)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.KO_FTAN)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.KD_EDABAN)
        Me.GroupBox3.Controls.Add(Me.KD_KIGOBAN)
        Me.GroupBox3.Controls.Add(Me.KD_KIGOCB)
        Me.GroupBox3.Controls.Add(Me.KD_BCOD)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 404)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(564, 240)
        Me.GroupBox3.TabIndex = 237
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "保険－主"
        '
        'WARI9TX
        '
        Me.WARI9TX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.WARI9TX.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.WARI9TX.Location = New System.Drawing.Point(328, 160)
        Me.WARI9TX.Name = "WARI9TX"
        Me.WARI9TX.Size = New System.Drawing.Size(60, 20)
        Me.WARI9TX.TabIndex = 256
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(288, 160)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(33, 13)
        Me.Label61.TabIndex = 255
        Me.Label61.Text = "給割"
        '
        'KD_HOCB4
        '
        Me.KD_HOCB4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KD_HOCB4.Location = New System.Drawing.Point(216, 156)
        Me.KD_HOCB4.Name = "KD_HOCB4"
        Me.KD_HOCB4.Size = New System.Drawing.Size(68, 20)
        Me.KD_HOCB4.TabIndex = 254
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(156, 160)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(59, 13)
        Me.Label56.TabIndex = 253
        Me.Label56.Text = "本人家族"
        '
        'KD_BCOD2
        '
        Me.KD_BCOD2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KD_BCOD2.Location = New System.Drawing.Point(116, 0)
        Me.KD_BCOD2.Name = "KD_BCOD2"
        Me.KD_BCOD2.Size = New System.Drawing.Size(80, 20)
        Me.KD_BCOD2.TabIndex = 252
        '
        'KD_WARI
        '
        Me.KD_WARI.Location = New System.Drawing.Point(300, 104)
        Me.KD_WARI.Name = "KD_WARI"
        Me.KD_WARI.Size = New System.Drawing.Size(36, 20)
        Me.KD_WARI.TabIndex = 251
        '
        'KD_TEKIKU
        '
        Me.KD_TEKIKU.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KD_TEKIKU.Location = New System.Drawing.Point(92, 212)
        Me.KD_TEKIKU.Name = "KD_TEKIKU"
        Me.KD_TEKIKU.Size = New System.Drawing.Size(372, 20)
        Me.KD_TEKIKU.TabIndex = 110
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(20, 216)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 13)
        Me.Label19.TabIndex = 109
        Me.Label19.Text = "適用区分"
        '
        'KD_BOTCB
        '
        Me.KD_BOTCB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.KD_BOTCB.FormattingEnabled = True
        Me.KD_BOTCB.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KD_BOTCB.Items.AddRange(New Object() {"0 無し", "1［Ⅱ・オ］", "2［Ⅱ・オ］（90日超）", "3［Ⅰ］", "4［Ⅰ］（老福）"})
        Me.KD_BOTCB.Location = New System.Drawing.Point(92, 184)
        Me.KD_BOTCB.Name = "KD_BOTCB"
        Me.KD_BOTCB.Size = New System.Drawing.Size(252, 21)
        Me.KD_BOTCB.TabIndex = 107
        '
        'KD_HOCB2
        '
        Me.KD_HOCB2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KD_HOCB2.Location = New System.Drawing.Point(92, 128)
        Me.KD_HOCB2.Name = "KD_HOCB2"
        Me.KD_HOCB2.Size = New System.Drawing.Size(68, 20)
        Me.KD_HOCB2.TabIndex = 65
        Me.KD_HOCB2.Text = "1 単独"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(16, 188)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 13)
        Me.Label18.TabIndex = 108
        Me.Label18.Text = "標準負担額"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.KD_FNAME)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.KD_HODEY01)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.KD_HODEY00)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Location = New System.Drawing.Point(388, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 92)
        Me.GroupBox1.TabIndex = 249
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "保険－カルテ"
        '
        'KD_FNAME
        '
        Me.KD_FNAME.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KD_FNAME.Location = New System.Drawing.Point(76, 16)
        Me.KD_FNAME.Name = "KD_FNAME"
        Me.KD_FNAME.Size = New System.Drawing.Size(84, 20)
        Me.KD_FNAME.TabIndex = 9
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 20)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(59, 13)
        Me.Label23.TabIndex = 10
        Me.Label23.Text = "被保険者"
        '
        'KD_HODEY01
        '
        Me.KD_HODEY01.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KD_HODEY01.Location = New System.Drawing.Point(76, 40)
        Me.KD_HODEY01.Name = "KD_HODEY01"
        Me.KD_HODEY01.Size = New System.Drawing.Size(84, 20)
        Me.KD_HODEY01.TabIndex = 26
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(4, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 13)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "開始－取得"
        '
        'KD_HODEY00
        '
        Me.KD_HODEY00.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KD_HODEY00.Location = New System.Drawing.Point(76, 64)
        Me.KD_HODEY00.Name = "KD_HODEY00"
        Me.KD_HODEY00.Size = New System.Drawing.Size(84, 20)
        Me.KD_HODEY00.TabIndex = 28
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 68)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 13)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "終了－有効"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(32, 132)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 13)
        Me.Label11.TabIndex = 64
        Me.Label11.Text = "種別２"
        '
        'KD_HOCB1
        '
        Me.KD_HOCB1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KD_HOCB1.Location = New System.Drawing.Point(92, 104)
        Me.KD_HOCB1.Name = "KD_HOCB1"
        Me.KD_HOCB1.Size = New System.Drawing.Size(68, 20)
        Me.KD_HOCB1.TabIndex = 63
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(32, 108)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(42, 13)
        Me.Label12.TabIndex = 62
        Me.Label12.Text = "種別１"
        '
        'KD_WARIBICTX
        '
        Me.KD_WARIBICTX.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KD_WARIBICTX.Location = New System.Drawing.Point(228, 128)
        Me.KD_WARIBICTX.Name = "KD_WARIBICTX"
        Me.KD_WARIBICTX.Size = New System.Drawing.Size(68, 20)
        Me.KD_WARIBICTX.TabIndex = 61
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(168, 132)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 13)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "最大負担"
        '
        'KD_WARISMOTX
        '
        Me.KD_WARISMOTX.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KD_WARISMOTX.Location = New System.Drawing.Point(228, 104)
        Me.KD_WARISMOTX.Name = "KD_WARISMOTX"
        Me.KD_WARISMOTX.Size = New System.Drawing.Size(68, 20)
        Me.KD_WARISMOTX.TabIndex = 59
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(168, 108)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 13)
        Me.Label9.TabIndex = 58
        Me.Label9.Text = "負担（割）"
        '
        'KO_FT70
        '
        Me.KO_FT70.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KO_FT70.Location = New System.Drawing.Point(496, 136)
        Me.KO_FT70.Name = "KO_FT70"
        Me.KO_FT70.Size = New System.Drawing.Size(52, 20)
        Me.KO_FT70.TabIndex = 38
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(352, 140)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(140, 13)
        Me.Label24.TabIndex = 39
        Me.Label24.Text = "前期負担 010/020/030"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(192, 52)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(98, 13)
        Me.Label25.TabIndex = 37
        Me.Label25.Text = "前期終了－有効"
        '
        'KD_HOCB3
        '
        Me.KD_HOCB3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KD_HOCB3.Location = New System.Drawing.Point(80, 156)
        Me.KD_HOCB3.Name = "KD_HOCB3"
        Me.KD_HOCB3.Size = New System.Drawing.Size(68, 20)
        Me.KD_HOCB3.TabIndex = 55
        '
        'KD_HODEY02
        '
        Me.KD_HODEY02.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KD_HODEY02.Location = New System.Drawing.Point(296, 48)
        Me.KD_HODEY02.Name = "KD_HODEY02"
        Me.KD_HODEY02.Size = New System.Drawing.Size(84, 20)
        Me.KD_HODEY02.TabIndex = 36
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(192, 28)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(98, 13)
        Me.Label26.TabIndex = 35
        Me.Label26.Text = "前期開始－取得"
        '
        'KD_HODEY03
        '
        Me.KD_HODEY03.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KD_HODEY03.Location = New System.Drawing.Point(296, 24)
        Me.KD_HODEY03.Name = "KD_HODEY03"
        Me.KD_HODEY03.Size = New System.Drawing.Size(84, 20)
        Me.KD_HODEY03.TabIndex = 34
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(28, 160)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(46, 13)
        Me.Label21.TabIndex = 43
        Me.Label21.Text = "使用人"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(448, 164)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 13)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "未就学"
        '
        'FT_6SAI
        '
        Me.FT_6SAI.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.FT_6SAI.Location = New System.Drawing.Point(496, 160)
        Me.FT_6SAI.Name = "FT_6SAI"
        Me.FT_6SAI.Size = New System.Drawing.Size(40, 20)
        Me.FT_6SAI.TabIndex = 32
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(364, 120)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 13)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "後期負担 030 / 010"
        '
        'KO_FTAN
        '
        Me.KO_FTAN.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KO_FTAN.Location = New System.Drawing.Point(496, 116)
        Me.KO_FTAN.Name = "KO_FTAN"
        Me.KO_FTAN.Size = New System.Drawing.Size(56, 20)
        Me.KO_FTAN.TabIndex = 30
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 76)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "番号－枝番"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "記号"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "保険者番号"
        '
        'KD_EDABAN
        '
        Me.KD_EDABAN.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KD_EDABAN.Location = New System.Drawing.Point(184, 72)
        Me.KD_EDABAN.Name = "KD_EDABAN"
        Me.KD_EDABAN.Size = New System.Drawing.Size(40, 20)
        Me.KD_EDABAN.TabIndex = 8
        '
        'KD_KIGOBAN
        '
        Me.KD_KIGOBAN.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KD_KIGOBAN.Location = New System.Drawing.Point(92, 72)
        Me.KD_KIGOBAN.Name = "KD_KIGOBAN"
        Me.KD_KIGOBAN.Size = New System.Drawing.Size(88, 20)
        Me.KD_KIGOBAN.TabIndex = 7
        '
        'KD_KIGOCB
        '
        Me.KD_KIGOCB.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KD_KIGOCB.Location = New System.Drawing.Point(92, 48)
        Me.KD_KIGOCB.Name = "KD_KIGOCB"
        Me.KD_KIGOCB.Size = New System.Drawing.Size(84, 20)
        Me.KD_KIGOCB.TabIndex = 6
        '
        'KD_BCOD
        '
        Me.KD_BCOD.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KD_BCOD.Location = New System.Drawing.Point(92, 24)
        Me.KD_BCOD.Name = "KD_BCOD"
        Me.KD_BCOD.Size = New System.Drawing.Size(80, 20)
        Me.KD_BCOD.TabIndex = 5
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(12, 76)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(59, 13)
        Me.Label22.TabIndex = 45
        Me.Label22.Text = "保険区分"
        '
        'KD_HOKBN
        '
        Me.KD_HOKBN.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KD_HOKBN.Location = New System.Drawing.Point(96, 72)
        Me.KD_HOKBN.Name = "KD_HOKBN"
        Me.KD_HOKBN.Size = New System.Drawing.Size(152, 20)
        Me.KD_HOKBN.TabIndex = 44
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 52)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 13)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "資格喪失"
        '
        'PT_RETSTR
        '
        Me.PT_RETSTR.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.PT_RETSTR.Location = New System.Drawing.Point(96, 48)
        Me.PT_RETSTR.Name = "PT_RETSTR"
        Me.PT_RETSTR.Size = New System.Drawing.Size(68, 20)
        Me.PT_RETSTR.TabIndex = 34
        '
        'TX_OMCB
        '
        Me.TX_OMCB.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TX_OMCB.Location = New System.Drawing.Point(52, 72)
        Me.TX_OMCB.Name = "TX_OMCB"
        Me.TX_OMCB.Size = New System.Drawing.Size(68, 20)
        Me.TX_OMCB.TabIndex = 53
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "生年月日"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "性別"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "カナ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "氏名"
        '
        'TX_BASDEY
        '
        Me.TX_BASDEY.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TX_BASDEY.Location = New System.Drawing.Point(68, 100)
        Me.TX_BASDEY.Name = "TX_BASDEY"
        Me.TX_BASDEY.Size = New System.Drawing.Size(108, 20)
        Me.TX_BASDEY.TabIndex = 3
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(268, 48)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(85, 13)
        Me.Label64.TabIndex = 56
        Me.Label64.Text = "処理結果区分"
        '
        'PT_SYORI
        '
        Me.PT_SYORI.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.PT_SYORI.Location = New System.Drawing.Point(356, 44)
        Me.PT_SYORI.Name = "PT_SYORI"
        Me.PT_SYORI.Size = New System.Drawing.Size(100, 20)
        Me.PT_SYORI.TabIndex = 55
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(8, 124)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(88, 13)
        Me.Label31.TabIndex = 45
        Me.Label31.Text = "結果メッセージ"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(292, 68)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(59, 13)
        Me.Label35.TabIndex = 44
        Me.Label35.Text = "結果状況"
        '
        'PT_ERRSTR
        '
        Me.PT_ERRSTR.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.PT_ERRSTR.Location = New System.Drawing.Point(100, 120)
        Me.PT_ERRSTR.Name = "PT_ERRSTR"
        Me.PT_ERRSTR.Size = New System.Drawing.Size(220, 20)
        Me.PT_ERRSTR.TabIndex = 43
        '
        'PT_ENDOK
        '
        Me.PT_ENDOK.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.PT_ENDOK.Location = New System.Drawing.Point(356, 68)
        Me.PT_ENDOK.Name = "PT_ENDOK"
        Me.PT_ENDOK.Size = New System.Drawing.Size(104, 20)
        Me.PT_ENDOK.TabIndex = 42
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(292, 24)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(59, 13)
        Me.Label63.TabIndex = 53
        Me.Label63.Text = "照会区分"
        '
        'PT_SYUBT
        '
        Me.PT_SYUBT.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.PT_SYUBT.Location = New System.Drawing.Point(356, 20)
        Me.PT_SYUBT.Name = "PT_SYUBT"
        Me.PT_SYUBT.Size = New System.Drawing.Size(124, 20)
        Me.PT_SYUBT.TabIndex = 52
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(8, 28)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(84, 13)
        Me.Label30.TabIndex = 47
        Me.Label30.Text = "資格有効 1-5"
        '
        'PT_RETOK
        '
        Me.PT_RETOK.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.PT_RETOK.Location = New System.Drawing.Point(96, 24)
        Me.PT_RETOK.Name = "PT_RETOK"
        Me.PT_RETOK.Size = New System.Drawing.Size(104, 20)
        Me.PT_RETOK.TabIndex = 46
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label37)
        Me.GroupBox7.Controls.Add(Me.KN_BTDEY)
        Me.GroupBox7.Controls.Add(Me.KN_KUNMEI)
        Me.GroupBox7.Controls.Add(Me.KN_SYUMOJ)
        Me.GroupBox7.Controls.Add(Me.Label39)
        Me.GroupBox7.Controls.Add(Me.KN_EN)
        Me.GroupBox7.Controls.Add(Me.Label36)
        Me.GroupBox7.Controls.Add(Me.KN_ST)
        Me.GroupBox7.Controls.Add(Me.Label40)
        Me.GroupBox7.Controls.Add(Me.KN_KBN)
        Me.GroupBox7.Controls.Add(Me.Label41)
        Me.GroupBox7.Controls.Add(Me.KN_SYU)
        Me.GroupBox7.Controls.Add(Me.Label43)
        Me.GroupBox7.Controls.Add(Me.FLG_KIN)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 652)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(308, 152)
        Me.GroupBox7.TabIndex = 240
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "限度"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(28, 124)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(59, 13)
        Me.Label37.TabIndex = 74
        Me.Label37.Text = "長期入院"
        '
        'KN_BTDEY
        '
        Me.KN_BTDEY.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KN_BTDEY.Location = New System.Drawing.Point(92, 120)
        Me.KN_BTDEY.Name = "KN_BTDEY"
        Me.KN_BTDEY.Size = New System.Drawing.Size(80, 20)
        Me.KN_BTDEY.TabIndex = 73
        '
        'KN_KUNMEI
        '
        Me.KN_KUNMEI.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KN_KUNMEI.Location = New System.Drawing.Point(124, 68)
        Me.KN_KUNMEI.Name = "KN_KUNMEI"
        Me.KN_KUNMEI.Size = New System.Drawing.Size(92, 20)
        Me.KN_KUNMEI.TabIndex = 72
        '
        'KN_SYUMOJ
        '
        Me.KN_SYUMOJ.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KN_SYUMOJ.Location = New System.Drawing.Point(124, 44)
        Me.KN_SYUMOJ.Name = "KN_SYUMOJ"
        Me.KN_SYUMOJ.Size = New System.Drawing.Size(164, 20)
        Me.KN_SYUMOJ.TabIndex = 71
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(152, 100)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(46, 13)
        Me.Label39.TabIndex = 63
        Me.Label39.Text = "終了日"
        '
        'KN_EN
        '
        Me.KN_EN.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KN_EN.Location = New System.Drawing.Point(208, 100)
        Me.KN_EN.Name = "KN_EN"
        Me.KN_EN.Size = New System.Drawing.Size(80, 20)
        Me.KN_EN.TabIndex = 62
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(4, 96)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(46, 13)
        Me.Label36.TabIndex = 61
        Me.Label36.Text = "開始日"
        '
        'KN_ST
        '
        Me.KN_ST.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KN_ST.Location = New System.Drawing.Point(60, 96)
        Me.KN_ST.Name = "KN_ST"
        Me.KN_ST.Size = New System.Drawing.Size(80, 20)
        Me.KN_ST.TabIndex = 60
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(8, 72)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(59, 13)
        Me.Label40.TabIndex = 57
        Me.Label40.Text = "適用区分"
        '
        'KN_KBN
        '
        Me.KN_KBN.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KN_KBN.Location = New System.Drawing.Point(68, 68)
        Me.KN_KBN.Name = "KN_KBN"
        Me.KN_KBN.Size = New System.Drawing.Size(52, 20)
        Me.KN_KBN.TabIndex = 56
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(8, 44)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(33, 13)
        Me.Label41.TabIndex = 55
        Me.Label41.Text = "種類"
        '
        'KN_SYU
        '
        Me.KN_SYU.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.KN_SYU.Location = New System.Drawing.Point(68, 44)
        Me.KN_SYU.Name = "KN_SYU"
        Me.KN_SYU.Size = New System.Drawing.Size(52, 20)
        Me.KN_SYU.TabIndex = 54
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(24, 20)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(39, 13)
        Me.Label43.TabIndex = 51
        Me.Label43.Text = "フラグ"
        '
        'FLG_KIN
        '
        Me.FLG_KIN.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.FLG_KIN.Location = New System.Drawing.Point(68, 16)
        Me.FLG_KIN.Name = "FLG_KIN"
        Me.FLG_KIN.Size = New System.Drawing.Size(92, 20)
        Me.FLG_KIN.TabIndex = 50
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label51)
        Me.GroupBox8.Controls.Add(Me.SK02)
        Me.GroupBox8.Controls.Add(Me.Label52)
        Me.GroupBox8.Controls.Add(Me.SK01)
        Me.GroupBox8.Location = New System.Drawing.Point(428, 200)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(172, 72)
        Me.GroupBox8.TabIndex = 245
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "照会"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(12, 48)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(59, 13)
        Me.Label51.TabIndex = 61
        Me.Label51.Text = "照会番号"
        '
        'SK02
        '
        Me.SK02.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.SK02.Location = New System.Drawing.Point(80, 44)
        Me.SK02.Name = "SK02"
        Me.SK02.Size = New System.Drawing.Size(80, 20)
        Me.SK02.TabIndex = 60
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(12, 24)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(33, 13)
        Me.Label52.TabIndex = 59
        Me.Label52.Text = "識別"
        '
        'SK01
        '
        Me.SK01.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.SK01.Location = New System.Drawing.Point(80, 20)
        Me.SK01.Name = "SK01"
        Me.SK01.Size = New System.Drawing.Size(80, 20)
        Me.SK01.TabIndex = 58
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(4, 44)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(65, 13)
        Me.Label50.TabIndex = 59
        Me.Label50.Text = "フラグ薬情"
        '
        'FLG_YAKU
        '
        Me.FLG_YAKU.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.FLG_YAKU.Location = New System.Drawing.Point(72, 40)
        Me.FLG_YAKU.Name = "FLG_YAKU"
        Me.FLG_YAKU.Size = New System.Drawing.Size(68, 20)
        Me.FLG_YAKU.TabIndex = 58
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label65)
        Me.GroupBox12.Controls.Add(Me.FLG_SIN)
        Me.GroupBox12.Controls.Add(Me.SATI_DEY00)
        Me.GroupBox12.Controls.Add(Me.SATI_DEY01)
        Me.GroupBox12.Controls.Add(Me.Label50)
        Me.GroupBox12.Controls.Add(Me.Label48)
        Me.GroupBox12.Controls.Add(Me.FLG_YAKU)
        Me.GroupBox12.Controls.Add(Me.FLG_KEN)
        Me.GroupBox12.Location = New System.Drawing.Point(424, 272)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(148, 144)
        Me.GroupBox12.TabIndex = 243
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "健診・薬情"
        '
        'SATI_DEY00
        '
        Me.SATI_DEY00.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.SATI_DEY00.Location = New System.Drawing.Point(60, 64)
        Me.SATI_DEY00.Name = "SATI_DEY00"
        Me.SATI_DEY00.Size = New System.Drawing.Size(71, 20)
        Me.SATI_DEY00.TabIndex = 340
        '
        'SATI_DEY01
        '
        Me.SATI_DEY01.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.SATI_DEY01.Location = New System.Drawing.Point(60, 88)
        Me.SATI_DEY01.Name = "SATI_DEY01"
        Me.SATI_DEY01.Size = New System.Drawing.Size(72, 20)
        Me.SATI_DEY01.TabIndex = 341
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(4, 20)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(65, 13)
        Me.Label48.TabIndex = 59
        Me.Label48.Text = "フラグ健診"
        '
        'FLG_KEN
        '
        Me.FLG_KEN.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.FLG_KEN.Location = New System.Drawing.Point(72, 16)
        Me.FLG_KEN.Name = "FLG_KEN"
        Me.FLG_KEN.Size = New System.Drawing.Size(68, 20)
        Me.FLG_KEN.TabIndex = 58
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.TX_FURI2)
        Me.GroupBox14.Controls.Add(Me.TX_NAME2)
        Me.GroupBox14.Controls.Add(Me.Label28)
        Me.GroupBox14.Controls.Add(Me.Label29)
        Me.GroupBox14.Controls.Add(Me.TX_OMCB2)
        Me.GroupBox14.Controls.Add(Me.TX_OMCB1)
        Me.GroupBox14.Controls.Add(Me.Label27)
        Me.GroupBox14.Controls.Add(Me.TX_FURI01)
        Me.GroupBox14.Controls.Add(Me.TX_BSYO)
        Me.GroupBox14.Controls.Add(Me.TX_BSYO01)
        Me.GroupBox14.Controls.Add(Me.TX_FURI00)
        Me.GroupBox14.Controls.Add(Me.TX_BSYO00)
        Me.GroupBox14.Controls.Add(Me.TX_NAME01)
        Me.GroupBox14.Controls.Add(Me.TX_UBIN)
        Me.GroupBox14.Controls.Add(Me.TX_NAME00)
        Me.GroupBox14.Controls.Add(Me.Label34)
        Me.GroupBox14.Controls.Add(Me.TX_OMCB)
        Me.GroupBox14.Controls.Add(Me.Label33)
        Me.GroupBox14.Controls.Add(Me.Label2)
        Me.GroupBox14.Controls.Add(Me.Label32)
        Me.GroupBox14.Controls.Add(Me.Label3)
        Me.GroupBox14.Controls.Add(Me.Label1)
        Me.GroupBox14.Controls.Add(Me.TX_BASDEY)
        Me.GroupBox14.Controls.Add(Me.Label5)
        Me.GroupBox14.Location = New System.Drawing.Point(8, 200)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(416, 196)
        Me.GroupBox14.TabIndex = 247
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "名簿"
        '
        'TX_FURI2
        '
        Me.TX_FURI2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TX_FURI2.Location = New System.Drawing.Point(188, 164)
        Me.TX_FURI2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TX_FURI2.MaxLength = 32
        Me.TX_FURI2.Name = "TX_FURI2"
        Me.TX_FURI2.Size = New System.Drawing.Size(116, 20)
        Me.TX_FURI2.TabIndex = 132
        '
        'TX_NAME2
        '
        Me.TX_NAME2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TX_NAME2.Location = New System.Drawing.Point(188, 140)
        Me.TX_NAME2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TX_NAME2.MaxLength = 32
        Me.TX_NAME2.Name = "TX_NAME2"
        Me.TX_NAME2.Size = New System.Drawing.Size(120, 20)
        Me.TX_NAME2.TabIndex = 131
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(148, 144)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(40, 13)
        Me.Label28.TabIndex = 129
        Me.Label28.Text = "氏名2"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(152, 168)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(36, 13)
        Me.Label29.TabIndex = 130
        Me.Label29.Text = "カナ2"
        '
        'TX_OMCB2
        '
        Me.TX_OMCB2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TX_OMCB2.Location = New System.Drawing.Point(56, 164)
        Me.TX_OMCB2.Name = "TX_OMCB2"
        Me.TX_OMCB2.Size = New System.Drawing.Size(68, 20)
        Me.TX_OMCB2.TabIndex = 128
        '
        'TX_OMCB1
        '
        Me.TX_OMCB1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TX_OMCB1.Location = New System.Drawing.Point(56, 140)
        Me.TX_OMCB1.Name = "TX_OMCB1"
        Me.TX_OMCB1.Size = New System.Drawing.Size(68, 20)
        Me.TX_OMCB1.TabIndex = 127
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(12, 144)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(40, 13)
        Me.Label27.TabIndex = 126
        Me.Label27.Text = "性別2"
        '
        'TX_FURI01
        '
        Me.TX_FURI01.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TX_FURI01.Location = New System.Drawing.Point(112, 44)
        Me.TX_FURI01.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TX_FURI01.Name = "TX_FURI01"
        Me.TX_FURI01.Size = New System.Drawing.Size(68, 20)
        Me.TX_FURI01.TabIndex = 45
        '
        'TX_FURI00
        '
        Me.TX_FURI00.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TX_FURI00.Location = New System.Drawing.Point(52, 44)
        Me.TX_FURI00.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TX_FURI00.MaxLength = 32
        Me.TX_FURI00.Name = "TX_FURI00"
        Me.TX_FURI00.Size = New System.Drawing.Size(56, 20)
        Me.TX_FURI00.TabIndex = 44
        '
        'TX_NAME01
        '
        Me.TX_NAME01.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TX_NAME01.Location = New System.Drawing.Point(112, 20)
        Me.TX_NAME01.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TX_NAME01.Name = "TX_NAME01"
        Me.TX_NAME01.Size = New System.Drawing.Size(68, 20)
        Me.TX_NAME01.TabIndex = 43
        '
        'TX_NAME00
        '
        Me.TX_NAME00.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TX_NAME00.Location = New System.Drawing.Point(52, 20)
        Me.TX_NAME00.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TX_NAME00.MaxLength = 32
        Me.TX_NAME00.Name = "TX_NAME00"
        Me.TX_NAME00.Size = New System.Drawing.Size(56, 20)
        Me.TX_NAME00.TabIndex = 42
        '
        'KEY_QUIT
        '
        Me.KEY_QUIT.Location = New System.Drawing.Point(732, 40)
        Me.KEY_QUIT.Name = "KEY_QUIT"
        Me.KEY_QUIT.Size = New System.Drawing.Size(84, 28)
        Me.KEY_QUIT.TabIndex = 248
        Me.KEY_QUIT.Text = "END"
        Me.KEY_QUIT.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label47)
        Me.GroupBox4.Controls.Add(Me.PT_CODO)
        Me.GroupBox4.Controls.Add(Me.Label49)
        Me.GroupBox4.Controls.Add(Me.PT_DEY)
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.GroupBox4.Controls.Add(Me.PX_ERRMOJ)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Controls.Add(Me.TX_KART)
        Me.GroupBox4.Controls.Add(Me.IMA_DATE)
        Me.GroupBox4.Controls.Add(Me.RT_HONEI)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox4.Controls.Add(Me.Label64)
        Me.GroupBox4.Controls.Add(Me.PT_ERRSTR)
        Me.GroupBox4.Controls.Add(Me.PT_RETSTR)
        Me.GroupBox4.Controls.Add(Me.PT_SYORI)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.PT_RETOK)
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Controls.Add(Me.Label63)
        Me.GroupBox4.Controls.Add(Me.PT_SYUBT)
        Me.GroupBox4.Controls.Add(Me.PT_ENDOK)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Controls.Add(Me.KD_HOKBN)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Location = New System.Drawing.Point(4, 44)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(676, 152)
        Me.GroupBox4.TabIndex = 250
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "資格"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(480, 52)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(64, 13)
        Me.Label47.TabIndex = 296
        Me.Label47.Text = "病院コード"
        '
        'PT_CODO
        '
        Me.PT_CODO.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.PT_CODO.Location = New System.Drawing.Point(548, 48)
        Me.PT_CODO.Name = "PT_CODO"
        Me.PT_CODO.Size = New System.Drawing.Size(100, 20)
        Me.PT_CODO.TabIndex = 295
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(484, 28)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(46, 13)
        Me.Label49.TabIndex = 294
        Me.Label49.Text = "確認日"
        '
        'PT_DEY
        '
        Me.PT_DEY.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.PT_DEY.Location = New System.Drawing.Point(548, 24)
        Me.PT_DEY.Name = "PT_DEY"
        Me.PT_DEY.Size = New System.Drawing.Size(100, 20)
        Me.PT_DEY.TabIndex = 293
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(332, 124)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(96, 13)
        Me.Label42.TabIndex = 292
        Me.Label42.Text = "エラーメッセージ"
        '
        'PX_ERRMOJ
        '
        Me.PX_ERRMOJ.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.PX_ERRMOJ.Location = New System.Drawing.Point(432, 120)
        Me.PX_ERRMOJ.Name = "PX_ERRMOJ"
        Me.PX_ERRMOJ.Size = New System.Drawing.Size(236, 20)
        Me.PX_ERRMOJ.TabIndex = 291
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(280, 96)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(68, 13)
        Me.Label38.TabIndex = 290
        Me.Label38.Text = "カルテ番号"
        '
        'TX_KART
        '
        Me.TX_KART.Location = New System.Drawing.Point(356, 92)
        Me.TX_KART.Name = "TX_KART"
        Me.TX_KART.Size = New System.Drawing.Size(116, 20)
        Me.TX_KART.TabIndex = 289
        '
        'IMA_DATE
        '
        Me.IMA_DATE.Location = New System.Drawing.Point(96, -4)
        Me.IMA_DATE.Name = "IMA_DATE"
        Me.IMA_DATE.Size = New System.Drawing.Size(128, 20)
        Me.IMA_DATE.TabIndex = 288
        '
        'RT_HONEI
        '
        Me.RT_HONEI.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.RT_HONEI.Location = New System.Drawing.Point(96, 96)
        Me.RT_HONEI.Name = "RT_HONEI"
        Me.RT_HONEI.Size = New System.Drawing.Size(152, 20)
        Me.RT_HONEI.TabIndex = 57
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 100)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 13)
        Me.Label20.TabIndex = 58
        Me.Label20.Text = "保険者名称"
        '
        'TX_STR
        '
        Me.TX_STR.Location = New System.Drawing.Point(16, 8)
        Me.TX_STR.Name = "TX_STR"
        Me.TX_STR.Size = New System.Drawing.Size(1200, 20)
        Me.TX_STR.TabIndex = 251
        '
        'XMLFLST
        '
        Me.XMLFLST.FormattingEnabled = True
        Me.XMLFLST.Location = New System.Drawing.Point(368, 748)
        Me.XMLFLST.Name = "XMLFLST"
        Me.XMLFLST.Size = New System.Drawing.Size(400, 56)
        Me.XMLFLST.TabIndex = 254
        '
        'OQSLST
        '
        Me.OQSLST.FormattingEnabled = True
        Me.OQSLST.Location = New System.Drawing.Point(804, 748)
        Me.OQSLST.Name = "OQSLST"
        Me.OQSLST.Size = New System.Drawing.Size(384, 56)
        Me.OQSLST.TabIndex = 256
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.TK_KUBSTR3)
        Me.GroupBox13.Controls.Add(Me.TK_KUBSTR2)
        Me.GroupBox13.Controls.Add(Me.TK_KUBSTR1)
        Me.GroupBox13.Controls.Add(Me.Label58)
        Me.GroupBox13.Controls.Add(Me.Label53)
        Me.GroupBox13.Controls.Add(Me.TK_KIN3)
        Me.GroupBox13.Controls.Add(Me.Label59)
        Me.GroupBox13.Controls.Add(Me.Label46)
        Me.GroupBox13.Controls.Add(Me.TK_EN3)
        Me.GroupBox13.Controls.Add(Me.TK_KIN2)
        Me.GroupBox13.Controls.Add(Me.Label60)
        Me.GroupBox13.Controls.Add(Me.Label54)
        Me.GroupBox13.Controls.Add(Me.TK_ST3)
        Me.GroupBox13.Controls.Add(Me.TK_KIN1)
        Me.GroupBox13.Controls.Add(Me.Label62)
        Me.GroupBox13.Controls.Add(Me.TK_EN2)
        Me.GroupBox13.Controls.Add(Me.TK_KUBUN3)
        Me.GroupBox13.Controls.Add(Me.Label44)
        Me.GroupBox13.Controls.Add(Me.Label55)
        Me.GroupBox13.Controls.Add(Me.TK_EN1)
        Me.GroupBox13.Controls.Add(Me.TK_ST2)
        Me.GroupBox13.Controls.Add(Me.Label45)
        Me.GroupBox13.Controls.Add(Me.Label57)
        Me.GroupBox13.Controls.Add(Me.TK_ST1)
        Me.GroupBox13.Controls.Add(Me.TK_KUBUN2)
        Me.GroupBox13.Controls.Add(Me.Label66)
        Me.GroupBox13.Controls.Add(Me.TK_KUBUN1)
        Me.GroupBox13.Controls.Add(Me.Label68)
        Me.GroupBox13.Controls.Add(Me.FLG_TOK1)
        Me.GroupBox13.Location = New System.Drawing.Point(604, 256)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(216, 400)
        Me.GroupBox13.TabIndex = 257
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "特定疾患"
        '
        'TK_KUBSTR3
        '
        Me.TK_KUBSTR3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TK_KUBSTR3.Location = New System.Drawing.Point(8, 372)
        Me.TK_KUBSTR3.Name = "TK_KUBSTR3"
        Me.TK_KUBSTR3.Size = New System.Drawing.Size(196, 20)
        Me.TK_KUBSTR3.TabIndex = 84
        '
        'TK_KUBSTR2
        '
        Me.TK_KUBSTR2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TK_KUBSTR2.Location = New System.Drawing.Point(12, 248)
        Me.TK_KUBSTR2.Name = "TK_KUBSTR2"
        Me.TK_KUBSTR2.Size = New System.Drawing.Size(196, 20)
        Me.TK_KUBSTR2.TabIndex = 83
        '
        'TK_KUBSTR1
        '
        Me.TK_KUBSTR1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TK_KUBSTR1.Location = New System.Drawing.Point(12, 132)
        Me.TK_KUBSTR1.Name = "TK_KUBSTR1"
        Me.TK_KUBSTR1.Size = New System.Drawing.Size(196, 20)
        Me.TK_KUBSTR1.TabIndex = 82
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(8, 352)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(59, 13)
        Me.Label58.TabIndex = 81
        Me.Label58.Text = "負担限度"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(12, 232)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(59, 13)
        Me.Label53.TabIndex = 81
        Me.Label53.Text = "負担限度"
        '
        'TK_KIN3
        '
        Me.TK_KIN3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TK_KIN3.Location = New System.Drawing.Point(72, 348)
        Me.TK_KIN3.Name = "TK_KIN3"
        Me.TK_KIN3.Size = New System.Drawing.Size(72, 20)
        Me.TK_KIN3.TabIndex = 80
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(16, 324)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(46, 13)
        Me.Label59.TabIndex = 76
        Me.Label59.Text = "終了日"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(12, 112)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(59, 13)
        Me.Label46.TabIndex = 81
        Me.Label46.Text = "負担限度"
        '
        'TK_EN3
        '
        Me.TK_EN3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TK_EN3.Location = New System.Drawing.Point(72, 324)
        Me.TK_EN3.Name = "TK_EN3"
        Me.TK_EN3.Size = New System.Drawing.Size(72, 20)
        Me.TK_EN3.TabIndex = 75
        '
        'TK_KIN2
        '
        Me.TK_KIN2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TK_KIN2.Location = New System.Drawing.Point(72, 228)
        Me.TK_KIN2.Name = "TK_KIN2"
        Me.TK_KIN2.Size = New System.Drawing.Size(72, 20)
        Me.TK_KIN2.TabIndex = 80
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(16, 304)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(46, 13)
        Me.Label60.TabIndex = 74
        Me.Label60.Text = "開始日"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(16, 204)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(46, 13)
        Me.Label54.TabIndex = 76
        Me.Label54.Text = "終了日"
        '
        'TK_ST3
        '
        Me.TK_ST3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TK_ST3.Location = New System.Drawing.Point(72, 304)
        Me.TK_ST3.Name = "TK_ST3"
        Me.TK_ST3.Size = New System.Drawing.Size(72, 20)
        Me.TK_ST3.TabIndex = 73
        '
        'TK_KIN1
        '
        Me.TK_KIN1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TK_KIN1.Location = New System.Drawing.Point(72, 108)
        Me.TK_KIN1.Name = "TK_KIN1"
        Me.TK_KIN1.Size = New System.Drawing.Size(76, 20)
        Me.TK_KIN1.TabIndex = 80
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(12, 284)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(33, 13)
        Me.Label62.TabIndex = 70
        Me.Label62.Text = "区分"
        '
        'TK_EN2
        '
        Me.TK_EN2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TK_EN2.Location = New System.Drawing.Point(72, 204)
        Me.TK_EN2.Name = "TK_EN2"
        Me.TK_EN2.Size = New System.Drawing.Size(72, 20)
        Me.TK_EN2.TabIndex = 75
        '
        'TK_KUBUN3
        '
        Me.TK_KUBUN3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TK_KUBUN3.Location = New System.Drawing.Point(52, 280)
        Me.TK_KUBUN3.Name = "TK_KUBUN3"
        Me.TK_KUBUN3.Size = New System.Drawing.Size(124, 20)
        Me.TK_KUBUN3.TabIndex = 69
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(20, 88)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(46, 13)
        Me.Label44.TabIndex = 76
        Me.Label44.Text = "終了日"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(16, 188)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(46, 13)
        Me.Label55.TabIndex = 74
        Me.Label55.Text = "開始日"
        '
        'TK_EN1
        '
        Me.TK_EN1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TK_EN1.Location = New System.Drawing.Point(72, 84)
        Me.TK_EN1.Name = "TK_EN1"
        Me.TK_EN1.Size = New System.Drawing.Size(76, 20)
        Me.TK_EN1.TabIndex = 75
        '
        'TK_ST2
        '
        Me.TK_ST2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TK_ST2.Location = New System.Drawing.Point(72, 184)
        Me.TK_ST2.Name = "TK_ST2"
        Me.TK_ST2.Size = New System.Drawing.Size(72, 20)
        Me.TK_ST2.TabIndex = 73
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(20, 68)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(46, 13)
        Me.Label45.TabIndex = 74
        Me.Label45.Text = "開始日"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(20, 164)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(33, 13)
        Me.Label57.TabIndex = 70
        Me.Label57.Text = "区分"
        '
        'TK_ST1
        '
        Me.TK_ST1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TK_ST1.Location = New System.Drawing.Point(72, 64)
        Me.TK_ST1.Name = "TK_ST1"
        Me.TK_ST1.Size = New System.Drawing.Size(76, 20)
        Me.TK_ST1.TabIndex = 73
        '
        'TK_KUBUN2
        '
        Me.TK_KUBUN2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TK_KUBUN2.Location = New System.Drawing.Point(60, 160)
        Me.TK_KUBUN2.Name = "TK_KUBUN2"
        Me.TK_KUBUN2.Size = New System.Drawing.Size(136, 20)
        Me.TK_KUBUN2.TabIndex = 69
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(16, 44)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(33, 13)
        Me.Label66.TabIndex = 70
        Me.Label66.Text = "区分"
        '
        'TK_KUBUN1
        '
        Me.TK_KUBUN1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TK_KUBUN1.Location = New System.Drawing.Point(56, 40)
        Me.TK_KUBUN1.Name = "TK_KUBUN1"
        Me.TK_KUBUN1.Size = New System.Drawing.Size(144, 20)
        Me.TK_KUBUN1.TabIndex = 69
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(72, 12)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(39, 13)
        Me.Label68.TabIndex = 55
        Me.Label68.Text = "フラグ"
        '
        'FLG_TOK1
        '
        Me.FLG_TOK1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.FLG_TOK1.Location = New System.Drawing.Point(116, 12)
        Me.FLG_TOK1.Name = "FLG_TOK1"
        Me.FLG_TOK1.Size = New System.Drawing.Size(84, 20)
        Me.FLG_TOK1.TabIndex = 54
        '
        'NAMELST
        '
        Me.NAMELST.FormattingEnabled = True
        Me.NAMELST.Location = New System.Drawing.Point(684, 88)
        Me.NAMELST.Name = "NAMELST"
        Me.NAMELST.Size = New System.Drawing.Size(136, 147)
        Me.NAMELST.TabIndex = 258
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(4, 120)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(65, 13)
        Me.Label65.TabIndex = 343
        Me.Label65.Text = "フラグ診療"
        '
        'FLG_SIN
        '
        Me.FLG_SIN.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.FLG_SIN.Location = New System.Drawing.Point(72, 116)
        Me.FLG_SIN.Name = "FLG_SIN"
        Me.FLG_SIN.Size = New System.Drawing.Size(68, 20)
        Me.FLG_SIN.TabIndex = 342
        '
        'ACFM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1226, 814)
        Me.Controls.Add(Me.NAMELST)
        Me.Controls.Add(Me.GroupBox13)
        Me.Controls.Add(Me.OQSLST)
        Me.Controls.Add(Me.XMLFLST)
        Me.Controls.Add(Me.TX_STR)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.KEY_QUIT)
        Me.Controls.Add(Me.GroupBox14)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TreeView1)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "ACFM"
        Me.Text = "ACFM"
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.TabControl1.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.TabPage2.ResumeLayout(false)
        Me.TabPage3.ResumeLayout(false)
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.GroupBox7.ResumeLayout(false)
        Me.GroupBox7.PerformLayout
        Me.GroupBox8.ResumeLayout(false)
        Me.GroupBox8.PerformLayout
        Me.GroupBox12.ResumeLayout(false)
        Me.GroupBox12.PerformLayout
        Me.GroupBox14.ResumeLayout(false)
        Me.GroupBox14.PerformLayout
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox4.PerformLayout
        Me.GroupBox13.ResumeLayout(false)
        Me.GroupBox13.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents KD_FUTAN3 As System.Windows.Forms.ListBox
    Friend WithEvents KD_FUTAN2 As System.Windows.Forms.ListBox
    Friend WithEvents KOUHILST2 As System.Windows.Forms.ListBox
    Friend WithEvents PR_KINLST As System.Windows.Forms.ListBox
    Friend WithEvents KOUHILST As System.Windows.Forms.ListBox
    Friend WithEvents KD_HOJCB As System.Windows.Forms.ListBox
    Friend WithEvents KD_WARIBICX As System.Windows.Forms.ListBox
    Friend WithEvents KD_WARISMOX As System.Windows.Forms.ListBox
    Friend WithEvents KD_WARIBIC As System.Windows.Forms.ListBox
    Friend WithEvents KD_WARISMO As System.Windows.Forms.ListBox
    Friend WithEvents HOKENBSLST As System.Windows.Forms.ListBox
    Friend WithEvents KD_WARICB As System.Windows.Forms.ListBox
    Friend WithEvents PR_0KINLST02 As System.Windows.Forms.ListBox
    Friend WithEvents PR_0KINLST01 As System.Windows.Forms.ListBox
    Friend WithEvents PR_0KINLST00 As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents KD_FUTAN As System.Windows.Forms.ListBox
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents LST_MXL3 As System.Windows.Forms.ListBox
    Friend WithEvents LST_MXL2 As System.Windows.Forms.ListBox
    Friend WithEvents LST_MXL As System.Windows.Forms.ListBox
    Friend WithEvents LST_TAG As System.Windows.Forms.ListBox
    Friend WithEvents LST_ID As System.Windows.Forms.ListBox
    Friend WithEvents TX_BSYO As System.Windows.Forms.TextBox
    Friend WithEvents TX_BSYO01 As System.Windows.Forms.TextBox
    Friend WithEvents TX_BSYO00 As System.Windows.Forms.TextBox
    Friend WithEvents TX_UBIN As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents KD_HOCB3 As System.Windows.Forms.TextBox
    Friend WithEvents TX_OMCB As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents KD_HOKBN As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PT_RETSTR As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents FT_6SAI As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents KO_FTAN As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents KD_HODEY00 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents KD_HODEY01 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents KD_FNAME As System.Windows.Forms.TextBox
    Friend WithEvents KD_EDABAN As System.Windows.Forms.TextBox
    Friend WithEvents KD_KIGOBAN As System.Windows.Forms.TextBox
    Friend WithEvents KD_KIGOCB As System.Windows.Forms.TextBox
    Friend WithEvents KD_BCOD As System.Windows.Forms.TextBox
    Friend WithEvents TX_BASDEY As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents KO_FT70 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents KD_HODEY02 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents KD_HODEY03 As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents PT_SYORI As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents PT_SYUBT As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents PT_RETOK As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents PT_ERRSTR As System.Windows.Forms.TextBox
    Friend WithEvents PT_ENDOK As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents KN_KUNMEI As System.Windows.Forms.TextBox
    Friend WithEvents KN_SYUMOJ As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents KN_EN As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents KN_ST As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents KN_KBN As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents KN_SYU As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents FLG_KIN As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents SK02 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents SK01 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents FLG_YAKU As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents FLG_KEN As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents TX_FURI01 As System.Windows.Forms.TextBox
    Friend WithEvents TX_FURI00 As System.Windows.Forms.TextBox
    Friend WithEvents TX_NAME01 As System.Windows.Forms.TextBox
    Friend WithEvents TX_NAME00 As System.Windows.Forms.TextBox
    Friend WithEvents KEY_QUIT As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents KD_WARIBICTX As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents KD_WARISMOTX As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents KD_HOCB1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents KD_HOCB2 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TX_STR As System.Windows.Forms.TextBox
    Friend WithEvents KD_BOTCB As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents KD_TEKIKU As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents RT_HONEI As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TX_FURI2 As System.Windows.Forms.TextBox
    Friend WithEvents TX_NAME2 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TX_OMCB2 As System.Windows.Forms.TextBox
    Friend WithEvents TX_OMCB1 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents KN_BTDEY As System.Windows.Forms.TextBox
    Friend WithEvents IMA_DATE As System.Windows.Forms.TextBox
    Friend WithEvents XMLFLST As System.Windows.Forms.ListBox
    Friend WithEvents OQSLST As System.Windows.Forms.ListBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TX_KART As System.Windows.Forms.TextBox
    Friend WithEvents KD_WARI As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents TK_KUBSTR3 As System.Windows.Forms.TextBox
    Friend WithEvents TK_KUBSTR2 As System.Windows.Forms.TextBox
    Friend WithEvents TK_KUBSTR1 As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TK_KIN3 As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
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
End Class
