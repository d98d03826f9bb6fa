''' <summary>
''' A form that shows the people listed in ACFM.NAMELST in a three-column grid and writes the chosen
''' row's branch number back to ACFM. On load, it copies several ACFM fields into its labels, reads
''' the entry count from the last NAMELST item, and builds one grid row per entry from
''' pipe-separated "index|key|value" items. On OK, the selected row's third column goes to
''' ACFM.KD_EDABAN and, with other ACFM fields, into ACFM.XML_FIL_SAVE, before the form closes.
''' MakeTree mirrors an XML element into TreeNodes and adds each text value to ACFM.LST_MXL.
''' </summary>
Public Class FUTAGO
    Dim INDX As Integer
    Dim NKAS As Integer
    Dim BUF As String
    Dim MBUF As String
    Dim SBUF As String
    Dim TBUF As String
    Dim PBUF As String
    Dim KARIMOJI As String
    Dim STRCEL() As String
    ''' <summary>
    ''' Index 0 is empty, so the numeric sex codes 1 to 3 from NAMELST pick the three labels.
    ''' </summary>
    Dim OMCB() As String = {"", "男", "女", "未"}

    Private Sub FUTAGO_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.TopMost = True
        Me.Text = START.PROGRAM_GRA

        If START.COM_LINE = "KEN" Then
            KEY_QUIT.Visible = True
        End If
        ARULB2.Text = " △ " & TOPFM.HOKEN_CRT & ACFM.PT_RETSTR.Text
        ' The long status text loses its trailing "(その他)" so the label ends with the status
        ' itself.
        ARULB2.Text = Replace(ARULB2.Text, "無効（新しい資格あり） (その他) ", "無効（新しい資格あり） ")
        LB_HO0.Text = ACFM.KD_BCOD2.Text
        LB_HO1.Text = StrConv(ACFM.KD_KIGOCB.Text, vbWide, 0)
        LB_HO2.Text = StrConv(ACFM.KD_KIGOBAN.Text, vbWide, 0)
        LB_BSDEY.Text = FormatDEY(ACFM.TX_BASDEY.Text, "gggg ee年 MM月 dd日")
        TX_TOSILB.Text = TOSI_KASU(ACFM.TX_BASDEY.Text, ACFM.PT_DEY.Text, "簡易")

        Me.Text = Me.Text & " [ " & ACFM.PT_SYUBT.Text & " ]"

        ' The last NAMELST item starts with the entry count, so an item such as "3|..." gives NKAS
        ' = 3 and three grid rows.
        KARIMOJI = ACFM.NAMELST.Items(ACFM.NAMELST.Items.Count - 1).ToString
        STRCEL = Split(KARIMOJI, "|")
        NKAS = CInt(STRCEL(0))

        BGRD.ColumnCount = 3
        BGRD.AllowUserToAddRows = False
        BGRD.AllowUserToDeleteRows = False
        BGRD.AllowUserToResizeRows = False
        BGRD.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.NotSet
        BGRD.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        For ij = 0 To BGRD.ColumnCount - 1
            BGRD.Columns(ij).ReadOnly = True
            BGRD.Columns(ij).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        BGRD.Columns(0).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        BGRD.Columns(0).HeaderText = "氏名"
        BGRD.Columns(1).HeaderText = "性別"
        BGRD.Columns(2).HeaderText = "枝番"
        BGRD.Columns(0).Width = 180
        BGRD.Columns(1).Width = 60
        BGRD.Columns(2).Width = 60

        Dim K As Integer = 0
        For I = 1 To NKAS
            ' For entry I, the value is the third pipe field of the item that FindString locates
            ' by the prefix "I|key".
            INDX = ACFM.NAMELST.FindString(I & "|Name")
            KARIMOJI = ACFM.NAMELST.Items(INDX).ToString
            STRCEL = Split(KARIMOJI, "|")
            MBUF = STRCEL(2)

            INDX = ACFM.NAMELST.FindString(I & "|NameKana")
            KARIMOJI = ACFM.NAMELST.Items(INDX).ToString
            STRCEL = Split(KARIMOJI, "|")
            SBUF = STRCEL(2)

            INDX = ACFM.NAMELST.FindString(I & "|Sex1")
            KARIMOJI = ACFM.NAMELST.Items(INDX).ToString
            STRCEL = Split(KARIMOJI, "|")
            TBUF = OMCB(CInt(STRCEL(2)))

            INDX = ACFM.NAMELST.FindString(I & "|InsuredBranchNumber")
            KARIMOJI = ACFM.NAMELST.Items(INDX).ToString
            STRCEL = Split(KARIMOJI, "|")
            PBUF = STRCEL(2)

            BGRD.Rows.Add(1)
            ' Column 0 wraps, so the kana reading sits on the first line and the name on the
            ' second.
            BGRD(0, K).Value = SBUF & vbNewLine & MBUF
            BGRD(1, K).Value = TBUF
            BGRD(2, K).Value = PBUF
            ' Each row is sized for two lines: with a 25-pixel header, the height is (25 - 5) * 2
            ' + 10 = 50.
            BGRD.Rows(K).Height = (BGRD.ColumnHeadersHeight - 5) * 2 + 10
            K += 1
        Next
    End Sub

    Private Sub KEY_END_Click(sender As Object, e As EventArgs) Handles KEY_END.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' KEY_QUIT is shown only when START.COM_LINE is "KEN", and it ends the whole application
    ''' instead of closing this form.
    ''' </summary>
    Private Sub KEY_QUIT_Click(sender As Object, e As EventArgs) Handles KEY_QUIT.Click
        End
    End Sub

    Private Sub KEY_OK_Click(sender As Object, e As EventArgs) Handles KEY_OK.Click
        Dim HO1SYU As String = "H"
        ' The current row's third column holds the branch number, which is then read back from the
        ' text box as EDABAN.
        ACFM.KD_EDABAN.Text = BGRD(2, BGRD.CurrentCell.RowIndex).Value
        Dim CONSFLG As String = ""
        ' CONSFLG is "1" only when FLG_KIN's numeric value is exactly 1, and "0" for anything
        ' else.
        If Val(ACFM.FLG_KIN.Text) = 1 Then
            CONSFLG = "1"
        Else
            CONSFLG = "0"
        End If
        Dim KIGO As String
        Dim KBAN As String
        Dim BCD As String
        Dim DEY00 As String = ""
        Dim DEY01 As String = ""
        Dim EDABAN As String
        BCD = ACFM.KD_BCOD.Text
        ' Asterisks in the code become spaces, and symbol and number are narrowed, which undoes
        ' the widening done for the load-time labels.
        BCD = Replace(BCD, "*", " ")
        KIGO = StrConv(ACFM.KD_KIGOCB.Text, vbNarrow, 0)
        KBAN = StrConv(ACFM.KD_KIGOBAN.Text, vbNarrow, 0)
        EDABAN = ACFM.KD_EDABAN.Text

        ' DEY00 and DEY01 are passed empty, and the returned value is kept in BUF.
        BUF = ACFM.XML_FIL_SAVE("双子", 0, BCD, KIGO, KBAN, EDABAN, ACFM.TX_BASDEY.Text, CONSFLG, HO1SYU, DEY00, DEY01)
        System.Threading.Thread.Sleep(1000)
        Me.Close()
    End Sub

    Private Sub MakeTree(ByVal xmlParent As System.Xml.XmlElement, ByRef trvParent As TreeNode)

        If xmlParent.HasChildNodes = True Then

            For rec = 0 To xmlParent.ChildNodes.Count - 1

                ' The child's kind is decided by its runtime type name, so nodes that are neither
                ' elements nor text, such as comments, are skipped.
                If xmlParent.ChildNodes.Item(rec).GetType.ToString.IndexOf("XmlElement") >= 0 Then

                    ' 子要素が子要素の場合 '

                    Dim xmlChild As System.Xml.XmlElement = xmlParent.ChildNodes.Item(rec)
                    Dim trvNodeElm As New TreeNode

                    trvNodeElm.Text = xmlChild.Name

                    If xmlChild.HasChildNodes = True Then

                        ' 再帰処理 '
                        MakeTree(xmlChild, trvNodeElm)

                    End If

                    trvParent.Nodes.Add(trvNodeElm)

                ElseIf xmlParent.ChildNodes.Item(rec).GetType.ToString.IndexOf("XmlText") >= 0 Then

                    ' 子要素がテキストノードの場合 '

                    Dim trvNodeText As New TreeNode

                    trvNodeText.Text = xmlParent.ChildNodes.Item(rec).InnerText

                    trvParent.Nodes.Add(trvNodeText)

                    ' This runs after the node is added, so Parent is set and the entry reads
                    ' "elementName|text".
                    ACFM.LST_MXL.Items.Add(trvNodeText.Parent.Text & "|" & trvNodeText.Text)

                End If

            Next

        End If

        ' This also runs for childless elements, so every node passed in ends up named after its
        ' element.
        trvParent.Text = xmlParent.Name

    End Sub
    Private Sub Panel1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
